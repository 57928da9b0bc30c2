' Runs an MDI child window for one serial module on a Modbus link. It shows and rewrites the
' module's station address, protocol, baud rate, parity and stop bits, and it reads and writes two
' audio play settings and a timeout. Load parses the selected tree node, reads the communication
' registers and both audio registers, then starts TimerSearch. Each TimerSearch tick checks the
' module identity and status through DisplayAudio and re-reads everything once the link returns to
' OK. Button handlers first pass TimerSearch to CommandButtonPreHandle and quit if it returns
' False; they then flush SerialPort1, write registers and compare each echo before finishing
' through SettingForUpdateOK, SettingForTimeout or SettingParams. Most state lives in shared
' globals such as g_strErrMessage, g_iStation, g_flgUpdate and the g_arrCOMModule cache, and
' g_strErrMessage is checked after the serial calls to pick the next step.
Imports System.Threading
Public Class frm3030
    ''' <summary>
    ''' Re-entry guard for cmdUpdateModuleCommParameter_Click. It is set once an update starts and
    ''' cleared on each later exit: the port-error exit, ErrHandle, DisconnectedHandle and the
    ''' success path. A path that left it True would make every later click return at once.
    ''' </summary>
    Private m_flgExitUpdate As Boolean = False
    ''' <summary>
    ''' Text a play-mode combo held when Delete went down. Both play-mode combos share it, and KeyUp
    ''' writes it back.
    ''' </summary>
    Private m_sPreCboText As String
    ''' <summary>
    ''' True only between a Delete KeyDown and the next KeyUp on a play-mode combo; any other key
    ''' clears it.
    ''' </summary>
    Private m_flgPressDel As Boolean
    ''' <summary>
    ''' iTop1 to iTop3 hold the unscrolled tops of grpARModules, SSTabModule and grpAudio. Load
    ''' records each as current top plus scroll value, so VScrollBar1_ValueChanged can place each
    ''' group at that base top minus the scroll offset.
    ''' </summary>
    Private iTop1 As Integer
    Private iTop2 As Integer
    Private iTop3 As Integer
    ''' <summary>
    ''' Set only as the last step of Load; until then Resize returns without touching the layout.
    ''' </summary>
    Private m_flgLoaded As Boolean = False
    ''' <summary>
    ''' Also called from TimerSearch_Tick when g_flgReloadFrom is set. In that case the parent and
    ''' caption setup is skipped, and only the node parsing, the reads and the timer start run
    ''' again.
    ''' </summary>
    Private Sub frm3030_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sTempStation1 As String
        Dim iPos As Integer

        ' This form and the tree both show a wait cursor, and redraw of the MDI frame stays locked
        ' until the LockWindowUpdate(0) near the end.
        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        Call LockWindowUpdate(CLng(frmMainMDI.Handle))

        ' Adding the scroll value records where each group would sit with the bar at zero, so a
        ' reload while scrolled still gives the same base tops. Example: grpAudio at 180 with the
        ' bar at 120 stores 300.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = grpAudio.Top + VScrollBar1.Value

        ' On reload the form is already an MDI child with its captions set, so this branch is left
        ' empty.
        If g_flgReloadFrom = True Then

        Else
            Me.MdiParent = frmMainMDI
            picModule.Location = New System.Drawing.Point(3, 5)

            ' Captions come from LoadLangString by numeric key. The same keys 1301 and 1302 label
            ' both the CFS and the POAO play-mode and section fields.
            lblStation.Text = LoadLangString("1000")
            lblBaudRate.Text = LoadLangString("1003")
            lblParity.Text = LoadLangString("1004")
            lblDataBit.Text = LoadLangString("1005")
            lblStopBit.Text = LoadLangString("1006")
            lblProtocol.Text = LoadLangString("1007")
            lblFirmware.Text = LoadLangString("1008")
            lblCSFlag.Text = LoadLangString("1010")
            lblCSEnable.Text = LoadLangString("1011")
            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate

            TabCFSAudio.Text = LoadLangString("1051")
            TabPOAO.Text = LoadLangString("1056")

            lblPlayMode.Text = LoadLangString("1301")
            lblSectionCFS.Text = LoadLangString("1302")

            lblTimeoutCFS.Text = LoadLangString("1014")
            cmdRestoreCFSAudio.Text = g_strCmdRestore
            cmdUpdateCFSAudio.Text = g_strCmdUpdate

            lblPlayModePOAO.Text = LoadLangString("1301")
            lblSectionPOAO.Text = LoadLangString("1302")
            cmdRestorePOAO.Text = g_strCmdRestore
            cmdUpdatePOAO.Text = g_strCmdUpdate

            grpAudio.Text = " " & LoadLangString("1304") & " "
            lblSection.Text = LoadLangString("1302")
            lblAudioSettings.Text = LoadLangString("1303")
        End If

        ' An update-mode node has * as the second character of its text, and the station text runs
        ' from character 4 on. A normal node such as "(12)Name" takes everything after the first
        ' ')'. g_flgUpdate records which form was seen and gates every write control below.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sTempStation1 = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            iPos = InStr(g_SelectedNode.Text, ")")
            sTempStation1 = Mid(g_SelectedNode.Text, iPos + 1, Len(g_SelectedNode.Text) - iPos)
            g_flgUpdate = False
        End If

        ' Lets TimerSearch_Tick call DisplayAudio on each tick.
        g_flgQueryDIDO = True

        ' Audio write controls can be used only on an update-mode node. For other nodes the values
        ' are still shown but the controls stay disabled.
        cboPlayModeCFS.Enabled = g_flgUpdate
        txtSectionCFS.Enabled = g_flgUpdate
        txtTimeoutAudio.Enabled = g_flgUpdate
        cmdRestoreCFSAudio.Enabled = g_flgUpdate
        cmdUpdateCFSAudio.Enabled = g_flgUpdate
        cboPlayModePOAO.Enabled = g_flgUpdate
        txtSectionPOAO.Enabled = g_flgUpdate
        cmdRestorePOAO.Enabled = g_flgUpdate
        cmdUpdatePOAO.Enabled = g_flgUpdate
        '------------------------------------------------------
        cmdAudioSettings.Enabled = g_flgUpdate

        '##############################################################################################
        frmMainMDI.Status1.Text = g_sProtocol
        ' Status panels show the protocol, the station number and the port settings as baud rate,
        ' comma, then g_sSettings.
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings

        ' Cleared before reading, because the read routines below return at once, reporting
        ' success, whenever g_flgStopQuerying is True after a serial call.
        g_flgStopQuerying = False
        ' Sets g_iStation and g_sCaption from the node text and fills the communication fields. It
        ' must run before the audio reads, which address g_iStation.
        Call ReadModuleCommParameters(g_SelectedNode.Text)
        ' g_iPreBaudRate keeps the baud rate that was in effect when the form opened.
        g_iPreBaudRate = g_iBaudRate
        ' OK shows Polling with image 0. Any other error text blanks the audio fields and sets the
        ' fourth panel to Disconnected.
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        Else
            If g_strErrMessage <> "OK" Or g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call ClearDIDOForTimeout("Disconnected")
            End If
        End If

        '###################
        Call ReadCFSAudio(False)
        ' Both audio reads run with alarms off, so a failure here shows no message box, and their
        ' results are not checked.
        Call ReadPOAP(False)

        '####################################################################
        TimerSearch.Enabled = True

        ' Releases the redraw lock taken at the start and restores both cursors.
        ' g_isTreeProcessing is cleared once loading is done.
        Call LockWindowUpdate(0&)
        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False

        m_flgLoaded = True
    End Sub

    Private Sub frm3030_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Resize can arrive before Load has finished; the flag keeps the layout from being
        ' adjusted until then.
        If m_flgLoaded = False Then Exit Sub
        ' picModule fills the form less 8 pixels each way. The scroll bar is pinned 3 pixels
        ' inside its right edge and runs almost its full height.
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8

        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' Each group moves up by the scroll value from its base top; for example, iTop3 300 with
        ' value 120 puts grpAudio at 180.
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        grpAudio.Top = iTop3 - VScrollBar1.Value
    End Sub

    ''' <summary>
    ''' Writes the five communication registers 299 to 303 in order to address 0: station, protocol,
    ''' baud code, parity, stop bits. Each echo is checked before the next write, so a failure
    ''' leaves the later registers untouched.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim sTemp1 As String
        Dim sTemp2 As String
        Dim sReadVal As String

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        ' On Error Resume Next turns a buffer-flush failure into the Err.Number check below, and
        ' stays in force for the rest of the handler.
        On Error Resume Next

        If m_flgExitUpdate = True Then Exit Sub
        m_flgExitUpdate = True

        ' Flushing both buffers drops stale bytes, so the echo compared below belongs to this
        ' write.
        Call SerialPort1.DiscardInBuffer()
        Call SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            m_flgExitUpdate = False
            Exit Sub
        End If

        sTemp2 = ""
        Me.Cursor() = System.Windows.Forms.Cursors.WaitCursor
        sTemp1 = txtDec.Text
        ' Expected echo is the station as four hex digits. For 200, Hex$ gives C8, "000C8" is
        ' trimmed to "00C8". The request itself passes the decimal text.
        sTemp2 = Strings.Right("000" & Hex$(sTemp1), 4)

        ' On a matching echo, txtHex shows the two low hex digits behind the * that marks
        ' update-mode nodes.
        sReadVal = Modbus06H_RTU(0, 299, sTemp1, False)
        Thread.Sleep(10)
        ' A port disconnect is checked before the echo, so it goes to DisconnectedHandle, which
        ' drops the module nodes, rather than to the timeout path.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        End If
        If sReadVal <> sTemp2 Then
            Call ErrHandle()
            Exit Sub
        Else
            txtHex.Text = "*" & Strings.Right(sReadVal, 2)
        End If

        ' Protocol code: RTU 0, ASCII 1, anything else 2. These are the same values
        ' ReadModuleCommParameters decodes from characters 5 to 8.
        If cboProtocol.Text = "Modbus-RTU" Then
            sTemp2 = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            sTemp2 = "0001"
        Else
            sTemp2 = "0002"
        End If
        sReadVal = Modbus06H_RTU(0, 300, sTemp2, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        End If
        If sReadVal <> sTemp2 Then
            Call ErrHandle()
            Exit Sub
        End If

        ' Baud code is built as a four-digit decimal string from 0000 for 1200 up to 0015 for
        ' 4500000.
        If cboBaudRate.Text = "1200" Then
            sTemp2 = "0000"
        ElseIf cboBaudRate.Text = "2400" Then
            sTemp2 = "0001"
        ElseIf cboBaudRate.Text = "4800" Then
            sTemp2 = "0002"
        ElseIf cboBaudRate.Text = "9600" Then
            sTemp2 = "0003"
        ElseIf cboBaudRate.Text = "14400" Then
            sTemp2 = "0004"
        ElseIf cboBaudRate.Text = "19200" Then
            sTemp2 = "0005"
        ElseIf cboBaudRate.Text = "28800" Then
            sTemp2 = "0006"
        ElseIf cboBaudRate.Text = "38400" Then
            sTemp2 = "0007"
        ElseIf cboBaudRate.Text = "57600" Then
            sTemp2 = "0008"
        ElseIf cboBaudRate.Text = "115200" Then
            sTemp2 = "0009"
        ElseIf cboBaudRate.Text = "230400" Then
            sTemp2 = "0010"
        ElseIf cboBaudRate.Text = "460800" Then
            sTemp2 = "0011"
        ElseIf cboBaudRate.Text = "921600" Then
            sTemp2 = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then
            sTemp2 = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then
            sTemp2 = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then
            sTemp2 = "0015"
        End If
        sReadVal = Modbus06H_RTU(0, 301, sTemp2, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        End If
        ' Codes ten and up are written as "0010" to "0015", while the read side decodes them as
        ' hex 000A to 000F, so the echo is compared as a number. For 230400 the code is "0010" and
        ' Val gives 10; an echo of "000A" read as hex also gives 10 and passes. An empty echo
        ' always fails.
        If sReadVal = "" Or Val("&H" & sReadVal) <> Val(sTemp2) Then
            Call ErrHandle()
            Exit Sub
        End If

        ' Parity code: None 0, Odd 1, Even 2, matching the decoding of characters 13 to 16 on the
        ' read side.
        If cboParity.Text = "None" Then
            sTemp2 = "0000"
        ElseIf cboParity.Text = "Odd" Then
            sTemp2 = "0001"
        ElseIf cboParity.Text = "Even" Then
            sTemp2 = "0002"
        End If
        sReadVal = Modbus06H_RTU(0, 302, sTemp2, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        End If
        If sReadVal <> sTemp2 Then
            Call ErrHandle()
            Exit Sub
        End If

        ' Stop-bit code: one stop bit 0, two stop bits 1.
        If cboStopBits.Text = "1" Then
            sTemp2 = "0000"
        ElseIf cboStopBits.Text = "2" Then
            sTemp2 = "0001"
        End If
        sReadVal = Modbus06H_RTU(0, 303, sTemp2, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        End If
        If sReadVal <> sTemp2 Then
            Call ErrHandle()
            Exit Sub
        End If

        ' Reached only after all five echoes matched; the guard is released before the success
        ' report.
        Me.Cursor() = System.Windows.Forms.Cursors.Default
        m_flgExitUpdate = False
        Call SettingForUpdateOK(g_strUpdateSuccess, vbInformation, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' Shared failure path for echo mismatches. It records the timeout text, blanks the audio
    ''' fields, reports through SettingForTimeout and releases the re-entry guard.
    ''' </summary>
    Private Sub ErrHandle()
        g_strErrMessage = g_strTimeout
        Call ClearDIDOForTimeout("Disconnected")
        Call SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub

    ''' <summary>
    ''' Port-disconnect path: removes the selected module's nodes from the tree, shows
    ''' g_strErrMessage and releases the guard. Unlike ErrHandle it does not call SettingForTimeout.
    ''' </summary>
    Private Sub DisconnectedHandle()
        Call RemoveModuleNodes(g_SelectedNode)
        Me.Cursor() = System.Windows.Forms.Cursors.Default
        MsgBox(g_strErrMessage & Space(6), vbExclamation, "Fabrikam")
        Me.Cursor() = System.Windows.Forms.Cursors.Default
        m_flgExitUpdate = False
    End Sub

    ''' <summary>
    ''' Re-reads the CFS play mode, section and timeout from the module with alarms on, overwriting
    ''' unsaved edits. SettingParams runs whatever the result; the confirmation box appears only
    ''' when the read succeeded.
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCFSAudio.Click
        Dim bRet As Boolean
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next
        Call SerialPort1.DiscardInBuffer()
        Call SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If
        bRet = ReadCFSAudio(True)
        Call SettingParams(TimerSearch)
        If bRet = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), vbInformation, "Fabrikam")
    End Sub

    ''' <summary>
    ''' Checks the section (1 to 50) and the timeout, then writes play mode and section to register
    ''' 65 and the timeout in tenths to register 64. Finally it reads register 64 back from
    ''' g_iStation to redisplay the stored value.
    ''' </summary>
    Private Sub cmdUpdateCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCFSAudio.Click
        Dim iHexValue As Integer
        Dim iTemp As Integer
        Dim sPlayMode As String
        Dim sReadVal As String
        Dim strSection As String
        Dim strWriteValue As String
        Dim sRegValue As String

        ' Returns before any check when g_iCOMPort is 99.
        If g_iCOMPort = 99 Then Exit Sub
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        '###########################################################
        If IsNumeric(txtSectionCFS.Text) = False Then
            txtSectionCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), vbExclamation, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Val of the text must lie in 1 to 50; the value sent to the device is one less.
        If Val(txtSectionCFS.Text) < 1 Or Val(txtSectionCFS.Text) > 50 Then
            txtSectionCFS.Focus()
            MsgBox(LoadLangString("9034") & " 1 ~ 50" & Space(6), vbExclamation, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If IsNumeric(txtTimeoutAudio.Text) = False Then
            txtTimeoutAudio.Focus()
            MsgBox(LoadLangString("9033") & Space(6), vbExclamation, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        '############################################################
        sPlayMode = ""
        On Error Resume Next
        Call SerialPort1.DiscardInBuffer()
        Call SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If

        ' Section becomes a zero-based hex byte: 12 gives 11, Hex B, padded to "0B". The play-mode
        ' byte goes in front, so Cycle on section 12 sends "020B".
        strSection = Strings.Right("0" & Hex$(Val(txtSectionCFS.Text) - 1), 2)
        If cboPlayModeCFS.Text = "Stop" Then
            sPlayMode = "00" & strSection
        ElseIf cboPlayModeCFS.Text = "Direct" Then
            sPlayMode = "01" & strSection
        ElseIf cboPlayModeCFS.Text = "Cycle" Then
            sPlayMode = "02" & strSection
        End If

        Thread.Sleep(1)
        sReadVal = Modbus06H_RTU(0, 65, sPlayMode, True)
        Thread.Sleep(250)
        ' Echo must equal sPlayMode exactly. On a mismatch the audio fields are blanked and
        ' whatever g_strErrMessage holds is reported.
        If sReadVal <> sPlayMode Then
            Call ClearDIDOForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
            Exit Sub
        End If

        ' Timeout is stored in tenths: "2.5" gives 25. The request passes the decimal text "25",
        ' and the expected echo is Hex 19 padded to "0019".
        iTemp = CType(txtTimeoutAudio.Text, Single) * 10
        sRegValue = CStr(iTemp)
        Thread.Sleep(10)

        strWriteValue = Strings.Right("000" & Hex$(sRegValue), 4)
        sReadVal = Modbus06H_RTU(0, 64, sRegValue, False)
        Thread.Sleep(750)
        If sReadVal <> strWriteValue Then
            ' A mismatched echo with no error recorded is reported as a timeout, so the message
            ' box never shows just OK.
            If g_strErrMessage = "OK" Then g_strErrMessage = g_strTimeout
            Call ClearDIDOForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
            Exit Sub
        End If

        '#######################################################################
        Thread.Sleep(1)
        g_iSignalFrom = 2
        strSection = ""
        ' Read-back from g_iStation confirms the stored timeout. A delay scaled by the baud rate
        ' follows a good read.
        strSection = Modbus03H_RTU(g_iStation, 64, 1, False)
        If g_strErrMessage = "OK" And strSection <> "" Then Thread.Sleep(Delay(g_iBaudRate))
        ' A port disconnect removes the module nodes with no message; any other failure blanks the
        ' fields and reports a timeout.
        If g_strErrMessage <> "OK" Or strSection = "" Then
            '############################################################################
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(g_SelectedNode)
            Else
                Call ClearDIDOForTimeout("Disconnected")
                Call SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
            End If
            Exit Sub
        Else
            ' Hex echo becomes the tenths display: "0019" is 25, 25 \ 10 is 2 and the last digit
            ' is 5, so the box shows 2, the separator, 5. A value of 5 shows 0, the separator, 5.
            strSection = CInt("&H" & strSection)
            iHexValue = CInt(strSection)
            iHexValue = iHexValue \ 10
            txtTimeoutAudio.Text = CStr(iHexValue) & g_sDecimalSeparator & Strings.Right(strSection, 1)

            Call SettingForUpdateOK(g_strUpdateSuccess, vbInformation, TimerSearch, True)
        End If
    End Sub

    ''' <summary>
    ''' Same re-read as the CFS restore, for the POAO play mode and section only.
    ''' </summary>
    Private Sub cmdRestorePOAO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestorePOAO.Click
        Dim bRet As Boolean
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next
        Call SerialPort1.DiscardInBuffer()
        Call SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If
        bRet = ReadPOAP(True)
        Call SettingParams(TimerSearch)
        If bRet = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), vbInformation, "Fabrikam")
    End Sub

    ''' <summary>
    ''' Same validation and play-mode encoding as the CFS update, but it writes only register 66 and
    ''' has no timeout. A port disconnect here removes the module nodes without a message.
    ''' </summary>
    Private Sub cmdUpdatePOAO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatePOAO.Click
        Dim sPlayMode As String
        Dim strSection As String
        Dim sReadVal As String

        If g_iCOMPort = 99 Then Exit Sub
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        If IsNumeric(txtSectionPOAO.Text) = False Then
            txtSectionPOAO.Focus()
            MsgBox(LoadLangString("9033") & Space(6), vbExclamation, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtSectionPOAO.Text) < 1 Or Val(txtSectionPOAO.Text) > 50 Then
            txtSectionPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 1 ~ 50" & Space(6), vbExclamation, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        '############################################################
        sPlayMode = ""
        On Error Resume Next
        Call SerialPort1.DiscardInBuffer()
        Call SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If

        ' Direct on section 1 gives "0100"; Stop on section 50 gives "0031".
        strSection = Strings.Right("0" & Hex$(Val(txtSectionPOAO.Text) - 1), 2)
        If cboPlayModePOAO.Text = "Stop" Then
            sPlayMode = "00" & strSection
        ElseIf cboPlayModePOAO.Text = "Direct" Then
            sPlayMode = "01" & strSection
        ElseIf cboPlayModePOAO.Text = "Cycle" Then
            sPlayMode = "02" & strSection
        End If

        Thread.Sleep(1)
        sReadVal = Modbus06H_RTU(0, 66, sPlayMode, True)
        Thread.Sleep(250)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        Else
            If sReadVal <> sPlayMode Then
                Call ClearDIDOForTimeout("Disconnected")
                Call SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
                Exit Sub
            End If
        End If

        '############################################################
        Call SettingForUpdateOK(g_strUpdateSuccess, vbInformation, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' Reads register 66 from g_iStation, using the request that matches g_sProtocol, and splits it
    ''' into play mode (high byte) and a one-based section (low byte plus 1). It returns True on
    ''' success or when g_flgStopQuerying is set, and False on a failed read. With flgAlarm set it
    ''' also blanks the fields and shows the error.
    ''' </summary>
    Private Function ReadPOAP(ByVal flgAlarm As Boolean) As Boolean
        Dim sSection As String
        Dim sPlayMode As String
        Dim strTempValue As String

        ' When g_sGartatiaKey equals that literal the function returns at once with the default
        ' False and makes no serial request.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        strTempValue = ""

        Thread.Sleep(1)
        ' For a protocol other than RTU or ASCII no read is made; strTempValue stays empty and
        ' falls into the failure branch below.
        If g_sProtocol = "RTU" Then
            strTempValue = Modbus03H_RTU(g_iStation, 66, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            strTempValue = Modbus03H_ASCII(g_iStation, 66, 1, False)
        End If

        ' A stop request is checked first and wins over the read result.
        If g_flgStopQuerying = True Then
            Return True
        ElseIf g_strErrMessage = "OK" And strTempValue <> "" Then
            Thread.Sleep(Delay(g_iBaudRate))
        Else
            ' A port disconnect removes the module's tree nodes whether or not alarms are on.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                Call ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), vbExclamation, "Fabrikam")
            End If
            Return False
        End If

        ' Play-mode codes other than 00, 01 and 02 leave the combo text as it was.
        sPlayMode = Mid(strTempValue, 1, 2)
        If sPlayMode = "00" Then
            cboPlayModePOAO.Text = "Stop"
        ElseIf sPlayMode = "01" Then
            cboPlayModePOAO.Text = "Direct"
        ElseIf sPlayMode = "02" Then
            cboPlayModePOAO.Text = "Cycle"
        End If

        sSection = Mid(strTempValue, 3, 2)
        ' Low byte "0B" is 11 and is shown as section 12.
        txtSectionPOAO.Text = Val("&H" & sSection) + 1
        Return True
    End Function

    ''' <summary>
    ''' Makes two reads in sequence: register 65 for CFS play mode and section, then register 64 for
    ''' the timeout in tenths. If the second read fails, the combo and section are already updated
    ''' when it returns False. With flgAlarm it then shows the message without blanking the fields.
    ''' </summary>
    Private Function ReadCFSAudio(ByVal flgAlarm As Boolean) As Boolean
        Dim iHexValue As Integer
        Dim sSection As String
        Dim sPlayMode As String
        Dim strTempValue As String

        ' When g_sGartatiaKey equals that literal the function returns the default False with no
        ' serial traffic.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        strTempValue = ""

        Thread.Sleep(1)
        If g_sProtocol = "RTU" Then
            strTempValue = Modbus03H_RTU(g_iStation, 65, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            strTempValue = Modbus03H_ASCII(g_iStation, 65, 1, False)
        End If

        If g_flgStopQuerying = True Then
            Return True
        ElseIf g_strErrMessage = "OK" And strTempValue <> "" Then
            Thread.Sleep(Delay(g_iBaudRate))
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                Call ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), vbExclamation, "Fabrikam")
            End If
            Return False
        End If

        ' Same byte split as ReadPOAP: high byte play mode, low byte section minus one.
        sPlayMode = Mid(strTempValue, 1, 2)
        If sPlayMode = "00" Then
            cboPlayModeCFS.Text = "Stop"
        ElseIf sPlayMode = "01" Then
            cboPlayModeCFS.Text = "Direct"
        ElseIf sPlayMode = "02" Then
            cboPlayModeCFS.Text = "Cycle"
        End If

        sSection = Mid(strTempValue, 3, 2)
        txtSectionCFS.Text = Val("&H" & sSection) + 1


        '##################################################################################################
        g_iSignalFrom = 2
        sSection = ""

        Thread.Sleep(1)
        If g_sProtocol = "RTU" Then
            sSection = Modbus03H_RTU(g_iStation, 64, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            sSection = Modbus03H_ASCII(g_iStation, 64, 1, False)
        End If

        If g_flgStopQuerying = True Then
            Return True
        ElseIf g_strErrMessage = "OK" And sSection <> "" Then
            Thread.Sleep(Delay(g_iBaudRate))
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space(6), vbExclamation, "Fabrikam")
            End If
            Return False
        End If

        ' Same tenths conversion as cmdUpdateCFS_Click: register "0064" is 100, shown as 10, the
        ' separator, 0.
        sSection = CInt("&H" & sSection)
        iHexValue = CInt(sSection)
        iHexValue = iHexValue \ 10
        txtTimeoutAudio.Text = CStr(iHexValue) & g_sDecimalSeparator & Strings.Right(sSection, 1)

        Return True
    End Function

    ''' <summary>
    ''' Allows digits, Backspace (8) and the decimal separator. Any other typed character is
    ''' replaced with an empty char so it is not inserted.
    ''' </summary>
    Private Sub txtSectionPODO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSectionPOAO.KeyPress
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then
        ElseIf Asc(e.KeyChar) <> 8 And (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Blanks every audio field, including the manual section box, and shows sPassMsg with image 3
    ''' in the fourth status panel. The communication fields keep their values.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        cboPlayModeCFS.Text = ""

        txtTimeoutAudio.Text = ""
        txtSectionCFS.Text = ""

        cboPlayModePOAO.Text = ""
        txtSectionPOAO.Text = ""

        txtSection.Text = ""
        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)
    End Sub

    ''' <summary>
    ''' ReadModuleCommParameters calls this with g_flgUpdate's branch, so the communication fields
    ''' can be edited only for update-mode nodes.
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

    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        ' Station address wraps: 255 goes up to 1, and anything at or below 1 goes down to 255, so
        ' the buttons keep the value in 1 to 255.
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub

    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub

    ''' <summary>
    ''' Clamps a typed address into 1 to 255 when focus leaves. Empty text has Val 0 and becomes 1.
    ''' </summary>
    Private Sub txtDec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDec.Leave
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub

    Private Sub txtDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        ' Digits and Backspace only; no separator, since the address is a whole number.
        If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) And Asc(e.KeyChar) <> 8 Then e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Splits sWholeModuleType into caption and station, then reads the block of registers from 299
    ''' and fills the communication fields. When the read fails, each field falls back to the
    ''' g_arrCOMModule cache or the port's own settings, so the form still shows values without a
    ''' reply.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iBaudRate As Integer
        Dim iPos As Integer
        Dim sTemp As String
        Dim strTempValue As String
        Dim strTemp As String

        strTemp = ""

        If g_flgUpdate = True Then
            ' Update-mode text gives the caption after its first three characters and station 0.
            ' Otherwise "(12)Name" finds ')' at 4, giving station Val("12") and caption "Name".
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            Call SetComponents(True)
        Else
            iPos = InStr(sWholeModuleType, ")")
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - iPos)
            g_iStation = Val(Mid(sWholeModuleType, 2, iPos - 2))
            Call SetComponents(False)
        End If

        '############
        g_iModInfoIndex = g_SelectedNode.Index
        ' When g_sGartatiaKey equals that literal, only the station number is shown and no serial
        ' read is made.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
        Else
            sTemp = ""
            strTempValue = ""
            '############################################################################################

            g_isInSearching = True
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"
            ' The read happens only while g_strErrMessage is OK; otherwise strTemp stays empty and
            ' every field below takes its fallback.
            If g_sProtocol = "RTU" And g_strErrMessage = "OK" Then
                strTemp = Modbus03H_RTU(g_iStation, 299, 5, False)
            ElseIf g_sProtocol = "ASCII" And g_strErrMessage = "OK" Then
                strTemp = Modbus03H_ASCII(g_iStation, 299, 5, False)
            End If
            g_isInSearching = False

            If g_flgStopQuerying = True Then
                Exit Sub
            ElseIf g_strErrMessage = "OK" And strTemp <> "" Then
                ' Characters 1 to 4 hold the station address, kept in iBaudRate here. A reply of
                ' "00C8" shows C8 in txtHex and 200 in txtDec, and caches both forms.
                strTempValue = Mid(strTemp, 1, 4)
                iBaudRate = Val("&H" & strTempValue)
                sTemp = Hex(iBaudRate)
                txtHex.Text = IIf(Len(sTemp) = 1, "0" & sTemp, sTemp)
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = iBaudRate
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text

                ' Station 0 gets the same * marker in the hex box as the update handler uses.
                If g_iStation = 0 Then txtHex.Text = "*" & txtHex.Text

                txtDec.Text = iBaudRate
            ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call ComIsDisconnected()
                Exit Sub
            Else
                ' Any other failure shows the cached station, with the * marker for update-mode
                ' nodes.
                txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
                txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
                If g_flgUpdate = True Then txtHex.Text = "*" & txtHex.Text
            End If

            If g_strErrMessage = "OK" And strTemp <> "" Then
                ' Characters 5 to 8 hold protocol code 0, 1 or 2. Without a reply, the protocol in
                ' use on the port is shown instead.
                strTempValue = Mid(strTemp, 5, 4)
                If strTempValue = "0000" Then
                    cboProtocol.Text = "Modbus-RTU"
                ElseIf strTempValue = "0001" Then
                    cboProtocol.Text = "Modbus-ASCII"
                ElseIf strTempValue = "0002" Then
                    cboProtocol.Text = "Modbus-Free"
                End If
            Else
                If g_sProtocol = "RTU" Then
                    cboProtocol.Text = "Modbus-RTU"
                ElseIf g_sProtocol = "ASCII" Then
                    cboProtocol.Text = "Modbus-ASCII"
                ElseIf g_sProtocol = "Free" Then
                    cboProtocol.Text = "Modbus-Free"
                End If
            End If

            If g_strErrMessage = "OK" And strTemp <> "" Then
                ' Characters 9 to 12 hold the baud code as hex, 0000 to 000F for 1200 up to
                ' 4500000. Without a reply, the port's own baud rate is shown.
                strTempValue = Mid(strTemp, 9, 4)
                If strTempValue = "0000" Then
                    cboBaudRate.Text = "1200"
                ElseIf strTempValue = "0001" Then
                    cboBaudRate.Text = "2400"
                ElseIf strTempValue = "0002" Then
                    cboBaudRate.Text = "4800"
                ElseIf strTempValue = "0003" Then
                    cboBaudRate.Text = "9600"
                ElseIf strTempValue = "0004" Then
                    cboBaudRate.Text = "14400"
                ElseIf strTempValue = "0005" Then
                    cboBaudRate.Text = "19200"
                ElseIf strTempValue = "0006" Then
                    cboBaudRate.Text = "28800"
                ElseIf strTempValue = "0007" Then
                    cboBaudRate.Text = "38400"
                ElseIf strTempValue = "0008" Then
                    cboBaudRate.Text = "57600"
                ElseIf strTempValue = "0009" Then
                    cboBaudRate.Text = "115200"
                ElseIf strTempValue = "000A" Then
                    cboBaudRate.Text = "230400"
                ElseIf strTempValue = "000B" Then
                    cboBaudRate.Text = "460800"
                ElseIf strTempValue = "000C" Then
                    cboBaudRate.Text = "921600"
                ElseIf strTempValue = "000D" Then
                    cboBaudRate.Text = "1843200"
                ElseIf strTempValue = "000E" Then
                    cboBaudRate.Text = "3686400"
                ElseIf strTempValue = "000F" Then
                    cboBaudRate.Text = "4500000"
                End If
            Else
                cboBaudRate.Text = g_iBaudRate
            End If

            If g_strErrMessage = "OK" And strTemp <> "" Then
                strTempValue = Mid(strTemp, 13, 4)
            Else
                ' Fallback takes parity from the first character of g_sSettings: "n,8,1" gives n,
                ' then code 0000, shown as None.
                strTempValue = Mid(g_sSettings, 1, 1)
                If strTempValue = "n" Then
                    strTempValue = "0000"
                ElseIf strTempValue = "o" Then
                    strTempValue = "0001"
                ElseIf strTempValue = "e" Then
                    strTempValue = "0002"
                End If
            End If
            If strTempValue = "0000" Then
                cboParity.Text = "None"
            ElseIf strTempValue = "0001" Then
                cboParity.Text = "Odd"
            ElseIf strTempValue = "0002" Then
                cboParity.Text = "Even"
            End If

            If g_strErrMessage = "OK" And strTemp <> "" Then
                ' Characters 17 to 20 hold the stop bits. The fallback reads the fifth character
                ' of g_sSettings, so "n,8,1" gives 1.
                strTempValue = Mid(strTemp, 17, 4)
            Else
                strTempValue = Mid(g_sSettings, 5, 1)
                If strTempValue = "1" Then
                    strTempValue = "0000"
                ElseIf strTempValue = "2" Then
                    strTempValue = "0001"
                End If
            End If
            If strTempValue = "0000" Then
                cboStopBits.Text = "1"
            ElseIf strTempValue = "0001" Then
                cboStopBits.Text = "2"
            End If

            If g_strErrMessage = "OK" And strTemp <> "" Then
                strTempValue = Mid(strTemp, 21, 4)
                iBaudRate = GetHexValue(strTempValue)
                ' The value from characters 21 to 24, converted by GetHexValue, is cached as the
                ' module's iWaitTime.
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iBaudRate
            Else
                iBaudRate = g_iWaitTime
            End If

            If g_strErrMessage = "OK" And strTemp <> "" Then
                ' Version is read only after a good block read; otherwise the cached version is
                ' shown.
                Call ReadVersion(txtVer)
            Else
                txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
            End If
            ' CS enable and flag are always shown from the cache, which DisplayAudio keeps
            ' current.
            txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
            txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
        End If
    End Sub

    ''' <summary>
    ''' Reads register 212 and caches its two bytes as "hi.lo", so "0102" becomes "01.02". A failed
    ''' read keeps the old cached text, and txtPass always shows the cache.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As TextBox)
        Dim sReadVal As String
        Dim sTemp1 As String
        Dim sTemp2 As String

        sTemp1 = ""
        sTemp2 = ""
        If g_sProtocol = "RTU" Then
            sReadVal = Modbus03H_RTU(g_iStation, 212, 1, False)
        Else
            sReadVal = Modbus03H_ASCII(g_iStation, 212, 1, False)
        End If

        If g_strErrMessage = "OK" And sReadVal <> "" Then
            sTemp1 = Mid(sReadVal, 1, 2)
            sTemp2 = Mid(sReadVal, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = sTemp1 & "." & sTemp2
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
        End If
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub

    ''' <summary>
    ''' Runs on each tick. It reads register 210 and treats the module as present only if it reads
    ''' "3030". For stations other than 0 it also reads registers 302 and 303 and compares parity
    ''' and stop bits with g_sSettings. A confirmed module then has registers 214 and 215 read for
    ''' CS enable and flag. Failures are left in g_strErrMessage for TimerSearch_Tick.
    ''' </summary>
    Private Sub DisplayAudio()
        Dim flgIsOK As Boolean
        Dim sTemp1 As String
        Dim sTemp2 As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        On Error Resume Next
        Call SerialPort1.DiscardInBuffer()
        Call SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If

        g_iSignalFrom = 1
        '####################################################################################################
        flgIsOK = False
        sTemp2 = ""
        ' Delays scaled by the baud rate surround each request.
        Thread.Sleep(Delay(g_iBaudRate))
        If g_sProtocol = "RTU" Then
            g_sModule = Modbus03H_RTU(g_iStation, 210, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            g_sModule = Modbus03H_ASCII(g_iStation, 210, 1, False)
        End If

        Thread.Sleep(Delay(g_iBaudRate))
        If g_flgStopQuerying = True Then Exit Sub

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub
        End If

        ' If g_flgCmdPressing was set during the read, it is cleared, TimerSearch is re-enabled
        ' and the rest of the check is skipped.
        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If g_sModule = "3030" Then
            ' Station 0 goes straight to the CS read without comparing the line settings.
            If g_iStation = 0 Then
                flgIsOK = True
                GoTo DISPLAY_RETURN
            End If
            '###########################################################################################

            Thread.Sleep(Delay(g_iBaudRate))
            If g_sProtocol = "RTU" Then
                sTemp2 = Modbus03H_RTU(g_iStation, 302, 2, False)
            ElseIf g_sProtocol = "ASCII" Then
                sTemp2 = Modbus03H_ASCII(g_iStation, 302, 2, False)
            End If
            Thread.Sleep(Delay(g_iBaudRate))
            If g_flgStopQuerying = True Then Exit Sub

            ' Low byte of the parity register (characters 3 and 4) maps 00, 01, 02 to n, o, e and
            ' is compared with the first character of g_sSettings.
            sTemp1 = Mid(sTemp2, 3, 2)
            If sTemp1 = "00" Then
                sTemp1 = "n"
            ElseIf sTemp1 = "01" Then
                sTemp1 = "o"
            ElseIf sTemp1 = "02" Then
                sTemp1 = "e"
            End If
            If sTemp1 <> Mid(g_sSettings, 1, 1) Then
                GoTo DISPLAY_UNMATCH
            End If

            ' Low byte of the stop-bit register (characters 7 and 8) is compared with the fifth
            ' character of g_sSettings. Either mismatch jumps to DISPLAY_UNMATCH.
            sTemp1 = Mid(sTemp2, 7, 2)
            If sTemp1 = "00" Then
                sTemp1 = "1"
            ElseIf sTemp1 = "01" Then
                sTemp1 = "2"
            End If
            If sTemp1 <> Mid(g_sSettings, 5, 1) Then
                GoTo DISPLAY_UNMATCH
            End If

            flgIsOK = True
        Else
' Reached by a wrong module code or by a jump from a line-setting mismatch. This error text makes
' the tick blank the fields as Disconnected.
DISPLAY_UNMATCH:
            g_strErrMessage = "Disconnected"
        End If

DISPLAY_RETURN:
        '######################################################################################################
        Thread.Sleep(1)
        ' CS registers are read only for a confirmed module with no error; otherwise sTemp2 is not
        ' used below.
        If g_sProtocol = "RTU" And flgIsOK = True And g_strErrMessage = "OK" Then
            sTemp2 = Modbus03H_RTU(g_iStation, 214, 2, False)
        ElseIf g_sProtocol = "ASCII" And flgIsOK = True And g_strErrMessage = "OK" Then
            sTemp2 = Modbus03H_ASCII(g_iStation, 214, 2, False)
        End If

        Thread.Sleep(Delay(g_iBaudRate))
        If g_flgStopQuerying = True Then Exit Sub

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub
        ElseIf g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        ElseIf flgIsOK = True And g_strErrMessage = "OK" Then
            ' First register is CS enable, second the flag. Disabled clears the flag. With enable
            ' set, flag 0001 stamps the current time into the cache, while 0000 or empty keeps the
            ' time already cached, so the box shows when the flag was last seen.
            g_sCSEnable = Mid(sTemp2, 1, 4)
            g_sCSFlag = Mid(sTemp2, 5, 4)

            If g_sCSEnable = "0000" Then
                g_sCSEnable = "Disabled"
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable = g_sCSEnable
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag = ""
                g_sCSFlag = ""
            Else
                g_sCSEnable = "Enabled"
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable = g_sCSEnable
                If g_sCSFlag = "0000" Or g_sCSFlag = "" Then
                    g_sCSFlag = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
                ElseIf g_sCSFlag = "0001" Then
                    g_sCSFlag = Now()
                    g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag = g_sCSFlag
                End If
            End If
        End If

        ' The boxes are refreshed from the cache and globals even after a failure, so they keep
        ' the last known values.
        txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        txtCSEnable.Text = g_sCSEnable
        txtCSFlag.Text = g_sCSFlag
    End Sub

    ''' <summary>
    ''' On each tick it reloads the form when g_flgReloadFrom is set, runs DisplayAudio and acts on
    ''' g_strErrMessage. It then fits the timer interval to the time the tick took.
    ''' </summary>
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        Dim tkStart As Long
        Dim tkEnd As Long
        Dim tkElapsed As Long

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' Reload reruns Load with this tick's arguments and ends the tick if the reload left an
        ' error.
        If g_flgReloadFrom = True Then
            Call frm3030_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                Call ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' A disconnected port stops polling entirely.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        ' DateTime ticks are 100 ns, so dividing by 10000 gives milliseconds.
        tkStart = Now.Ticks / 10000
        If g_flgQueryDIDO = True Then
            ' Pending UI messages are handled before the serial reads block the thread.
            Application.DoEvents()
            Call DisplayAudio()
        End If

        ' If TimerSearch was disabled during DisplayAudio, the rest of the tick is skipped.
        If TimerSearch.Enabled = False Then Exit Sub
        ' g_str0921 is turned back into OK, and this tick ends without touching the fields.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        ElseIf g_strErrMessage = "OK" Then
            ' A return to OK after any other status text re-reads the communication parameters,
            ' and for read-only nodes also the version and both audio registers, before Polling is
            ' shown.
            If frmMainMDI.Status4.Text <> "Polling" Then
                Call ReadModuleCommParameters(g_SelectedNode.Text)
                If g_flgUpdate = True Then
                Else
                    Call ReadVersion(txtVer)
                    Call ReadCFSAudio(False)
                    Call ReadPOAP(False)
                End If
            End If
            frmMainMDI.Status4.Text = "Polling"
        ElseIf g_strErrMessage = "Mismatched module" Then
            Call ClearDIDOForTimeout(g_strErrMessage)
        Else
            Call ClearDIDOForTimeout("Disconnected")
        End If

        On Error Resume Next
        tkEnd = Now.Ticks / 10000
        ' Interval follows elapsed time plus a margin: a 400 ms tick gives 450; against a 1000 ms
        ' interval the gap exceeds 50, so the interval becomes 550. The next 400 ms tick gives a
        ' gap of 100 and sets 550 again.
        tkElapsed = tkEnd - tkStart + 50
        If Math.Abs(TimerSearch.Interval - tkElapsed) > 50 Then
            TimerSearch.Interval = tkElapsed + 100
        End If
    End Sub

    ''' <summary>
    ''' Opens frmAudioSettings modally with playback stopped and the timeout register zeroed, then
    ''' writes the saved timeout back afterwards. Both timers stay off for the whole exchange.
    ''' </summary>
    Private Sub cmdAudioSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAudioSettings.Click
        Dim flgPlay As Boolean
        Dim iHexValue As Integer
        Dim sTemp As String
        Dim strTimeout As String
        Dim sReadVal As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' Without an OK link it waits a second, shows message 9035 and returns.
        If g_strErrMessage <> "OK" Then
            Me.Cursor = Cursors.WaitCursor
            System.Threading.Thread.Sleep(1000)

            MsgBox(LoadLangString("9035") & Space(6), vbExclamation, "Fabrikam")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        sTemp = ""
        strTimeout = ""

        Me.Cursor = Cursors.WaitCursor
        frmMainMDI.TimerDisplay.Enabled = False
        TimerSearch.Enabled = False

        ' Raw frame: station as two hex digits, function 06, register 0000, value 0000. Station 5
        ' gives "050600000000", sent with the Stop action.
        sReadVal = Strings.Right("0" & Hex$(g_iStation), 2) & "0600000000"
        Thread.Sleep(350)
        If g_sProtocol = "RTU" Then
            sTemp = ModbusSelf_RTU("Stop", sReadVal)
        ElseIf g_sProtocol = "ASCII" Then
            sTemp = ModbusSelf_ASCII("Stop", sReadVal)
        End If
        Thread.Sleep(350)

        If g_sProtocol = "RTU" Then
            sTemp = Modbus03H_RTU(g_iStation, 64, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            sTemp = Modbus03H_ASCII(g_iStation, 64, 1, False)
        End If
        ' The timeout is saved only on a good read; flgPlay then also decides whether it is
        ' restored.
        If sTemp = "" Or g_strErrMessage <> "OK" Then
            Me.Cursor = Cursors.Default
            flgPlay = False
        Else
            flgPlay = True
            '###############################################################################
            sTemp = CInt("&H" & sTemp)

            iHexValue = CInt(sTemp)
            iHexValue = iHexValue \ 10
            strTimeout = CStr(iHexValue) & g_sDecimalSeparator & Strings.Right(sTemp, 1)

            Thread.Sleep(1)
            ' Timeout register 64 is held at 0 while the dialog is open.
            sTemp = Modbus06H_RTU(0, 64, "0", False)
            Thread.Sleep(350)
        End If
        ' The dialog gets protocol and station through its fields before ShowDialog blocks.
        frmAudioSettings.f_sProtocol = g_sProtocol
        frmAudioSettings.f_iStation = g_iStation
        frmAudioSettings.ShowDialog()

        Thread.Sleep(1)
        ' Restores the saved timeout in tenths: "2.5" gives 25.
        If flgPlay = True Then sTemp = Modbus06H_RTU(0, 64, CSng(strTimeout) * 10, False)
        ' Wait(1200) runs before polling and the display timer restart.
        Call Wait(1200)

        Me.Cursor = Cursors.Default
        TimerSearch.Enabled = True
        frmMainMDI.TimerDisplay.Enabled = True
    End Sub

    ''' <summary>
    ''' Same filter as the POAO section box: digits, Backspace and the decimal separator.
    ''' </summary>
    Private Sub txtSectionCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSectionCFS.KeyPress
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then
        ElseIf Asc(e.KeyChar) <> 8 And (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtTimeoutAudio_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutAudio.TextChanged
        ' Caps entry at 6553.5, the largest value whose tenths (65535) fit in four hex digits. The
        ' separator is swapped for '.' because Val only reads '.'.
        If Val(Replace(txtTimeoutAudio.Text, g_sDecimalSeparator, ".")) > 6553.5 Then txtTimeoutAudio.Text = "6553.5"
    End Sub

    Private Sub txtTimeoutAudio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutAudio.KeyPress
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then
        ElseIf Asc(e.KeyChar) <> 8 And (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtTimeoutAudio_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutAudio.Leave
        ' On leaving, the text goes through Val, so "02.50" becomes 2.5 and anything Val cannot
        ' read becomes 0.
        sender.Text = Val(Replace(sender.Text, g_sDecimalSeparator, "."))
    End Sub

    ''' <summary>
    ''' Delete would clear the combo's text, so KeyDown stores the text and KeyUp puts it back.
    ''' KeyPress drops every typed character, so together they keep the keyboard from changing the
    ''' text.
    ''' </summary>
    Private Sub cboPlayModeCFS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPlayModeCFS.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboPlayModeCFS.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboPlayModeCFS_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPlayModeCFS.KeyUp
        If m_flgPressDel = True Then cboPlayModeCFS.Text = m_sPreCboText
    End Sub

    Private Sub cboPlayModeCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPlayModeCFS.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Same Delete handling as the CFS combo, sharing m_sPreCboText and m_flgPressDel.
    ''' </summary>
    Private Sub cboPlayModePOAO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPlayModePOAO.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboPlayModePOAO.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboPlayModePOAO_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPlayModePOAO.KeyUp
        If m_flgPressDel = True Then cboPlayModePOAO.Text = m_sPreCboText
    End Sub

    Private Sub cboPlayModePOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPlayModePOAO.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Same filter as the other section boxes.
    ''' </summary>
    Private Sub txtSection_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSection.KeyPress
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then
        ElseIf Asc(e.KeyChar) <> 8 And (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtSection_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection.TextChanged
        ' Every change, including blanking by ClearDIDOForTimeout, is copied into the cache entry
        ' for the current node.
        g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sSection = txtSection.Text
    End Sub

    Private Sub cmdPlaySec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlaySec.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' Play code 01; AudioOperation1 adds the section from txtSection.
        Call AudioOperation1("01", "Play")
    End Sub

    Private Sub cmdCycle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCycle.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Call AudioOperation1("02", "Cycle")
    End Sub

    ''' <summary>
    ''' Checks txtSection (1 to 50), sends a raw stop frame, then a frame whose value has sCode as
    ''' high byte and the zero-based section as low byte. Each raw frame must be echoed back
    ''' unchanged, or the audio module is reported as disconnected.
    ''' </summary>
    Private Sub AudioOperation1(ByVal sCode As String, ByVal sAction As String)
        Dim sSendBuffer As String
        Dim sReadVal As String
        Dim strSection As String

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        If IsNumeric(Trim(txtSection.Text)) = False Then
            txtSection.Focus()
            MsgBox(LoadLangString("9033") & Space(6), vbExclamation, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtSection.Text) < 1 Or Val(txtSection.Text) > 50 Then
            txtSection.Focus()
            MsgBox(LoadLangString("9034") & " 1 ~ 50" & Space(6), vbExclamation, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        ' Normalises the text, so " 07" becomes 7.
        txtSection.Text = Val(Trim(txtSection.Text))

        '################################################################
        On Error Resume Next
        Call SerialPort1.DiscardInBuffer()
        Call SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If

        sReadVal = ""
        Thread.Sleep(1)
        ' Stop frame as in cmdAudioSettings_Click, sent before the new play command.
        sSendBuffer = Strings.Right("0" & Hex$(g_iStation), 2) & "0600000000"
        If g_sProtocol = "RTU" Then
            sReadVal = ModbusSelf_RTU("Stop", sSendBuffer)
        ElseIf g_sProtocol = "ASCII" Then
            sReadVal = ModbusSelf_ASCII("Stop", sSendBuffer)
        End If
        Thread.Sleep(Delay(g_iBaudRate))
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub
        ElseIf sSendBuffer <> sReadVal Then
            Call SettingForTimeout("The audio module is disconnected", vbExclamation, TimerSearch, True)
            Exit Sub
        End If

        ' Cycle on section 3 at station 5: the section byte is 02, and the frame is "05",
        ' "060000", "02", "02", giving "050600000202".
        strSection = Strings.Right("0" & Hex$(Val(txtSection.Text) - 1), 2)
        sSendBuffer = Strings.Right("0" & Hex$(g_iStation), 2) & "060000" & sCode & strSection

        Thread.Sleep(1)
        If g_sProtocol = "RTU" Then
            sReadVal = ModbusSelf_RTU(sAction, sSendBuffer)
        ElseIf g_sProtocol = "ASCII" Then
            sReadVal = ModbusSelf_ASCII(sAction, sSendBuffer)
        End If
        Thread.Sleep(Delay(g_iBaudRate))
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub
        ElseIf sSendBuffer <> sReadVal Then
            Call SettingForTimeout("The audio module is disconnected", vbExclamation, TimerSearch, True)
            Exit Sub
        End If

        ' SettingParams runs only after both echoes matched.
        Call SettingParams(TimerSearch)
    End Sub

    Private Sub cmdStopSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStopSec.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Call AudioOperation2("00", "Stop")
    End Sub

    Private Sub cmdLouder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLouder.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Call AudioOperation2("03", "Louder")
    End Sub

    Private Sub cmdSofter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSofter.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Call AudioOperation2("04", "Softer")
    End Sub

    ''' <summary>
    ''' Sends one raw frame with sCode as high byte and 00 as low byte: Stop 00, Louder 03, Softer
    ''' 04. No section is needed.
    ''' </summary>
    Private Sub AudioOperation2(ByVal sCode As String, ByVal sAction As String)
        Dim sSendBuffer As String
        Dim sReadVal As String

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next
        Call SerialPort1.DiscardInBuffer()
        Call SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If

        sReadVal = ""
        Thread.Sleep(1)

        ' Louder at station 5 gives "050600000300".
        sSendBuffer = Strings.Right("0" & Hex$(g_iStation), 2) & "060000" & sCode & "00"
        If g_sProtocol = "RTU" Then
            sReadVal = ModbusSelf_RTU(sAction, sSendBuffer)
        ElseIf g_sProtocol = "ASCII" Then
            sReadVal = ModbusSelf_ASCII(sAction, sSendBuffer)
        End If

        Thread.Sleep(Delay(g_iBaudRate))
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub
        End If

        ' Once the port check passes, any echo that differs from the request, including an empty
        ' one, is reported as the audio module being disconnected.
        If sSendBuffer <> sReadVal Then
            Call SettingForTimeout("The audio module is disconnected", vbExclamation, TimerSearch, True)
            Exit Sub
        End If

        Call SettingParams(TimerSearch)
    End Sub
End Class
