' Polls and configures a serial Modbus device from the main form. It reads digital output states
' and two analog values into buttons and text boxes, reads and writes a two-channel current-range
' setting, and runs a timer loop that checks module identity and reads two status words. Each
' device call picks the RTU or ASCII routine from m_sProtocol and addresses m_iStation. The result
' comes back in the shared g_strErrMessage, which callers compare with "OK" or with the
' COM-disconnected text built from g_iCOMPort and g_strIsDisconnected. TimerSearchAudio_Tick
' drives DisplayAudio, then uses the error state it leaves to refresh or clear fields, and retunes
' its own interval.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True on success and also on the early exits for module "3450", port 99 and a pending
    ''' stop. With flgAlarm set, a failed read also clears the DI/DO display and shows the error.
    ''' </summary>
    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        Dim iMod As Integer, strTemp As String, j As String, i As Integer, k As Integer
        Dim arrDO() As String, strDO As String, strDI As String

        ReadPODO = False

        If m_sModuleType = "3450" Then
            ReadPODO = True
            Exit Function
        End If

        j = ""

        ' iMod is the DO channel count for the module selected by g_iModuleIndex and
        ' f_iModInfoIndex, and it drives both button visibility and the coil read length.
        iMod = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iDOCh

        'hide pwroff do button
        For k = LBound(cmdPowerOnDO) To UBound(cmdPowerOnDO)
            ' Buttons with an index below iMod are shown, e.g. iMod = 4 shows buttons 0 to 3 and
            ' hides the rest.
            If k < iMod Then
                cmdPowerOnDO(k).Visible = True
            Else
                cmdPowerOnDO(k).Visible = False
            End If
        Next

        ' Placed after the visibility loop so port 99 still lays out the right number of buttons
        ' before skipping all traffic.
        If g_iCOMPort = 99 Then ReadPODO = True : Exit Function

        ' Module "1011" skips the coil read and goes straight to the register read below.
        If m_sModuleType = "1011" Then
        Else
            ReDim arrDO(iMod - 1)
            If m_sProtocol = "RTU" Then
                ' Function 01 reads iMod coils starting at address 32, returned as a hex string.
                j = Modbus01H_RTU(m_iStation, 32, iMod, False)
            ElseIf m_sProtocol = "ASCII" Then
                j = Modbus01H_ASCII(m_iStation, 32, iMod, False)
            End If
            System.Threading.Thread.Sleep(g_iDelay)

            ' A pending stop returns True so the caller does not treat the cut-short read as a
            ' failure.
            If g_flgStopQuerying Then ReadPODO = True : Exit Function

            If g_strErrMessage = "OK" AndAlso j <> "" Then
            Else
                ' On a vanished port the tree nodes are removed whether or not flgAlarm is set,
                ' and the function returns False.
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    RemoveModuleNodes(m_SelectedNode) 'remove Tree nodes "COM" when COM not exist
                End If
                If flgAlarm Then
                    ClearDIDOForTimeout()
                    MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
                End If
                Exit Function
            End If

            ' Up to 8 coils fit in one byte, which is turned into bits and reversed so that
            ' character i+1 of j is read as channel i below.
            If iMod <= 8 Then
                j = HexToBin(j)
                j = Reverse(j)
            Else
                ' Above 8 channels, all 8 bits of the first byte are used but only 4 bits of the
                ' second, so j holds at most 12 characters. Channels past the end of j get an
                ' empty Mid and keep their button state.
                strDO = Mid(j, 1, 2)
                strDI = Mid(j, 3, 2)
                strDO = HexToBin(strDO)
                strDO = Reverse(strDO)
                strDI = HexToBin(strDI)
                strDI = Microsoft.VisualBasic.Left(Reverse(strDI), 4)
                j = strDO & strDI
            End If

            For i = 0 To iMod - 1
                arrDO(i) = Mid(j, i + 1, 1)
                ' Any character other than "0" or "1" leaves the button's image and Tag unchanged.
                If arrDO(i) = "0" Then
                    cmdPowerOnDO(i).Image = Image16.Images(5)
                    cmdPowerOnDO(i).Tag = "0"
                ElseIf arrDO(i) = "1" Then
                    cmdPowerOnDO(i).Image = Image16.Images(4)
                    cmdPowerOnDO(i).Tag = "1"
                End If
            Next
        End If

        If m_sModuleType = "1010" OrElse m_sModuleType = "1011" Then
            strTemp = ""
            ' g_flgRedo stays True only while this register read is in progress; every exit path
            ' below resets it.
            g_flgRedo = True
            If m_sProtocol = "RTU" Then
                ' Function 03 reads two holding registers from address 32, returned as eight hex
                ' digits.
                strTemp = Modbus03H_RTU(m_iStation, 32, 2, False)
            ElseIf m_sProtocol = "ASCII" Then
                strTemp = Modbus03H_ASCII(m_iStation, 32, 2, False)
            End If
            System.Threading.Thread.Sleep(g_iDelay)

            If g_flgStopQuerying Then g_flgRedo = False : ReadPODO = True : Exit Function

            If g_strErrMessage <> "OK" OrElse strTemp = "" Then
            Else
                ' Each register is four hex digits, e.g. "000A0064" gives 10 in txtAQ0POAO and 100
                ' in txtAQ1POAO.
                strDO = Mid(strTemp, 1, 4) 'Demand
                txtAQ0POAO.Text = Val("&H" & strDO)

                strDO = Mid(strTemp, 5, 4) 'Power
                txtAQ1POAO.Text = Val("&H" & strDO)

                System.Threading.Thread.Sleep(Delay(m_iBaudRate))
            End If

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(m_SelectedNode) 'remove Tree nodes "COM" when COM not exist
            End If
            ' A failed or empty register read returns False; the text boxes keep their previous
            ' values.
            If g_strErrMessage <> "OK" OrElse strTemp = "" Then
                If flgAlarm Then
                    ClearDIDOForTimeout()
                    MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
                End If
                g_flgRedo = False
                Exit Function
            End If
            g_flgRedo = False
        End If

        ReadPODO = True
    End Function

    'Command button - 045
    Private Sub cmdRestoreAQType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreAQType.Click
        Dim flgOK As Boolean

        ' Port 99 does no device traffic, so the button does nothing.
        If g_iCOMPort = 99 Then Exit Sub

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        ' Resume Next lets a failing buffer discard set Err instead of throwing, and the check
        ' below treats any such error as a lost port.
        On Error Resume Next

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        flgOK = ReadAQType(True)

        ' Runs whether or not the read succeeded; the success message appears only when it did.
        SettingParams_Main(TimerSearch)

        If Not flgOK Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Contoso")
    End Sub

    'Get AQ type, 0 ~ 20 OR 4 ~ 20 mA - 1013, 1017
    Private Function ReadAQType(ByVal flgAlarm As Boolean) As Boolean
        Dim strTemp As String, intStartAddr As Integer, intAddrLength As Integer
        Dim strCh01 As String

        ReadAQType = False

        strTemp = ""

        'Channel 1, 2
        intStartAddr = &H228
        ' Two registers from 0x228 hold one range value per channel, 0x228 for channel 0 and 0x229
        ' for channel 1.
        intAddrLength = &H2

        If g_iCOMPort = 99 Then ReadAQType = True : Exit Function

        If m_sProtocol = "RTU" Then
            strTemp = Modbus03H_RTU(m_iStation, intStartAddr, intAddrLength, False)
        ElseIf m_sProtocol = "ASCII" Then
            strTemp = Modbus03H_ASCII(m_iStation, intStartAddr, intAddrLength, False)
        End If

        ' On a lost port the tree nodes are removed and False is returned without clearing the
        ' combos or showing a message.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode) 'remove Tree nodes "COM" when COM not exist
            Exit Function
        End If
        If g_strErrMessage <> "OK" OrElse strTemp = "" Then
            If flgAlarm Then
                cboAQType0.Text = ""
                cboAQType1.Text = ""
                Status4.Text = "Disconnected"
                Status4.Image = Image16.Images(3)
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            Exit Function
        End If

        strCh01 = Mid(strTemp, 1, 4)

        ' Zero shows 0 ~ 20 mA and any other value 4 ~ 20 mA, e.g. "00000001" gives channel 0 as 0
        ' ~ 20 mA and channel 1 as 4 ~ 20 mA.
        If GetHexValue(strCh01) = 0 Then
            cboAQType0.Text = "0 ~ 20 mA"
        Else
            cboAQType0.Text = "4 ~ 20 mA"
        End If

        strCh01 = Mid(strTemp, 5, 4)

        If GetHexValue(strCh01) = 0 Then
            cboAQType1.Text = "0 ~ 20 mA"
        Else
            cboAQType1.Text = "4 ~ 20 mA"
        End If

        ReadAQType = True
    End Function

    'Command button - 046
    Private Sub cmdUpdateAQType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateAQType.Click
        Dim strTemp As String, intAddr As Integer, strValue As String, strCommand As String

        If g_iCOMPort = 99 Then Exit Sub

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        On Error Resume Next

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        strCommand = ""

        intAddr = &H228
        ' Only the exact text "0 ~ 20 mA" writes 0; any other combo text, including empty, writes
        ' 1.
        If cboAQType0.Text = "0 ~ 20 mA" Then
            strValue = "0"
        Else
            strValue = "1"
        End If

        strTemp = Microsoft.VisualBasic.Right("000" & Hex(strValue), 4)
        If m_sProtocol = "RTU" Then
            ' Function 06 writes the single register for this channel.
            strCommand = Modbus06H_RTU(m_iStation, intAddr, strValue, False)
        ElseIf m_sProtocol = "ASCII" Then
            strCommand = Modbus06H_ASCII(m_iStation, intAddr, strValue, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If
        ' A failed first write stops before channel 1 is written, so the two channels can be left
        ' out of step.
        If g_strErrMessage = "OK" AndAlso strCommand <> "" Then
        Else
            MsgBox(LoadLangString("9036") & Space(6), MsgBoxStyle.Exclamation, "Utility")
            Exit Sub
        End If

        strCommand = ""

        intAddr = &H229
        If cboAQType1.Text = "0 ~ 20 mA" Then
            strValue = "0"
        Else
            strValue = "1"
        End If

        strTemp = Microsoft.VisualBasic.Right("000" & Hex(strValue), 4)
        If m_sProtocol = "RTU" Then
            strCommand = Modbus06H_RTU(m_iStation, intAddr, strValue, False)
        ElseIf m_sProtocol = "ASCII" Then
            strCommand = Modbus06H_ASCII(m_iStation, intAddr, strValue, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If
        If g_strErrMessage = "OK" AndAlso strCommand <> "" Then
        Else
            MsgBox(LoadLangString("9036") & Space(6), MsgBoxStyle.Exclamation, "Utility")
            Exit Sub
        End If

        ' Success is reported only after both single-register writes have passed.
        SettingForUpdateOK_Main(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
    End Sub

    Private Sub txtDI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI.KeyPress
        ' Every key pressed in txtDI has its character replaced, so the box is not edited by
        ' typing.
        e.KeyChar = ""
    End Sub

    Private Sub txtDO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDO.KeyPress
        ' txtDO gets the same keystroke replacement as txtDI.
        e.KeyChar = ""
    End Sub


    Private Sub GridMonitorAll_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridMonitorAll.CellContentClick
        ' Resume Next absorbs header clicks, where RowIndex or ColumnIndex is -1 and indexing Rows
        ' would throw.
        On Error Resume Next
        ' Matching the selection colour to the cell colour keeps a clicked cell's text colour
        ' unchanged while it is selected.
        GridMonitorAll.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.SelectionForeColor = GridMonitorAll.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.ForeColor
    End Sub

    Private Sub GridMonitorAll_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridMonitorAll.CellMouseUp
        On Error Resume Next
        ' A mouse-up in column 0 selects cells 1 and 0 of that row together.
        If e.ColumnIndex = 0 Then
            GridMonitorAll.Rows(e.RowIndex).Cells(1).Selected = True
            GridMonitorAll.Rows(e.RowIndex).Cells(0).Selected = True
        End If
    End Sub

    'Read Audio Cfg,CSEnable, Flag - 1188
    Private Sub DisplayAudio()
        Dim strAudioSetting As String, strTemp As String

        On Error Resume Next

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        g_iSignalFrom = 1

        Dim iFound As Boolean
        iFound = False

        Dim strAudio As String

        strAudio = ""
        strTemp = ""

        System.Threading.Thread.Sleep(Delay(m_iBaudRate))

        If m_sProtocol = "RTU" Then
            ' Register 210 identifies the module; only "3030" can lead to a match, and any other
            ' value falls through to label 500.
            m_sModule = Modbus03H_RTU(m_iStation, 210, 1, False)
        ElseIf m_sProtocol = "ASCII" Then
            m_sModule = Modbus03H_ASCII(m_iStation, 210, 1, False)
        End If

        System.Threading.Thread.Sleep(Delay(m_iBaudRate))

        If g_flgStopQuerying Then Exit Sub

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        ElseIf g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearchAudio.Enabled = True
            Exit Sub
        ElseIf m_sModule = "3030" Then
            ' Station 0 counts as a match without checking the settings registers.
            If m_iStation = 0 Then
                iFound = True
                GoTo 510
            Else
                System.Threading.Thread.Sleep(Delay(m_iBaudRate))
                If m_sProtocol = "RTU" Then
                    ' Reads two registers from 0x12E and compares two of their bytes with
                    ' characters 1 and 5 of m_sSettings. Either mismatch jumps to 500, which marks
                    ' the module "Disconnected".
                    strAudio = Modbus03H_RTU(m_iStation, &H12E, &H2, False)
                ElseIf m_sProtocol = "ASCII" Then
                    strAudio = Modbus03H_ASCII(m_iStation, &H12E, &H2, False)
                End If

                System.Threading.Thread.Sleep(Delay(m_iBaudRate))

                If g_flgStopQuerying Then Exit Sub

                ' The second byte of the first register maps 00, 01 and 02 to n, o and e. An
                ' unlisted value stays as its two hex digits and so never equals the one character
                ' taken from m_sSettings.
                strAudioSetting = Mid(strAudio, 3, 2)

                If strAudioSetting = "00" Then
                    strAudioSetting = "n"
                ElseIf strAudioSetting = "01" Then
                    strAudioSetting = "o"
                ElseIf strAudioSetting = "02" Then
                    strAudioSetting = "e"
                End If

                If strAudioSetting = Mid(m_sSettings, 1, 1) Then
                Else
                    GoTo 500
                End If

                ' The second byte of the second register maps 00 to 1 and 01 to 2 before the
                ' comparison with character 5.
                strAudioSetting = Mid(strAudio, 7, 2)
                If strAudioSetting = "00" Then
                    strAudioSetting = "1"
                ElseIf strAudioSetting = "01" Then
                    strAudioSetting = "2"
                End If

                If strAudioSetting = Mid(m_sSettings, 5, 1) Then
                    iFound = True
                    GoTo 510
                Else
                    GoTo 500
                End If
            End If
        End If

500:    g_strErrMessage = "Disconnected"

510:    System.Threading.Thread.Sleep(1)

        ' The status read happens only after a match with "OK". Otherwise strTemp stays "" and the
        ' CS fields are cleared below.
        If m_sProtocol = "RTU" AndAlso iFound AndAlso g_strErrMessage = "OK" Then
            strTemp = Modbus03H_RTU(m_iStation, &HD6, &H2, False)
        ElseIf m_sProtocol = "ASCII" AndAlso iFound AndAlso g_strErrMessage = "OK" Then
            strTemp = Modbus03H_ASCII(m_iStation, &HD6, &H2, False)
        End If

        System.Threading.Thread.Sleep(Delay(m_iBaudRate))

        If g_flgStopQuerying Then Exit Sub

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        ElseIf g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearchAudio.Enabled = True
            Exit Sub
        ElseIf strTemp = "" Then
            m_sCSEnable = ""
            m_sCSFlag = ""
        Else
            ' The first four hex digits are the enable word and the next four the flag word.
            m_sCSEnable = Mid(strTemp, 1, 4)
            m_sCSFlag = Mid(strTemp, 5, 4)

            ' Enable "0000" shows Disabled and also clears the flag stored in the module info.
            If m_sCSEnable = "0000" Then
                m_sCSEnable = "Disabled"
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sCSEnable = m_sCSEnable
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sCSFlag = ""
                m_sCSFlag = ""
            Else
                m_sCSEnable = "Enabled"
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sCSEnable = m_sCSEnable
                ' With enable set, flag "0000" or "" keeps the stored flag, and "0001" stamps the
                ' current time into both the field and the store. Other values are shown raw.
                If m_sCSFlag = "0000" OrElse m_sCSFlag = "" Then
                    m_sCSFlag = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sCSFlag
                ElseIf m_sCSFlag = "0001" Then
                    m_sCSFlag = Date.Now
                    g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sCSFlag = m_sCSFlag
                End If
            End If
        End If

        ' txtVer comes from the stored module info, not from this poll.
        txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sVer
        txtCSEnable.Text = m_sCSEnable
        txtCSFlag.Text = m_sCSFlag
    End Sub

    Private Sub TimerSearchAudio_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearchAudio.Tick
        Dim lngEndTime As Long, lngBeginTime As Long, lngDiffOfValue As Long
        Dim dtNow As Date

        ' The other polling timers are stopped so only this one drives the port.
        TimerSearch.Enabled = False
        TimerSearchWTimer.Enabled = False
        TimerSearch1188.Enabled = False

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearchAudio.Enabled = False
            Exit Sub
        End If

        dtNow = Now()
        ' Ticks divided by 10000 gives milliseconds, the unit used for m_dwTimeOutTick and the
        ' interval.
        lngBeginTime = dtNow.Ticks / 10000

        If m_flgQueryDIDO Then
            If m_flgByPass Then
                ' In bypass mode polling waits until more than 750 ms have passed since
                ' m_dwTimeOutTick, then bypass ends.
                If lngBeginTime - m_dwTimeOutTick > 750 Then
                    m_flgByPass = False
                    DisplayAudio()
                End If
            Else
                DisplayAudio()
            End If
        End If

        ' Stops here if the timer was disabled during the poll, e.g. by the command-press path in
        ' DisplayAudio.
        If Not TimerSearchAudio.Enabled Then Exit Sub

        ' g_str0921 is reset to "OK" and this tick makes no UI changes.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        ElseIf g_strErrMessage = "OK" Then
            ' The heavier reads run only on entering Polling, e.g. the first good tick after a
            ' disconnect. Later good ticks only keep the status.
            If Status4.Text <> "Polling" Then
                If m_flgUpdate Then
                    System.Threading.Thread.Sleep(Delay(m_iBaudRate))
                    ReadModuleCommParameters(m_SelectedNode.Text)
                Else
                    System.Threading.Thread.Sleep(Delay(m_iBaudRate))
                    ReadVersion(txtVer)
                End If

                System.Threading.Thread.Sleep(Delay(m_iBaudRate))
                ReadCFSAudio(False)

                System.Threading.Thread.Sleep(Delay(m_iBaudRate))
                ReadPOAP(False)
            End If
            Status4.Text = "Polling"
        ElseIf g_strErrMessage = "Mismatched module" Then
            Status4.Text = g_strErrMessage
            If m_flgUpdate Then
                txtSectionCFS.Text = ""
                txtTimeoutAudio.Text = ""
                txtSectionPOAO.Text = ""
            End If
        Else
            ' Any other error clears every audio field and marks the module Disconnected.
            If Status4.Text = "Polling" Then
                cboPlayModeCFS.Text = ""
                txtSectionCFS.Text = ""
                txtTimeoutAudio.Text = ""
                cboPlayModePOAO.Text = ""
                txtSectionPOAO.Text = ""
            ElseIf Status4.Text <> "Polling" Then
                cboPlayModeCFS.Text = ""
                txtSectionCFS.Text = ""
                txtTimeoutAudio.Text = ""
                cboPlayModePOAO.Text = ""
                txtSectionPOAO.Text = ""
            End If
            Status4.Text = "Disconnected"
        End If

        On Error Resume Next

        dtNow = Now()
        lngEndTime = dtNow.Ticks / 10000
        ' Elapsed time plus 150 is the target. A gap of more than 50 from the interval sets it to
        ' elapsed plus 250. For example, a 400 ms tick with a 1000 ms interval gives 550, the gap
        ' is 450, so the interval becomes 650. The next 400 ms tick gives a gap of 100, which
        ' resets the interval to 650 again.
        lngDiffOfValue = lngEndTime - lngBeginTime + 150
        If Math.Abs(TimerSearchAudio.Interval - lngDiffOfValue) > 50 Then TimerSearchAudio.Interval = lngDiffOfValue + 100
    End Sub


End Class
