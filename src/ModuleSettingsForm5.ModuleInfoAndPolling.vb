' Reads a serial Modbus module's communication settings and power-on output states, shows them on
' this form, and keeps the form refreshed from a polling timer. TimerSearch_Tick drives the cycle:
' it can reload the form, refreshes the DI/DO display, and on the first successful tick reads the
' module's parameters and other data blocks once before setting the status text to "Polling". The
' methods share global state: g_strErrMessage is checked before and after every request, and
' g_sProtocol, g_iStation and the g_arrCOMModule cache are also shared. On failure,
' ClearDIDOForTimeout blanks every indicator and field and shows a status message. The remaining
' handlers keep the station number within 1 to 255 and block keyboard edits in the settings
' comboboxes.
Option Strict Off
Option Explicit On
Partial Public Class ModuleSettingsForm5
    Inherits System.Windows.Forms.Form
#Region "ReadFromModule - SetComponents-GetModuleInfo"

    ''' <summary>
    ''' Reads m_iDO coils starting at address 32 with function 01H, turns the hex reply into one
    ''' character per output, and sets each power-on DO button's image and Tag from it. Returns True
    ''' on success or when querying has been stopped. flgAlarm decides whether a failure also clears
    ''' the display and shows a message box.
    ''' </summary>
    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        ' In this key mode nothing is read, and the function returns Boolean's default of False.
        If g_sGartatiaKey = "GartatiaKey" Then
        ElseIf g_strErrMessage <> "OK" Then
            ReadPODO = False
        Else
            Dim sRet, sHex, sBin As String
            Dim iStartDO(m_iDO - 1) As String

            ' g_sLog tags the request with the four caption characters that start at the second
            ' character, plus a label.
            g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadPODO1"
            sRet = ""
            If g_sProtocol = "RTU" Then
                ' Any other protocol leaves sRet empty, so control falls into the error branch
                ' below.
                sRet = Modbus01H_RTU(g_iStation, 32, m_iDO, False)
            ElseIf g_sProtocol = "ASCII" Then
                sRet = Modbus01H_ASCII(g_iStation, 32, m_iDO, False)
            End If
            ' A stop request takes priority over any error and counts as success, leaving the
            ' buttons untouched.
            If g_flgStopQuerying Then
                ReadPODO = True
                Exit Function
            ElseIf g_strErrMessage <> "OK" OrElse sRet = "" Then
                ' A disconnected-port message also passes the selected node to RemoveModuleNodes.
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
                If flgAlarm Then
                    ClearDIDOForTimeout("Disconnected")
                    MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation Or vbOKOnly, "Module Monitor")
                End If
                ReadPODO = False
                Exit Function
            Else
                ' Up to 8 outputs fit in the single reply byte. For more, only the first four
                ' characters of the second byte are appended after the first byte's characters.
                If m_iDO <= 8 Then
                    sRet = HexToBin(sRet)
                    sRet = Reverse(sRet)
                Else
                    sHex = Mid$(sRet, 1, 2)
                    sBin = Mid$(sRet, 3, 2)
                    sHex = HexToBin(sHex)
                    sHex = Reverse(sHex)
                    sBin = HexToBin(sBin)
                    sBin = Microsoft.VisualBasic.Left$(Reverse(sBin), 4)
                    sRet = sHex & sBin
                End If
                ' Character ii+1 gives the state of output ii. A character other than "0" or "1"
                ' leaves that button unchanged.
                For ii As Integer = 0 To m_iDO - 1
                    iStartDO(ii) = Mid$(sRet, ii + 1, 1)
                    If iStartDO(ii) = "0" Then
                        ' Image 5 marks off and image 4 marks on. Tag keeps the same state as
                        ' text.
                        Me.cmdPowerOnDO(ii).Image = frmMainMDI.Image16.Images.Item(5)
                        Me.cmdPowerOnDO(ii).Tag = "0"
                    ElseIf iStartDO(ii) = "1" Then
                        Me.cmdPowerOnDO(ii).Image = frmMainMDI.Image16.Images.Item(4)
                        Me.cmdPowerOnDO(ii).Tag = "1"
                    End If
                Next
                ReadPODO = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Station and communication-parameter controls are switched together. Level 2 nodes disable
    ''' them and levels 1 and 3 enable them.
    ''' </summary>
    Private Sub SetComponents(ByVal IsEnabled As Boolean)
        Me.txtDec.Enabled = IsEnabled
        Me.cmdUp.Enabled = IsEnabled
        Me.cmdDown.Enabled = IsEnabled
        Me.cboBaudRate.Enabled = IsEnabled
        Me.cboParity.Enabled = IsEnabled
        Me.cboStopBits.Enabled = IsEnabled
        Me.cboProtocol.Enabled = IsEnabled
        Me.cmdUpdateModuleCommParameter.Enabled = IsEnabled
    End Sub

    ''' <summary>
    ''' Gets the caption and station from the node text according to its tree level. It then reads 5
    ''' registers from address 299 with function 03H, each 4 hex characters in the reply: station,
    ''' protocol, baud code, parity, stop bits, wait time. On failure, each field falls back to the
    ''' g_arrCOMModule cache or to the global port settings.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim sHex, sStationNo, sTemp As String, iIndex As Integer

        If m_iLevel = 1 Then
            ' Level 1 drops the first three characters and always uses station 0.
            g_sCaption = Microsoft.VisualBasic.Right$(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0

            SetComponents(True)
        ElseIf m_iLevel = 2 Then
            iIndex = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right$(sWholeModuleType, Len(sWholeModuleType) - iIndex)
            ' Levels 2 and 3 expect text such as "(12)Name": iIndex is 4, the station is Val("12")
            ' = 12, and the caption is the last 8 - 4 characters, "Name". The text must contain
            ' ")".
            g_iStation = CInt(Val(Mid$(sWholeModuleType, 2, iIndex - 2)))

            SetComponents(False)
        ElseIf m_iLevel = 3 Then
            iIndex = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right$(sWholeModuleType, Len(sWholeModuleType) - iIndex)
            g_iStation = CInt(Val(Mid$(sWholeModuleType, 2, iIndex - 2)))

            SetComponents(True)
        End If

        ' g_iModInfoIndex picks this node's cache slot, which every read and write of
        ' arrModuleInfo below uses.
        g_iModInfoIndex = g_SelectedNode.Index
        ' In this key mode only the station number is shown, with no module request.
        If g_sGartatiaKey = "GartatiaKey" Then
            Me.txtDec.Text = CStr(g_iStation)
            Exit Sub
        End If
        sStationNo = "" : sHex = ""
        ' g_isInSearching is set only for the duration of the request.
        g_isInSearching = True
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadModule"
        Dim sRetIO As String = ""
        If g_sProtocol = "RTU" AndAlso g_strErrMessage = "OK" Then
            sRetIO = Modbus03H_RTU(g_iStation, 299, 5, False)
        ElseIf g_sProtocol = "ASCII" AndAlso g_strErrMessage = "OK" Then
            sRetIO = Modbus03H_ASCII(g_iStation, 299, 5, False)
        End If
        g_isInSearching = False
        If g_flgStopQuerying Then
            Exit Sub
        ElseIf g_strErrMessage = "OK" AndAlso sRetIO <> "" Then
            ' The first register is the station: "000C" gives 12, Hex gives "C", and the padding
            ' makes "0C".
            sHex = Mid$(sRetIO, 1, 4)
            iIndex = CInt(Val("&H" & sHex))

            sStationNo = Hex(iIndex)
            txtHex.Text = IIf(Len(sStationNo) = 1, "0" & sStationNo, sStationNo)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = iIndex
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
            If g_iStation = 0 Then txtHex.Text = "*" & txtHex.Text
            txtDec.Text = iIndex
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        Else
            ' Other failures show the cached station. Level 1 gets the same "*" marker as the
            ' station-0 case above, because level 1 always sets station 0.
            txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
            txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
            If m_iLevel = 1 Then txtHex.Text = "*" & txtHex.Text
        End If

        ' Protocol codes 0 to 2 are recognised. An unknown code leaves the combobox text
        ' unchanged.
        If g_strErrMessage = "OK" AndAlso sRetIO <> "" Then
            sTemp = Mid$(sRetIO, 5, 4)
            If sTemp = "0000" Then
                Me.cboProtocol.Text = "Modbus-RTU"
            ElseIf sTemp = "0001" Then
                Me.cboProtocol.Text = "Modbus-ASCII"
            ElseIf sTemp = "0002" Then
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
        ' The baud codes "0000" to "000F" map to 16 rates; for example, "0003" gives 9600. On
        ' failure the global g_iBaudRate is shown instead.
        If g_strErrMessage = "OK" AndAlso sRetIO <> "" Then
            sTemp = Mid$(sRetIO, 9, 4)
            If sTemp = "0000" Then
                Me.cboBaudRate.Text = "1200"
            ElseIf sTemp = "0001" Then
                Me.cboBaudRate.Text = "2400"
            ElseIf sTemp = "0002" Then
                Me.cboBaudRate.Text = "4800"
            ElseIf sTemp = "0003" Then
                Me.cboBaudRate.Text = "9600"
            ElseIf sTemp = "0004" Then
                Me.cboBaudRate.Text = "14400"
            ElseIf sTemp = "0005" Then
                Me.cboBaudRate.Text = "19200"
            ElseIf sTemp = "0006" Then
                Me.cboBaudRate.Text = "28800"
            ElseIf sTemp = "0007" Then
                Me.cboBaudRate.Text = "38400"
            ElseIf sTemp = "0008" Then
                Me.cboBaudRate.Text = "57600"
            ElseIf sTemp = "0009" Then
                Me.cboBaudRate.Text = "115200"
            ElseIf sTemp = "000A" Then
                Me.cboBaudRate.Text = "230400"
            ElseIf sTemp = "000B" Then
                Me.cboBaudRate.Text = "460800"
            ElseIf sTemp = "000C" Then
                Me.cboBaudRate.Text = "921600"
            ElseIf sTemp = "000D" Then
                Me.cboBaudRate.Text = "1843200"
            ElseIf sTemp = "000E" Then
                Me.cboBaudRate.Text = "3686400"
            ElseIf sTemp = "000F" Then
                Me.cboBaudRate.Text = "4500000"
            End If
        Else
            Me.cboBaudRate.Text = g_iBaudRate
        End If
        If g_strErrMessage = "OK" AndAlso sRetIO <> "" Then
            sTemp = Mid$(sRetIO, 13, 4)
        Else
            ' The fallback takes parity from the first character of g_sSettings and turns n, o or
            ' e into the register codes, so one mapping serves both paths. Any other character
            ' matches nothing and leaves the combobox unchanged.
            sTemp = Mid$(g_sSettings, 1, 1)
            If sTemp = "n" Then
                sTemp = "0000"
            ElseIf sTemp = "o" Then
                sTemp = "0001"
            ElseIf sTemp = "e" Then
                sTemp = "0002"
            End If
        End If
        If sTemp = "0000" Then
            Me.cboParity.Text = "None"
        ElseIf sTemp = "0001" Then
            Me.cboParity.Text = "Odd"
        ElseIf sTemp = "0002" Then
            Me.cboParity.Text = "Even"
        End If

        If g_strErrMessage = "OK" AndAlso sRetIO <> "" Then
            sTemp = Mid$(sRetIO, 17, 4)
        Else
            ' The fallback takes the stop bits from the fifth character of g_sSettings, mapping
            ' "1" and "2" to the register codes.
            sTemp = Mid$(g_sSettings, 5, 1)
            If sTemp = "1" Then
                sTemp = "0000"
            ElseIf sTemp = "2" Then
                sTemp = "0001"
            End If
        End If
        If sTemp = "0000" Then
            Me.cboStopBits.Text = "1"
        ElseIf sTemp = "0001" Then
            Me.cboStopBits.Text = "2"
        End If

        If g_strErrMessage = "OK" AndAlso sRetIO <> "" Then
            ' The sixth register is the wait time. It is parsed with GetHexValue and stored in the
            ' cache.
            sTemp = Mid$(sRetIO, 21, 4)
            iIndex = CInt(GetHexValue(sTemp))
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iIndex
        Else
            iIndex = g_iWaitTime
        End If
        If g_strErrMessage = "OK" AndAlso sRetIO <> "" Then
            ' The version is read from the module only after a successful register read; otherwise
            ' the cached text is shown.
            ReadVersion(txtVer)
        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If

        ' The CS fields always come from the cache, whether or not the read succeeded.
        Me.txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
        Me.txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
    End Sub

#End Region
    ''' <summary>
    ''' Resets every DO, fail-safe and power-on button and every bit button to image 5, every DI
    ''' bulb to image 1, and blanks the counter, timer and text fields. The status bar then shows
    ''' sPassMsg with image 3. The first loop is bounded by cmdDO, so cmdCommFailSafe and
    ''' cmdPowerOnDO need at least as many elements. Likewise txtC, txtT and txtTimer are bounded by
    ''' txtCounter.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim ii As Integer

        For ii = 0 To UBound(cmdDO)
            Me.cmdDO(ii).Image = frmMainMDI.Image16.Images.Item(5)
            Me.cmdCommFailSafe(ii).Image = frmMainMDI.Image16.Images.Item(5)
            Me.cmdPowerOnDO(ii).Image = frmMainMDI.Image16.Images.Item(5)
        Next ii
        For ii = 0 To UBound(Me.picDI)
            picDI(ii).Image = ImageBulb.Images.Item(1)
        Next ii

        For ii = 0 To UBound(BitButtons)
            BitButtons(ii).Image = frmMainMDI.Image16.Images.Item(5)
        Next ii

        For ii = 0 To UBound(txtCounter)
            txtC(ii).Text = ""
            txtT(ii).Text = ""
            txtCounter(ii).Text = "" : txtTimer(ii).Text = ""
        Next

        txtTimeoutCFS.Text = "" : txtRemarks.Text = ""
        txtPassword.Text = "" : txtDO.Text = "" : txtDI.Text = "" : cboStopControl.Text = ""

        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(3)

    End Sub

#Region "cmd & txt"

    ''' <summary>
    ''' Wraps upward: 255 becomes 1; anything else goes up by one.
    ''' </summary>
    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub

    ''' <summary>
    ''' Wraps downward: 1, 0 or empty text (Val gives 0) becomes 255.
    ''' </summary>
    Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub

    ''' <summary>
    ''' Leaving the box clamps the value: 0 or empty text becomes 1, and anything above 255 becomes
    ''' 255.
    ''' </summary>
    Private Sub txtDec_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDec.Leave
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub

    Private Sub txtDec_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        ' Only Backspace (code 8) and the digits 0 to 9 pass. Any other key is replaced with
        ' Chr(0) and so dropped.
        If Asc(eventArgs.KeyChar) = 8 OrElse Asc(eventArgs.KeyChar) >= Asc("0") AndAlso Asc(eventArgs.KeyChar) <= Asc("9") Then
        Else
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub

#End Region

#Region "If no mouse, use keyboard to operate comboboxes, they cannot switch item when pressing delete key, but backspace and cut are OK."
    'If there is no mouse, use keyboard to operate comboboxes, they cannot 
    'switch item when pressing delete key,but backspace and cut are ok.
    Private Sub cboBaudRate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        ' Delete saves the current text so KeyUp can put it back, which means Delete never clears
        ' the box. m_sPreCboText and m_flgPressDel are shared by all four comboboxes; each KeyDown
        ' resets them for its own KeyUp.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboBaudRate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        If m_flgPressDel Then
            cboBaudRate.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboBaudRate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        ' Every typed character is dropped, so the text changes only by selecting an item.
        eventArgs.KeyChar = Chr(0)
    End Sub

    Private Sub cboParity_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboParity_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        If m_flgPressDel Then
            cboParity.Text = m_sPreCboText
        End If
    End Sub
    Private Sub cboParity_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub

    Private Sub cboStopBits_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboStopBits_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
        If m_flgPressDel Then
            cboStopBits.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboStopBits_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub

    Private Sub cboProtocol_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboProtocol_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp
        If m_flgPressDel Then
            cboProtocol.Text = m_sPreCboText
        End If
    End Sub
    Private Sub cboProtocol_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub

#End Region


    ''' <summary>
    ''' Polling loop. It can reload the form, refreshes the DI/DO display, reads the full module
    ''' data once after a successful connection, and then retunes its own interval to the time the
    ''' tick took.
    ''' </summary>
    Private Sub TimerSearch_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerSearch.Tick
        Dim iTimeDiff As Long, iStartTime As Long, iEndTime As Long

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' After a reload request, frm1060N_Load runs once and the flag is cleared. An error left
        ' by the reload blanks the display and ends this tick.
        If g_flgReloadFrom Then
            frm1060N_Load(eventSender, eventArgs)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If
        ' A disconnected port disables the timer entirely, so polling stops until something
        ' enables it again.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False : Exit Sub
        End If
        ' Start time in milliseconds, used for the interval tuning at the end.
        iStartTime = Now.Ticks / TimeSpan.TicksPerMillisecond
        If g_flgQueryDIDO Then
            ' DoEvents lets pending UI events run before the display refresh. The Enabled check
            ' after it catches the timer being switched off in the meantime.
            System.Windows.Forms.Application.DoEvents()
            DisplayDIDO()
        End If
        If Not TimerSearch.Enabled Then Exit Sub

        ' This message is reset to "OK" and the tick ends without reading, so the next tick
        ' proceeds normally.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        ElseIf g_strErrMessage = "OK" Then
            m_flgPass = m_flgPass
            ' Full reads happen only while the status text is something other than "Polling".
            ' ClearDIDOForTimeout writes its own message there, so the first good tick after a
            ' failure reads everything again.
            If frmMainMDI.Status4.Text <> "Polling" Then
                ReadModuleCommParameters(g_SelectedNode.Text)
                ' Level 1 skips the extra version read.
                If m_iLevel = 1 Then
                Else
                    ReadVersion(txtVer)
                End If

                ' All of these reads pass False, so a failure here shows no message box.
                ReadPODO(False) : ReadCFS(False)
                ReadCounter(False) : ReadTimer(False)
                ReadRemarks(False) : ReadPassword(False)
                ReadStopControl(False)
            End If
            frmMainMDI.Status4.Text = "Polling"

        ElseIf g_strErrMessage = "Mismatched module" Then
            ClearDIDOForTimeout(g_strErrMessage)
        Else
            ClearDIDOForTimeout("Disconnected")
        End If

        ' Errors from this point on are ignored, so the interval adjustment cannot stop the tick.
        On Error Resume Next
        iEndTime = Now.Ticks / TimeSpan.TicksPerMillisecond
        iTimeDiff = iEndTime - iStartTime
        iTimeDiff = iTimeDiff + 50
        ' Example: a 300 ms tick gives iTimeDiff 350. With an interval of 100, the gap of 250
        ' exceeds 50, so the interval becomes 450.
        If Math.Abs(TimerSearch.Interval - iTimeDiff) > 50 Then TimerSearch.Interval = iTimeDiff + 100

    End Sub


    'Can make sure correspond the commport with connection point
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        ' Builds a module type from the reply: the first 4 characters as they stand, then two hex
        ' bytes taken as character codes. A zero byte adds nothing, so "1060" with "41" and "00"
        ' gives "1060A".
        Dim sModType As String, sFirst As String, sSecond As String
        Dim iFirst As Integer, iSecond As Integer


        sModType = Mid$(sRet, 1, 4) : sFirst = Mid$(sRet, 5, 2) : sSecond = Mid$(sRet, 7, 2)

        iFirst = CInt(Val("&H" & sFirst)) : iSecond = CInt(Val("&H" & sSecond))
        If iFirst = 0 Then
            sFirst = ""
        Else
            sFirst = Chr(iFirst)
        End If
        If iSecond = 0 Then
            sSecond = ""
        Else
            sSecond = Chr(iSecond)
        End If

        sModType = sModType & sFirst & sSecond
        ' Returns True only when the built text equals g_sModuleType exactly.
        If g_sModuleType = sModType Then IsModuleMatched = True Else Return (False)

    End Function

End Class
