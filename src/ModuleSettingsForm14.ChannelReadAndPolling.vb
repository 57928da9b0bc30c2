' Drives a module settings form over a Modbus serial link: it reads the module's station number,
' protocol, baud rate, parity, stop bits, wait time and channel selection, and shows them in the
' form's controls. When a read fails, it falls back to values cached in g_arrCOMModule or to the
' global port settings. TimerSearch_Tick is the polling loop. The first successful tick runs the
' full read sequence and sets the status text to "Polling", and later ticks only refresh DI/DO.
' Reads, failures and the poll loop coordinate through shared globals, mainly g_strErrMessage,
' g_flgStopQuerying, g_flgUpdate and g_SelectedNode. Key handlers limit station entry to 1..255
' and make the combo boxes pick-only.
Partial Public Class ModuleSettingsForm14
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads one holding register at address 0 and maps its value to one of three option buttons.
    ''' Returns True on success, or when querying was stopped mid-read. With flgAlarm set, a failure
    ''' also clears the I/O display and shows a message box.
    ''' </summary>
    Private Function ReadChannel(ByVal flgAlarm As Boolean) As Boolean
        Dim sRec As String

        ' Exiting here without assigning a result makes the function return Boolean's default,
        ' False.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        End If
        If g_strErrMessage <> "OK" Then
            ReadChannel = False
            Exit Function
        End If

        sRec = ""
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadChannel"
        ' If g_sProtocol is neither "RTU" nor "ASCII", sRec stays empty and the failure branch
        ' below is taken.
        If g_sProtocol = "RTU" Then
            sRec = Modbus03H_RTU(g_iStation, 0, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRec = Modbus03H_ASCII(g_iStation, 0, 1, False)
        End If

        If g_flgStopQuerying = True Then
            ReadChannel = True
            Exit Function
        End If
        If g_strErrMessage = "OK" And sRec <> "" Then

        Else
            ' Only a disconnected-port message removes the selected module's tree nodes; other
            ' errors leave the tree intact.
            If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Velmora")
            End If

            ReadChannel = False
            Exit Function
        End If

        ' A value other than 0000..0002 leaves the current option unchanged, yet the function
        ' still returns True.
        If sRec = "0000" Then
            optSelection1.Checked = True
        ElseIf sRec = "0001" Then
            optSelection2.Checked = True
        ElseIf sRec = "0002" Then
            optSelection3.Checked = True
        End If

        ReadChannel = True

    End Function

    ''' <summary>
    ''' Toggles the station-number and communication-parameter editors together, so they are
    ''' editable only in update mode.
    ''' </summary>
    Private Sub SetComponents(ByVal IsEnabled As Boolean)
        txtDec.Enabled = IsEnabled
        cmdUp.Enabled = IsEnabled
        cmdDown.Enabled = IsEnabled
        cboBaudRate.Enabled = IsEnabled
        cboParity.Enabled = IsEnabled
        cboStopBits.Enabled = IsEnabled
        cboProtocol.Enabled = IsEnabled
        cmdUpdateModuleCommParameter.Enabled = IsEnabled
    End Sub

    ''' <summary>
    ''' Fills the communication panel from six registers starting at address 299. Each register is
    ''' four hex characters in sRec, in this order: station, protocol, baud code, parity, stop bits,
    ''' wait time. Each field falls back to cached or global settings when the read fails.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim sHex, sTemp As String
        Dim i, j As Integer
        Dim sRec As String

        sRec = ""

        ' In update mode the caption drops the first three characters and the station is 0.
        ' Otherwise the text has the form "(N)caption": for "(12)Pump", j = 4, Mid(...,2,2) gives
        ' "12", the station is 12 and the caption is "Pump".
        If g_flgUpdate = True Then
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            SetComponents(True)
        Else
            j = InStr(sWholeModuleType, ")")
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - j)
            g_iStation = CInt(Val(Mid(sWholeModuleType, 2, j - 2)))
            SetComponents(False)
        End If

        ' The node index selects this module's slot in g_arrCOMModule; every cached read and write
        ' below uses it.
        g_iModInfoIndex = g_SelectedNode.Index
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
            Exit Sub
        End If
        sTemp = ""
        sHex = ""
        ' g_isInSearching stays True only for the duration of the query call.
        g_isInSearching = True
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"
        If g_sProtocol = "RTU" And g_strErrMessage = "OK" Then
            sRec = Modbus03H_RTU(g_iStation, 299, 6, False)
        ElseIf g_sProtocol = "ASCII" And g_strErrMessage = "OK" Then
            sRec = Modbus03H_ASCII(g_iStation, 299, 6, False)
        End If

        g_isInSearching = False
        ' A stop request abandons the panel update, leaving the controls as they were.
        If g_flgStopQuerying = True Then Exit Sub

        If g_strErrMessage = "OK" And sRec <> "" Then
            sTemp = Mid(sRec, 1, 4)
            ' For sRec starting "000C", i = 12 and Hex gives "C", which is padded to "0C". Both
            ' forms are cached before the "*" marker is added.
            i = CInt(Val("&H" & sTemp))
            sHex = Hex(i)
            txtHex.Text = IIf(Len(sHex) = 1, "0" & sHex, sHex)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = i
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
            ' The "*" prefix marks station 0; it is added after caching, so the cache holds the
            ' plain hex.
            If g_iStation = 0 Then txtHex.Text = "*" & txtHex.Text
            txtDec.Text = i
        Else
            If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
            ' On failure, the station fields come from the cached module info rather than staying
            ' blank.
            txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
            txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
            If g_flgUpdate = True Then
                txtHex.Text = "*" & txtHex.Text
            End If
        End If

        If g_strErrMessage = "OK" And sRec <> "" Then
            sTemp = Mid(sRec, 5, 4)
            If sTemp = "0000" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf sTemp = "0001" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf sTemp = "0002" Then
                cboProtocol.Text = "Modbus-Free"
            End If
        Else
            ' Protocol fallback uses the global protocol name; it covers "Free", which the read
            ' path above never queries with.
            If g_sProtocol = "RTU" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf g_sProtocol = "ASCII" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf g_sProtocol = "Free" Then
                cboProtocol.Text = "Modbus-Free"
            End If
        End If

        If g_strErrMessage = "OK" And sRec <> "" Then
            ' Baud code 0 to F maps to 1200 through 4500000 in the table order; an unknown code
            ' leaves the combo unchanged.
            sTemp = Mid(sRec, 9, 4)
            If sTemp = "0000" Then
                cboBaudRate.Text = "1200"
            ElseIf sTemp = "0001" Then
                cboBaudRate.Text = "2400"
            ElseIf sTemp = "0002" Then
                cboBaudRate.Text = "4800"
            ElseIf sTemp = "0003" Then
                cboBaudRate.Text = "9600"
            ElseIf sTemp = "0004" Then
                cboBaudRate.Text = "14400"
            ElseIf sTemp = "0005" Then
                cboBaudRate.Text = "19200"
            ElseIf sTemp = "0006" Then
                cboBaudRate.Text = "28800"
            ElseIf sTemp = "0007" Then
                cboBaudRate.Text = "38400"
            ElseIf sTemp = "0008" Then
                cboBaudRate.Text = "57600"
            ElseIf sTemp = "0009" Then
                cboBaudRate.Text = "115200"
            ElseIf sTemp = "000A" Then
                cboBaudRate.Text = "230400"
            ElseIf sTemp = "000B" Then
                cboBaudRate.Text = "460800"
            ElseIf sTemp = "000C" Then
                cboBaudRate.Text = "921600"
            ElseIf sTemp = "000D" Then
                cboBaudRate.Text = "1843200"
            ElseIf sTemp = "000E" Then
                cboBaudRate.Text = "3686400"
            ElseIf sTemp = "000F" Then
                cboBaudRate.Text = "4500000"
            End If
        Else
            cboBaudRate.Text = g_iBaudRate
        End If

        If g_strErrMessage = "OK" And sRec <> "" Then
            sTemp = Mid(sRec, 13, 4)
        Else
            ' The fallback parity comes from the first character of g_sSettings (n, o or e). It is
            ' translated to the same 0000/0001/0002 code the module uses, so one mapping below
            ' serves both paths.
            sTemp = Mid(g_sSettings, 1, 1)
            If sTemp = "n" Then
                sTemp = "0000"
            ElseIf sTemp = "o" Then
                sTemp = "0001"
            ElseIf sTemp = "e" Then
                sTemp = "0002"
            End If
        End If

        If sTemp = "0000" Then
            cboParity.Text = "None"
        ElseIf sTemp = "0001" Then
            cboParity.Text = "Odd"
        ElseIf sTemp = "0002" Then
            cboParity.Text = "Even"
        End If

        If g_strErrMessage = "OK" And sRec <> "" Then
            sTemp = Mid(sRec, 17, 4)
        Else
            ' The fallback stop-bit count comes from the fifth character of g_sSettings, with "1"
            ' and "2" mapped to codes 0000 and 0001.
            sTemp = Mid(g_sSettings, 5, 1)
            If sTemp = "1" Then
                sTemp = "0000"
            ElseIf sTemp = "2" Then
                sTemp = "0001"
            End If
        End If

        If sTemp = "0000" Then
            cboStopBits.Text = "1"
        ElseIf sTemp = "0001" Then
            cboStopBits.Text = "2"
        End If

        If g_strErrMessage = "OK" And sRec <> "" Then
            sTemp = Mid(sRec, 21, 4)
            ' The wait-time register is decoded by GetHexValue and cached per module.
            i = GetHexValue(sTemp)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = i
        Else
            i = g_iWaitTime
        End If

        If g_strErrMessage = "OK" And sRec <> "" Then
            ReadVersion(txtVer)
        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If

        ' Both CS fields always come from the cache; this read never refreshes them.
        txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
        txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
    End Sub

    ''' <summary>
    ''' Resets every DO, fail-safe and power-on DO button, and every motor button except indices 1
    ''' and 3, to image 5 of Image16. It also sets the DI indicators to bulb image 1, blanks the I/O
    ''' text boxes and shows sPassMsg in the status bar.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim i, j, k As Integer

        For i = 0 To DoIndex - 1
            cmdDO(i).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images(5)
        Next

        For j = 0 To DiIndex - 1
            picDI(j).Image = ImageBulb.Images(1)
        Next

        For k = 0 To 7
            If k = 1 Or k = 3 Then
            Else
                cmdMotor(k).Image = frmMainMDI.Image16.Images(5)
            End If
        Next k


        txtTimeoutCFS.Text = ""
        txtDO.Text = ""
        txtDI.Text = ""

        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)

    End Sub

    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        ' Stepping up wraps 255 to 1, keeping the station within 1..255.
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub

    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        ' Stepping down from 1 or below wraps to 255.
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub

    Private Sub txtDec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDec.Leave
        ' Val returns 0 for empty or non-numeric text, so those cases also become 1.
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub

    Private Sub txtDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        ' Only backspace (code 8) and the digits 0 to 9 (codes 48 to 57) get through; any other
        ' key is swallowed by replacing it with character 0.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' KeyDown remembers the text when Delete is pressed, and KeyUp restores it, so Delete cannot
    ''' clear the combo. m_sPreCboText and m_flgPressDel are shared by all four combos, which works
    ''' because KeyDown and KeyUp arrive in pairs.
    ''' </summary>
    Private Sub cboBaudRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboBaudRate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        If m_flgPressDel = True Then
            cboBaudRate.Text = m_sPreCboText
        End If
    End Sub

    ''' <summary>
    ''' Discarding every typed character makes the combo selectable only from its list.
    ''' </summary>
    Private Sub cboBaudRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboParity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboParity_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        If m_flgPressDel = True Then
            cboParity.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboParity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboStopBits_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboStopBits_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
        If m_flgPressDel = True Then
            cboStopBits.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboStopBits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboProtocol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboProtocol_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp
        If m_flgPressDel = True Then
            cboProtocol.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboProtocol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Each tick is one polling cycle. It reloads the form if requested, stops the timer on a
    ''' disconnected port, refreshes DI/DO, and runs the full parameter read only until the status
    ''' reads "Polling". At the end it retunes the timer interval to the measured cycle time.
    ''' </summary>
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        Dim lStartTick As Long
        Dim lEndTick As Long
        Dim lDiffTick As Long

        If g_flgReloadFrom = True Then
            Call frm3084_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If
        ' DateTime ticks are 100 ns, so dividing by 10000 gives milliseconds.
        lStartTick = Now.Ticks / 10000

        If g_flgQueryDIDO = True Then
            Application.DoEvents()
            Call DisplayDIDO()
        End If

        ' Checked again because DoEvents lets other handlers run, and they may have stopped the
        ' timer.
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        ' The g_str0921 error is cleared and the rest of this tick is skipped, so the next tick
        ' resumes normally.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        If g_strErrMessage = "OK" Then
            ' The full read runs only while the status is not yet "Polling". Setting it afterwards
            ' limits later ticks to the DI/DO refresh.
            If frmMainMDI.Status4.Text <> "Polling" Then
                ReadModuleCommParameters(g_SelectedNode.Text)
                ' In update mode the tick returns before the status is set, so the parameter panel
                ' is re-read on every tick.
                If g_flgUpdate = True Then Exit Sub
                ReadVersion(txtVer)
                ReadPODO(False)
                ReadCFS(False)
                ReadChannel(False)
            End If
            frmMainMDI.Status4.Text = "Polling"

        Else
            If g_strErrMessage = "Mismatched module" Then
                ClearDIDOForTimeout(g_strErrMessage)
            Else
                ClearDIDOForTimeout("Disconnected")
            End If
        End If

        ' Errors in the interval retuning, such as a non-positive Interval, are ignored.
        On Error Resume Next
        lEndTick = Now.Ticks / 10000
        ' The new interval is elapsed time + 150 ms whenever the slack exceeds 50 ms. With
        ' Interval 1000 and 200 ms elapsed, lDiffTick = 250 and the slack is 750, giving 350. The
        ' next tick then computes 350 again, so the interval settles.
        lDiffTick = lEndTick - lStartTick + 50
        If (TimerSearch.Interval - lDiffTick) > 50 Then
            TimerSearch.Interval = lDiffTick + 100
        End If

    End Sub

    ''' <summary>
    ''' Builds a type string from the reply: the first four characters are kept as they are, and the
    ''' next two hex bytes are converted to characters, with zero bytes dropped. "40174300" yields
    ''' "4017C". Returns True only on an exact match with g_sModuleType.
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim iStation1, iStation2 As Integer
        Dim sStation1, sStation2, sStation3 As String

        sStation3 = Mid(sRet, 1, 4)
        sStation1 = Mid(sRet, 5, 2)
        sStation2 = Mid(sRet, 7, 2)
        iStation1 = CInt(Val("&H" & sStation1))
        iStation2 = CInt(Val("&H" & sStation2))

        If iStation1 = 0 Then
            sStation1 = ""
        Else
            sStation1 = Chr(iStation1)
        End If
        If iStation2 = 0 Then
            sStation2 = ""
        Else
            sStation2 = Chr(iStation2)
        End If

        sStation3 = sStation3 & sStation1 & sStation2

        If g_sModuleType = sStation3 Then
            IsModuleMatched = True
        Else
            IsModuleMatched = False
        End If
    End Function

End Class
