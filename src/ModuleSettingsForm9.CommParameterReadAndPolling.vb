' Reads a module's communication settings over Modbus (TCP, RTU or ASCII), shows them on the form
' and drives the timed polling of the selected module. TimerSearch_Tick is the hub. On the first
' successful tick after the status bar stops reading "Polling", it calls ReadModuleCommParameters
' and the other Read routines once, then marks the status "Polling". On failed ticks it calls
' ClearDIDOForTimeout to blank the live fields. Shared globals carry the state between these
' routines: g_strErrMessage, g_flgUpdate, the disconnect counters, and the cached module info in
' g_arrCOMModule. The remaining handlers keep the station, timeout and combo inputs within valid
' ranges.
Partial Public Class ModuleSettingsForm9
    Inherits System.Windows.Forms.Form

    '========================================================
    'Name:	
    'ReadModuleCommParameters
    'Inputs:
    '	sWholeModuleType - the module type
    'Return:
    'Summary:
    ' Reads module's communication parameters
    '========================================================
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iVal As Integer
        Dim iCOMPort As Integer
        Dim sTemp As String
        Dim sCmdResponse As String = ""
        Dim sHex As String

        ' In update mode the first three characters of the node text are dropped to form the
        ' caption, and the station is fixed at 0.
        If g_flgUpdate = True Then
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            SetComponents(True)
        Else
            ' Otherwise the node text holds the station before ")". For example, "(12)ABC" gives
            ' iCOMPort 4, caption "ABC" and station Val(Mid(s, 2, 2)) = 12.
            iCOMPort = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - iCOMPort)
            g_iStation = Val(Mid(sWholeModuleType, 2, iCOMPort - 2))
            SetComponents(False)
        End If

        g_iModInfoIndex = g_SelectedNode.Index()

        ' With this key set, only the station number is shown and no Modbus traffic is sent.
        If (g_sGartatiaKey = "GartatiaKey") Then
            txtDec.Text = g_iStation
            Exit Sub
        End If

        sTemp = ""
        sHex = ""

        ' The searching flag is raised only around the blocking read, so other code can tell a
        ' request is in progress.
        g_isInSearching = True
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) + "ReadModule"            'Logging
        ' Reads 6 holding registers from address 299. Each register comes back as 4 hex
        ' characters, so the reply is split into 4-character fields in the blocks below. For RTU
        ' and ASCII nothing is sent unless the previous state is "OK", and sCmdResponse then stays
        ' empty.
        If _useTcp Then
            sCmdResponse = modModbusTCP.Modbus03H_TCP(g_iStation, 299, 6, False)
        ElseIf (g_sProtocol = "RTU") And (g_strErrMessage = "OK") Then
            sCmdResponse = modModbusRTU.Modbus03H_RTU(g_iStation, 299, 6, False)
        ElseIf (g_sProtocol = "ASCII") And (g_strErrMessage = "OK") Then
            sCmdResponse = modModbusASCII.Modbus03H_ASCII(g_iStation, 299, 6, False)
        End If
        g_isInSearching = False
        If g_flgStopQuerying Then Exit Sub

        ' The first register is the station address. For example, "000C" gives iVal 12, Hex "C",
        ' and a padded display of "0C". The values are also cached in the module info so the
        ' fallback branch can show them later.
        If (g_strErrMessage = "OK") And (sCmdResponse <> "") Then
            sHex = Mid(sCmdResponse, 1, 4)
            iVal = Val("&H" + sHex)
            sTemp = Hex(iVal)
            txtHex.Text = IIf(Len(sTemp) = 1, "0" + sTemp, sTemp)

            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = iVal
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text

            ' The "*" is added only to the display, after caching, so the cached hex value stays
            ' clean.
            If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
            txtDec.Text = iVal
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            If g_isEthernetConnected = False Then ComIsDisconnected()
            Exit Sub
        Else
            ' Any other failure shows the station values cached by an earlier successful read.
            txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
            txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
            If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
        End If

        ' The second register is the protocol code (0 RTU, 1 ASCII, 2 Free). Without a reply, the
        ' combo shows the protocol the program is currently using.
        If (g_strErrMessage = "OK") And (sCmdResponse <> "") Then
            sHex = Mid(sCmdResponse, 5, 4)
            If sHex = "0000" Then
                Me.cboProtocol.Text = "Modbus-RTU"
            ElseIf sHex = "0001" Then
                Me.cboProtocol.Text = "Modbus-ASCII"
            ElseIf sHex = "0002" Then
                Me.cboProtocol.Text = "Modbus-Free"
            End If
        Else
            If g_sProtocol = "RTU" Then
                Me.cboProtocol.Text = "Modbus-RTU"
            ElseIf g_sProtocol = "ASCII" Then
                Me.cboProtocol.Text = "Modbus-ASCII"
            ElseIf g_sProtocol = "Free" Then
                Me.cboProtocol.Text = "Modbus-Free"
            End If
        End If

        ' The third register is a baud-rate index from 0 to 15 mapped to the listed rates; an
        ' unlisted code leaves the combo unchanged. Without a reply, the program's own baud rate
        ' is shown.
        If (g_strErrMessage = "OK") And (sCmdResponse <> "") Then
            sHex = Mid(sCmdResponse, 9, 4)
            If sHex = "0000" Then
                Me.cboBaudRate.Text = "1200"
            ElseIf sHex = "0001" Then
                Me.cboBaudRate.Text = "2400"
            ElseIf sHex = "0002" Then
                Me.cboBaudRate.Text = "4800"
            ElseIf sHex = "0003" Then
                Me.cboBaudRate.Text = "9600"
            ElseIf sHex = "0004" Then
                Me.cboBaudRate.Text = "14400"
            ElseIf sHex = "0005" Then
                Me.cboBaudRate.Text = "19200"
            ElseIf sHex = "0006" Then
                Me.cboBaudRate.Text = "28800"
            ElseIf sHex = "0007" Then
                Me.cboBaudRate.Text = "38400"
            ElseIf sHex = "0008" Then
                Me.cboBaudRate.Text = "57600"
            ElseIf sHex = "0009" Then
                Me.cboBaudRate.Text = "115200"
            ElseIf sHex = "000A" Then
                Me.cboBaudRate.Text = "230400"
            ElseIf sHex = "000B" Then
                Me.cboBaudRate.Text = "460800"
            ElseIf sHex = "000C" Then
                Me.cboBaudRate.Text = "921600"
            ElseIf sHex = "000D" Then
                Me.cboBaudRate.Text = "1843200"
            ElseIf sHex = "000E" Then
                Me.cboBaudRate.Text = "3686400"
            ElseIf sHex = "000F" Then
                Me.cboBaudRate.Text = "4500000"
            End If
        Else
            Me.cboBaudRate.Text = g_iBaudRate
        End If

        ' Parity comes from the fourth register. Without a reply, the first character of
        ' g_sSettings ("n", "o" or "e") is translated into the same codes, so one mapping below
        ' serves both paths.
        If (g_strErrMessage = "OK") And (sCmdResponse <> "") Then
            sHex = Mid(sCmdResponse, 13, 4)
        Else
            sHex = Mid(g_sSettings, 1, 1)
            If sHex = "n" Then
                sHex = "0000"
            ElseIf sHex = "o" Then
                sHex = "0001"
            ElseIf sHex = "e" Then
                sHex = "0002"
            End If
        End If
        If sHex = "0000" Then
            Me.cboParity.Text = "None"
        ElseIf sHex = "0001" Then
            Me.cboParity.Text = "Odd"
        ElseIf sHex = "0002" Then
            Me.cboParity.Text = "Even"
        End If

        ' Stop bits come from the fifth register. Without a reply, the fifth character of
        ' g_sSettings ("1" or "2") is translated into codes 0000/0001.
        If (g_strErrMessage = "OK") And (sCmdResponse <> "") Then
            sHex = Mid(sCmdResponse, 17, 4)
        Else
            sHex = Mid(g_sSettings, 5, 1)
            If sHex = "1" Then
                sHex = "0000"
            ElseIf sHex = "2" Then
                sHex = "0001"
            End If
        End If
        If sHex = "0000" Then
            Me.cboStopBits.Text = "1"
        ElseIf sHex = "0001" Then
            Me.cboStopBits.Text = "2"
        End If

        ' The sixth register is the wait time. A fresh value is stored back into the module info,
        ' and a failed read shows the stored one.
        If (g_strErrMessage = "OK") And (sCmdResponse <> "") Then
            sHex = Mid(sCmdResponse, 21, 4)
            iVal = GetHexValue(sHex)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iVal
        Else
            iVal = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime
        End If
        txtTimeout.Text = iVal

        ' The version is queried only after a successful parameter read; otherwise the cached
        ' version string is shown.
        If (g_strErrMessage = "OK") And (sCmdResponse <> "") Then
            ReadVersion(txtVer)
        Else
            Me.txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If

    End Sub

    '========================================================
    'Name:	ClearDIDOForTimeout
    'Inputs:
    ' sPassMsg - the pass message
    'Return:
    'Summary:	 clears the DI/DO for time-out
    '========================================================
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim gridCtrl As DataGridView
        Dim iRow As Integer
        Dim iCol As Integer

        ' Over Ethernet, the display is cleared only after g_iDisconnectedCount failed ticks reach
        ' g_iDisconnectedLimit. A count above 1,000,000 is pulled back to the limit plus 10, so it
        ' stays past the threshold without growing further.
        If g_isEthernetConnected Then
            If g_iDisconnectedCount < g_iDisconnectedLimit Then Exit Sub
            If g_iDisconnectedCount > 1000000 Then
                g_iDisconnectedCount = g_iDisconnectedLimit + 10
            End If
        End If


        ' Every DO, comm-fail-safe and power-on DO button gets image 5 from the main image list,
        ' and each DI picture gets bulb image 1.
        For i = 0 To CInt(m_iDO - 1)
            Me.cmdDO(i).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images(5)
        Next i
        For j = 0 To CInt(m_iDI - 1)
            picDI(j).Image = ImageBulb.Images(1)
        Next j
        gridCtrl = GridAI
        For iRow = 0 To gridCtrl.RowCount - 1
            For iCol = 0 To gridCtrl.ColumnCount - 1
                ' Only the even-numbered AI grid columns are blanked; odd columns keep their
                ' contents.
                If (iCol Mod 2 = 0) Then
                    gridCtrl.Rows(iRow).Cells(iCol).Value = ""     'Clear AI
                End If
            Next
        Next
        gridCtrl = Nothing

        txtTimeoutCFS.Text = ""                 'Clear CFS
        txtDI.Text = ""
        txtDO.Text = ""
        cboMode.Text = ""                       'Clear WiFi
        txtID.Text = ""
        txtSSID.Text = ""
        cboChannel.Text = ""
        txtPassword.Text = ""
        cboPower.Text = ""
        cboProtocolWiFi.Text = ""
        txtIP1.Text = ""
        txtIP2.Text = ""
        txtIP3.Text = ""
        txtIP4.Text = ""
        txtMask1.Text = ""
        txtMask2.Text = ""
        txtMask3.Text = ""
        txtMask4.Text = ""
        txtGway1.Text = ""
        txtGway2.Text = ""
        txtGway3.Text = ""
        txtGway4.Text = ""
        txtLPort.Text = ""
        txtRPort.Text = ""

        ' The given message and image 3 go to the main form's status panel. TimerSearch_Tick
        ' checks this panel's text against "Polling" to decide whether to re-read the full
        ' configuration.
        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)

    End Sub

    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        ' Stepping up wraps from 255 to 1, keeping the station in 1 to 255.
        If Val(Me.txtDec.Text) = 255 Then
            Me.txtDec.Text = 1
        Else
            Me.txtDec.Text = Val(Me.txtDec.Text) + 1
        End If
    End Sub

    Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
        ' Stepping down from 1 or below wraps to 255.
        If Val(Me.txtDec.Text) <= 1 Then
            Me.txtDec.Text = 255
        Else
            Me.txtDec.Text = Val(Me.txtDec.Text) - 1
        End If
    End Sub

    Private Sub txtDec_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDec.Leave
        ' Val returns 0 for empty or non-numeric text, so those cases also become station 1.
        If Val(Me.txtDec.Text) = 0 Then
            Me.txtDec.Text = 1
        ElseIf Val(Me.txtDec.Text) > 255 Then
            Me.txtDec.Text = 255
        End If
    End Sub

    Private Sub txtDec_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Only digits and backspace (code 8) pass; any other key is swallowed by replacing it with
        ' Chr(0).
        If (KeyAscii <> 8) Then
            If (KeyAscii < Asc("0")) Or (KeyAscii > Asc("9")) Then
                KeyAscii = 0
            End If
        End If

        If KeyAscii = 0 Then
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtTimeout_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTimeout.Leave
        ' Val normalises the text, e.g. "007" becomes "7" and empty text becomes "0". The result
        ' is then capped at 65535, the largest value four hex digits can hold.
        Me.txtTimeout.Text = Val(Me.txtTimeout.Text)
        If Val(Me.txtTimeout.Text) > 65535 Then
            Me.txtTimeout.Text = 65535
        End If
    End Sub

    Private Sub txtTimeout_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeout.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Same digit-and-backspace filter as the station box.
        If (KeyAscii <> 8) Then
            If (KeyAscii < Asc("0")) Or (KeyAscii > Asc("9")) Then
                KeyAscii = 0
            End If
        End If

        If KeyAscii = 0 Then
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub cboBaudRate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        ' The text is saved on Delete so KeyUp can put it back. Together with the KeyPress
        ' handler, this makes the combo selection-only.
        If (eventArgs.KeyCode = Keys.Delete) Then
            m_sPreCboText = Me.cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboBaudRate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        ' m_flgPressDel and m_sPreCboText are shared by all four combos. The flag is cleared by
        ' any non-Delete key down.
        If (m_flgPressDel = True) Then
            Me.cboBaudRate.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboBaudRate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        ' Every typed character is discarded, so text changes only through list selection.
        eventArgs.KeyChar = Chr(0)
    End Sub

    Private Sub cboParity_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        If (eventArgs.KeyCode = Keys.Delete) Then
            m_sPreCboText = Me.cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboParity_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        If (m_flgPressDel = True) Then
            Me.cboParity.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboParity_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub

    Private Sub cboStopBits_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        If (eventArgs.KeyCode = Keys.Delete) Then
            m_sPreCboText = Me.cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboStopBits_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
        If (m_flgPressDel = True) Then
            Me.cboStopBits.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboStopBits_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub

    Private Sub cboProtocol_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        If (eventArgs.KeyCode = Keys.Delete) Then
            m_sPreCboText = Me.cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboProtocol_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp
        If (m_flgPressDel = True) Then
            Me.cboProtocol.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboProtocol_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub

    '========================================================
    'Name:	TimerSearch_Tick
    'Inputs:
    '	eventSender, eventArgs
    'Return:
    'Summary:
    '	Time out processing
    '========================================================
    Private Sub TimerSearch_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerSearch.Tick
        Dim t, b, ms As Long
        Dim dttempVal As Date

        ' Polling is skipped entirely when this key is set.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' A pending reload re-runs the form's load routine once. If the reload leaves an error,
        ' the display is cleared and the tick ends.
        If g_flgReloadFrom Then
            Call frm1260_Load(eventSender, eventArgs)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                Call ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' A COM disconnect stops the timer for good; only code elsewhere can re-enable it.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        dttempVal = Now
        ' Ticks divided by 10000 gives milliseconds. This start time is used at the end to size
        ' the next interval.
        b = CLng(dttempVal.Ticks / 10000)

        If g_flgQueryDIDO Then DisplayDIDO()

        ' Re-checks the timer after the DI/DO refresh; a disabled timer ends the tick here.
        If Not TimerSearch.Enabled Then Exit Sub

        ' This message is consumed once: the state is reset to "OK" and the rest of this tick is
        ' skipped.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        ' The full configuration is read only on the first good tick after the status panel shows
        ' something other than "Polling". Setting "Polling" afterwards stops the next ticks from
        ' reading it again. In update mode the version is not read here.
        If g_strErrMessage = "OK" Then
            If frmMainMDI.Status4.Text <> "Polling" Then
                ReadModuleCommParameters(g_SelectedNode.Text)
                If g_flgUpdate Then
                Else
                    ReadVersion(txtVer)
                End If
                ReadPODO(False)
                ReadCFS(False)
                ReadWiFi(False)
            End If
            frmMainMDI.Status4.Text = "Polling"

        Else
            ' A mismatched module keeps its own message on the status panel; any other failure
            ' shows "Disconnected".
            If g_strErrMessage = "Mismatched module" Then
                Call ClearDIDOForTimeout(g_strErrMessage)
            Else
                Call ClearDIDOForTimeout("Disconnected")
            End If
        End If

        ' This counter feeds the threshold in ClearDIDOForTimeout. One good tick resets it, and
        ' each failed tick adds one.
        If g_isEthernetConnected Then
            If g_strErrMessage = "OK" Then
                g_iDisconnectedCount = 0
            Else
                g_iDisconnectedCount += 1
            End If
        End If

        ' Errors in the interval adjustment are ignored, so they cannot break the tick.
        On Error Resume Next
        dttempVal = Now
        t = CLng(dttempVal.Ticks / 10000)
        ' The next interval adapts to how long the tick took. For example, 300 ms of work gives ms
        ' = 350. Against an interval of 200 the gap is 150, which is more than 50, so the interval
        ' becomes 450; gaps of 50 or less leave it unchanged.
        ms = t - b + 50

        If Math.Abs(TimerSearch.Interval - ms) > 50 Then
            TimerSearch.Interval = ms + 100
        End If
    End Sub

    '========================================================
    'Name:	IsModuleMatched
    'Inputs:
    '	sRet - Module name
    'Return:
    '	flgMathed - Teruns type of the module
    'Summary:
    '	Check if the module matches
    '==========================================================
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim sPre2Chars As String
        Dim sMid2Chars As String
        Dim sLast2Chars As String
        Dim iPre2Chars As Integer
        Dim iLast2Chars As Integer

        ' The reply is read as 4 plain characters followed by two hex-coded characters. For
        ' example, "ABCD4100" gives "ABCD" & Chr(&H41) & "" = "ABCDA".
        sPre2Chars = Mid(sRet, 1, 4)
        sMid2Chars = Mid(sRet, 5, 2)
        sLast2Chars = Mid(sRet, 7, 2)

        iPre2Chars = Val("&H" & sMid2Chars)
        iLast2Chars = Val("&H" & sLast2Chars)

        ' A "00" pair stands for no character, so shorter type names can still match.
        If iPre2Chars = 0 Then
            sMid2Chars = ""
        Else
            sMid2Chars = Chr(iPre2Chars)
        End If

        If iLast2Chars = 0 Then
            sLast2Chars = ""
        Else
            sLast2Chars = Chr(iLast2Chars)
        End If

        sPre2Chars = sPre2Chars & sMid2Chars & sLast2Chars
        ' True only when the rebuilt name equals the expected module type.
        If g_sModuleType = sPre2Chars Then
            Return True
        Else
            Return False
        End If

    End Function
End Class
