' Shows and edits the serial and RF settings of the Modbus module selected in the tree, talking to
' it over SerialPort1 through the Modbus03H read and Modbus06H write helpers. On load,
' ReadModuleCommParameters parses the selected node text and reads the comm registers, then
' ReadRFSettings fills the RF fields. TimerSearch then polls through DisplayDIDO and re-reads both
' groups whenever the status bar has left "Polling". The update buttons write one register at a
' time to station 0, compare each echo, and stop at the first failure through ErrHandle or
' DisconnectedHandle. Most state is shared through globals such as g_strErrMessage, g_iStation,
' g_sProtocol and g_SelectedNode.
Imports System.Data.OleDb
Imports System.Threading

Public Class ModbusModuleForm

    Inherits System.Windows.Forms.Form

    Dim m_Command As OleDbCommand
    Dim m_Reader As OleDbDataReader

    ''' <summary>
    ''' Combo text saved when Delete goes down, so the KeyUp handler can put it back; one copy is
    ''' shared by the baud rate, parity, stop bits and protocol combos.
    ''' </summary>
    Dim m_sPreCboText As String
    ''' <summary>
    ''' True only while the last key pressed in one of those combos was Delete; KeyUp reads it to
    ''' decide whether to restore m_sPreCboText.
    ''' </summary>
    Dim m_flgPressDel As Boolean
    ''' <summary>
    ''' Both button update handlers set this to True after every register echo has matched.
    ''' </summary>
    Dim m_flgByPass As Boolean
    ''' <summary>
    ''' Millisecond tick (Now.Ticks / 10000) recorded when an update finishes successfully.
    ''' </summary>
    Dim m_dwTimeOutTick As Long
    Dim m_iCounter As Integer
    Dim m_flgReadHigh As Boolean = True
    Dim m_sRFOutputOptions As String
    Dim m_flgKeepValue As Boolean
    Dim m_sRFModeOptions As String
    Dim m_flgLogicalGateMode As Boolean
    ''' <summary>
    ''' Re-entry guard for cmdUpdateModuleCommParameter_Click; set on entry and cleared on every
    ''' exit path, including inside ErrHandle and DisconnectedHandle.
    ''' </summary>
    Dim m_flgExitUpdate As Boolean = False
    ''' <summary>
    ''' While True, cboRFModel_TextChanged does nothing, so ReadRFSettings and ClearRFSettings can
    ''' set the RF fields without the Master/Slave ID swap running.
    ''' </summary>
    Dim m_flgExitTextChanged As Boolean
    ''' <summary>
    ''' RF ID held while Master mode forces the ID box to 0, so switching back to Slave can restore
    ''' it.
    ''' </summary>
    Dim m_iPreRFID As Integer
    ''' <summary>
    ''' Set only at the end of the first load, so Resize events raised while the form is still being
    ''' built are ignored.
    ''' </summary>
    Dim m_flgLoaded As Boolean = False

    Private Sub ModbusModuleForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim iIndex As Integer
        Dim sCaption As String

        Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' Freezes redraw of the main MDI window until LockWindowUpdate(0&) below, so the label and
        ' field changes appear at once.
        LockWindowUpdate(CLng(frmMainMDI.Handle))

        ' When the timer calls this handler again to reload, the one-time parenting and label
        ' localisation are skipped and only the node parsing and reads below run.
        If g_flgReloadFrom Then
            GoTo splTimer
        End If

        MdiParent = frmMainMDI
        picModule.Location = New System.Drawing.Point(3, 5)

        Label4.Text = LoadLangString("1000")
        Label3.Text = LoadLangString("1003")
        Label22.Text = LoadLangString("1004")
        Label63.Text = LoadLangString("1005")
        Label24.Text = LoadLangString("1006")
        Label23.Text = LoadLangString("1007")

        lblRFWait.Text = LoadLangString("1251")
        Label25.Text = LoadLangString("1008")
        cmdUpdateModuleCommParameter.Text = g_strCmdUpdate

        TabRFSettings.Text = LoadLangString("1250")
        lblRFGroup.Text = LoadLangString("1252")
        lblRFID.Text = LoadLangString("1253")
        lblRFPower.Text = LoadLangString("1254")
        lblRFChannel.Text = LoadLangString("1255")
        lblRFSyncTime.Text = LoadLangString("1259")
        lblRFModel.Text = LoadLangString("1256")
        lblRFDataRate.Text = LoadLangString("1257")

        cmdRestoreRF.Text = g_strCmdRestore
        cmdUpdateRF.Text = g_strCmdUpdate

splTimer:

        ' A "*" in the second character marks the node as being in update mode: text "(*)ABC"
        ' gives caption "ABC" and g_flgUpdate True. Otherwise the caption is whatever follows ")":
        ' "(12)ABC" gives "ABC".
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sCaption = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            iIndex = InStr(g_SelectedNode.Text, ")")
            sCaption = Mid(g_SelectedNode.Text, iIndex + 1, Len(g_SelectedNode.Text) - iIndex)
            g_flgUpdate = False
        End If

        ' Lets TimerSearch_Tick call DisplayDIDO on each tick.
        g_flgQueryDIDO = True

        frmMainMDI.Status1.Text = g_sProtocol
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        ' Cleared before the first reads, because ReadModuleCommParameters and ReadRFSettings both
        ' return early while it is set.
        g_flgStopQuerying = False

        Thread.Sleep(10)
        ReadModuleCommParameters(g_SelectedNode.Text)
        ' The baud rate in use before any change made on this form.
        g_iPreBaudRate = g_iBaudRate

        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)

        Else


            If g_strErrMessage <> "OK" Or _
               g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

                ClearRFSettings()

            End If

        End If


        ' Runs even after a failed read; ReadRFSettings returns False at once when g_strErrMessage
        ' is not "OK", and with flgAlarm False no message box is shown.
        ReadRFSettings(False)

        TimerSearch.Enabled = True

        grpARModules.Text = " " & g_sCaption & " Modbus "

        LockWindowUpdate(0&)

        Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False
        m_flgLoaded = True

    End Sub

    Private Sub ModbusModuleForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Resize fires while the form is still being set up; picModule is only resized once
        ' loading has finished.
        If Not m_flgLoaded Then Exit Sub

        ' Keeps picModule 8 pixels smaller than the form in each direction.
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8

    End Sub


    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click

        Dim sRet, sEcho, sTemp, sDecimal As String

        ' CommandButtonPreHandle is given the polling timer; when it returns False the click is
        ' ignored and nothing is written.
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        ' From here on, runtime errors do not throw; code checks Err.Number instead, first just
        ' after the buffer discards.
        On Error Resume Next

        If m_flgExitUpdate Then Exit Sub

        m_flgExitUpdate = True

splRestart:

        ' Discarding the buffers raises an error when the port can no longer be used; that error
        ' is turned into the "COMn disconnected" message below.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then

            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            m_flgExitUpdate = False
            Exit Sub

        End If

        sTemp = ""

        Cursor = Cursors.WaitCursor

        ' Maps the selected baud rate to the index written to register 301, in steps of one from
        ' 300 = "0000" up to 115200 = "0011". For example, 19200 is written as "0007".
        If cboBaudRate.Text = "300" Then
            sTemp = "0000"

        ElseIf cboBaudRate.Text = "600" Then
            sTemp = "0001"

        ElseIf cboBaudRate.Text = "1200" Then
            sTemp = "0002"

        ElseIf cboBaudRate.Text = "2400" Then
            sTemp = "0003"

        ElseIf cboBaudRate.Text = "4800" Then
            sTemp = "0004"

        ElseIf cboBaudRate.Text = "9600" Then
            sTemp = "0005"

        ElseIf cboBaudRate.Text = "14400" Then
            sTemp = "0006"

        ElseIf cboBaudRate.Text = "19200" Then
            sTemp = "0007"

        ElseIf cboBaudRate.Text = "28800" Then
            sTemp = "0008"

        ElseIf cboBaudRate.Text = "38400" Then
            sTemp = "0009"

        ElseIf cboBaudRate.Text = "57600" Then
            sTemp = "0010"

        ElseIf cboBaudRate.Text = "115200" Then
            sTemp = "0011"

        End If

        ' All writes go to station 0. Each write is followed by a short sleep, then a disconnect
        ' check, then an echo check. The first failure ends the sequence, so the later registers
        ' keep their old values.
        sEcho = Modbus06H_RTU(0, 301, sTemp, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        ' The echo is compared as a hex number against the decimal index. For 57600, sTemp "0010"
        ' has the value 10, and an echo of "000A" also gives 10, so the two match.
        If sEcho = "" Or Val("&H" & sEcho) <> Val(sTemp) Then ErrHandle() : Exit Sub

        ' Parity None/Odd/Even is written to register 302 as "0000"/"0001"/"0002". Unlike the baud
        ' rate, the echo here must equal the string exactly.
        If cboParity.Text = "None" Then
            sTemp = "0000"
        ElseIf cboParity.Text = "Odd" Then
            sTemp = "0001"
        ElseIf cboParity.Text = "Even" Then
            sTemp = "0002"
        End If

        sEcho = Modbus06H_RTU(0, 302, sTemp, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If sEcho <> sTemp Then ErrHandle() : Exit Sub

        If cboStopBits.Text = "1" Then
            sTemp = "0000"
        ElseIf cboStopBits.Text = "2" Then
            sTemp = "0001"
        End If

        sEcho = Modbus06H_RTU(0, 303, sTemp, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If sEcho <> sTemp Then ErrHandle() : Exit Sub

        sTemp = txtRFWait.Text
        ' The echo comes back as four hex digits, so the expected value is the decimal text
        ' converted to hex and padded. For example, "100" becomes "0064".
        sDecimal = Strings.Right("000" & Hex(sTemp), 4)

        sEcho = Modbus06H_RTU(0, 304, sTemp, False)
        ' This last write waits g_iDelay rather than the fixed 10 ms used after the others.
        Thread.Sleep(g_iDelay)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If sEcho <> sDecimal Then ErrHandle() : Exit Sub


        Cursor = Cursors.Default
        m_flgExitUpdate = False
        ' Reached only when all four echoes matched.
        m_flgByPass = True
        m_dwTimeOutTick = Int(Now.Ticks / 10000)

        SettingForUpdateOK(g_strUpdateSuccess, MsgBoxStyle.Information, TimerSearch, True)


    End Sub

    ''' <summary>
    ''' Shared failure path for the update buttons when an echo is empty or does not match: reports
    ''' a timeout, blanks the RF fields, and releases the re-entry guard.
    ''' </summary>
    Private Sub ErrHandle()

        g_strErrMessage = g_strTimeout


        ClearRFSettings()
        SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)

        Cursor = Cursors.Default
        m_flgExitUpdate = False

    End Sub

    ''' <summary>
    ''' Disconnect path for the update buttons: removes the selected module's tree nodes and shows
    ''' the message already stored in g_strErrMessage.
    ''' </summary>
    Private Sub DisconnectedHandle()

        RemoveModuleNodes(g_SelectedNode)

        Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
        Cursor = Cursors.Default
        m_flgExitUpdate = False

    End Sub

    ''' <summary>
    ''' Re-reads the RF settings from the module with alarms on, so a failed read blanks the fields
    ''' and shows the error. The success message appears only when the read returned True.
    ''' </summary>
    Private Sub cmdRestoreRF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRestoreRF.Click


        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Dim flgRet As Boolean
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        On Error Resume Next

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then

            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected

            ComIsDisconnected()
            Exit Sub

        End If

        flgRet = ReadRFSettings(True)

        ' Runs whether or not the read succeeded, before the result is checked.
        SettingParams(TimerSearch)

        If Not flgRet Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")


    End Sub

    Private Sub cmdUpdateRF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateRF.Click

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim sRet, sTemp, sEcho, sDecimal As String

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        ' Calls the LostFocus handlers directly so each field is clamped to its range before it is
        ' sent, even if the user never left the box.
        txtRFGroup_LostFocus(txtRFGroup, New System.EventArgs)
        txtRFID_LostFocus(txtRFID, New System.EventArgs)
        txtRFPower_LostFocus(txtRFPower, New System.EventArgs)
        txtRFSyncTime_LostFocus(txtRFSyncTime, New System.EventArgs)
        ' The channel text is read as hexadecimal and written back as uppercase hex without
        ' leading zeros; for example, "00c8" becomes "C8". Any value above &H200 is replaced by
        ' 200.
        txtRFChannel.Text = Hex(Val("&H" & txtRFChannel.Text))

        If Val("&H" & txtRFChannel.Text) > 512 Then txtRFChannel.Text = 200

        On Error Resume Next

splRestart:

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then

            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            m_flgExitUpdate = False
            Exit Sub

        End If

        sTemp = ""
        Cursor = Cursors.WaitCursor

        sTemp = txtRFGroup.Text
        sDecimal = Strings.Right("000" & Hex(sTemp), 4)

        ' Writes group, ID, power and channel to registers 229 to 232, then sync time to 306 and
        ' the Master/Slave mode to 233. Each echo is checked in turn, and the first failure stops
        ' the sequence.
        sEcho = Modbus06H_RTU(0, 229, sTemp, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If sEcho <> sDecimal Then ErrHandle() : Exit Sub

        sTemp = txtRFID.Text
        sDecimal = Strings.Right("000" & Hex(sTemp), 4)

        sEcho = Modbus06H_RTU(0, 230, sTemp, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If sEcho <> sDecimal Then ErrHandle() : Exit Sub

        sTemp = txtRFPower.Text
        sDecimal = Strings.Right("000" & Hex(sTemp), 4)

        sEcho = Modbus06H_RTU(0, 231, sTemp, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If sEcho <> sDecimal Then ErrHandle() : Exit Sub

        sTemp = txtRFChannel.Text
        sDecimal = Strings.Right("000" & Hex(sTemp), 4)

        sEcho = Modbus06H_RTU(0, 232, sTemp, False)
        Thread.Sleep(g_iDelay)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If sEcho <> sDecimal Then ErrHandle() : Exit Sub


        sTemp = txtRFSyncTime.Text
        sDecimal = Strings.Right("000" & Hex(sTemp), 4)

        sEcho = Modbus06H_RTU(0, 306, sTemp, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If sEcho <> sDecimal Then ErrHandle() : Exit Sub

        ' Slave is sent as "0" and expected back as "0000", Master as "1" and "0001". With any
        ' other combo text, sTemp and sDecimal keep the sync-time values from the previous step.
        If cboRFModel.Text = "Slave" Then
            sTemp = "0"
            sDecimal = "0000"
        ElseIf cboRFModel.Text = "Master" Then
            sTemp = "1"
            sDecimal = "0001"

        End If

        sEcho = Modbus06H_RTU(0, 233, sTemp, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then DisconnectedHandle() : Exit Sub
        If sEcho <> sDecimal Then ErrHandle() : Exit Sub

        ' Setting the combo again fires cboRFModel_TextChanged (m_flgExitTextChanged is False
        ' here), which enables or disables the ID field to match the mode.
        If sDecimal = "0000" Then
            cboRFModel.Text = "Slave"
        ElseIf sDecimal = "0001" Then
            cboRFModel.Text = "Master"
        End If

        Cursor = Cursors.Default
        m_flgExitUpdate = False
        m_flgByPass = True
        m_dwTimeOutTick = Int(Now.Ticks / 10000)

        SettingForUpdateOK(g_strUpdateSuccess, MsgBoxStyle.Information, TimerSearch, True)

    End Sub


    ''' <summary>
    ''' Reads register 212 and stores it in the module table as two 2-character halves joined by a
    ''' dot; for example, "0102" becomes "01.02". On a failed read, the stored version is shown
    ''' unchanged.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As TextBox)
        Dim sTemp As String
        Dim sAsc As String, sDec As String
        sAsc = "" : sDec = ""

        ' g_sLog takes four characters of the group box caption, starting after its leading space,
        ' plus the name of the step.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadVersion"
        If g_sProtocol = "RTU" Then
            sTemp = Modbus03H_RTU(g_iStation, 212, 1, False)
        Else
            sTemp = Modbus03H_ASCII(g_iStation, 212, 1, False)
        End If

        If g_strErrMessage = "OK" And sTemp <> "" Then

            sAsc = Mid(sTemp, 1, 2)
            sDec = Mid(sTemp, 3, 2)


            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = sAsc & "." & sDec

        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
        End If

        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer


    End Sub

    ''' <summary>
    ''' Reads five registers from 229 (group, ID, power, channel, mode) and then register 306 (sync
    ''' time) into the RF fields. It returns False when an earlier or current read failed, and True
    ''' when both reads worked or querying was stopped. flgAlarm decides whether a failure also
    ''' blanks the fields and shows a message box.
    ''' </summary>
    Private Function ReadRFSettings(ByVal flgAlarm As Boolean) As Boolean

        Dim sTemp As String, sRet As String

        ' Exiting here leaves the return value at its default, False.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function

        If g_strErrMessage <> "OK" Then

            ReadRFSettings = False

        Else

            sRet = ""

            Thread.Sleep(1)

            If g_sProtocol = "RTU" Then
                sRet = Modbus03H_RTU(g_iStation, 229, 5, False)

            ElseIf g_sProtocol = "ASCII" Then
                sRet = Modbus03H_ASCII(g_iStation, 229, 5, False)

            End If

            ' When polling is being stopped, the result is ignored and True is returned so callers
            ' do not report an error.
            If g_flgStopQuerying Then ReadRFSettings = True : Exit Function


            If g_strErrMessage = "OK" And sRet <> "" Then

                ' Pauses for a baud-rate-dependent time between consecutive requests to the
                ' module.
                Thread.Sleep(Delay(g_iBaudRate))

            Else

                ' A lost port also removes the module's tree nodes, whether or not flgAlarm is
                ' set.
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)

                If flgAlarm Then

                    ClearRFSettings()

                    MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")

                End If

                ReadRFSettings = False
                Exit Function

            End If

            m_flgExitTextChanged = True


            ' Each register takes four hex characters of the reply: 1-4 group, 5-8 ID, 9-12 power,
            ' 13-16 channel, 17-20 mode.
            sTemp = Mid(sRet, 1, 4)
            txtRFGroup.Text = GetHexValue(sTemp)

            sTemp = Mid(sRet, 5, 4)
            txtRFID.Text = GetHexValue(sTemp)

            sTemp = Mid(sRet, 9, 4)
            txtRFPower.Text = GetHexValue(sTemp)

            sTemp = Mid(sRet, 13, 4)
            txtRFChannel.Text = GetHexValue(sTemp)

            sTemp = Mid(sRet, 17, 4)
            If sTemp = "0000" Then
                cboRFModel.Text = "Slave"
            ElseIf sTemp = "0001" Then
                cboRFModel.Text = "Master"
            End If

            ' Master mode always shows ID 0 and locks the box. In Slave mode the ID read from the
            ' module is kept in m_iPreRFID, so a later switch to Master and back can restore it.
            If cboRFModel.Text = "Master" Then
                txtRFID.Enabled = False
                txtRFID.Text = 0
                lblRFRange2.Visible = False
            Else
                txtRFID.Enabled = True
                m_iPreRFID = txtRFID.Text
                lblRFRange2.Visible = True
            End If

            ' The data rate is not read from the module; the field always shows this fixed text.
            txtRFDataRate.Text = "250 K"

            m_flgExitTextChanged = False

            If g_sProtocol = "RTU" Then
                sRet = Modbus03H_RTU(g_iStation, 306, 1, False)

            ElseIf g_sProtocol = "ASCII" Then
                sRet = Modbus03H_ASCII(g_iStation, 306, 1, False)

            End If

            If g_strErrMessage = "OK" And sRet <> "" Then

                Thread.Sleep(Delay(g_iBaudRate))

            Else

                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)

                If flgAlarm Then

                    ClearRFSettings()

                    MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")

                End If

                ReadRFSettings = False
                Exit Function

            End If

            ' Register 306 on its own is the sync time; it is shown through the same GetHexValue
            ' conversion as the other fields.
            txtRFSyncTime.Text = GetHexValue(sRet)

            ReadRFSettings = True

        End If

    End Function


    ''' <summary>
    ''' Blanks every RF field and sets the status bar to "Disconnected". The text-changed guard is
    ''' held around this so the empty mode text does not trigger the ID logic.
    ''' </summary>
    Private Sub ClearRFSettings()

        m_flgExitTextChanged = True

        txtRFGroup.Text = ""
        txtRFID.Text = ""
        txtRFPower.Text = ""
        txtRFChannel.Text = ""
        txtRFSyncTime.Text = ""
        cboRFModel.Text = ""
        txtRFDataRate.Text = ""


        frmMainMDI.Status4.Text = "Disconnected"
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)

        m_flgExitTextChanged = False

    End Sub


    ''' <summary>
    ''' The station controls and the protocol combo are always disabled. Baud rate, parity, stop
    ''' bits, wait time and their update button follow IsEnabled, which is True only for a "*"
    ''' update-mode node.
    ''' </summary>
    Private Sub SetComponents(ByVal IsEnabled As Boolean)

        txtDec.Enabled = False
        cmdUp.Enabled = False
        cmdDown.Enabled = False

        cboBaudRate.Enabled = IsEnabled
        cboParity.Enabled = IsEnabled
        cboStopBits.Enabled = IsEnabled
        cboProtocol.Enabled = False
        txtRFWait.Enabled = IsEnabled

        cmdUpdateModuleCommParameter.Enabled = IsEnabled

    End Sub

    ''' <summary>
    ''' Works out the station and caption from the node text, then reads six registers from 299 into
    ''' the comm fields. For each field, when the read fails, it falls back to the values held in
    ''' the module table or the current port settings.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iHex As Integer, iIndex As Integer
        Dim sAsc As String, sTemp As String
        Dim sTemp1 As String = ""

        If g_flgUpdate Then

            ' In update mode the station is 0. For "(*)ABC", dropping the first three characters
            ' leaves "ABC".
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            SetComponents(True)


        Else


            iIndex = InStr(sWholeModuleType, ")")
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - iIndex)
            ' The station number sits between "(" and ")". For "(12)ABC", ")" is at 4, so
            ' Mid(text, 2, 2) gives 12 and the caption is "ABC".
            g_iStation = Val(Mid(sWholeModuleType, 2, iIndex - 2))

            SetComponents(False)


        End If


        g_iModInfoIndex = g_SelectedNode.Index
        ' In this case only the station number is shown, and no register is read.
        If g_sGartatiaKey = "GartatiaKey" Then txtDec.Text = g_iStation : Exit Sub
        sAsc = "" : sTemp = ""

        g_isInSearching = True

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"
        If g_sProtocol = "RTU" Then
            sTemp1 = Modbus03H_RTU(g_iStation, 299, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            sTemp1 = Modbus03H_ASCII(g_iStation, 299, 6, False)
        End If

        g_isInSearching = False
        If g_flgStopQuerying Then Exit Sub

        If g_strErrMessage = "OK" And sTemp1 <> "" Then

            ' Reply layout, four hex characters per register: 1-4 station, 5-8 protocol, 9-12 baud
            ' index, 13-16 parity, 17-20 stop bits, 21-24 wait time.
            sTemp = Mid(sTemp1, 1, 4)
            iHex = Val("&H" & sTemp)
            sAsc = Hex(iHex)

            ' The hex station is padded to two digits, so 5 shows as "05". In update mode, where
            ' the station is 0, it is prefixed with "*".
            txtHex.Text = IIf(Len(sAsc) = 1, "0" & sAsc, sAsc)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = iHex
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text

            If g_iStation = 0 Then txtHex.Text = "*" & txtHex.Text
            txtDec.Text = iHex

        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

            ComIsDisconnected()
            Exit Sub

        Else

            ' On any other failure, the station shown is the one last stored for this module.
            txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
            txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex

            If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text

        End If

        If g_strErrMessage = "OK" And sTemp1 <> "" Then
            sTemp = Mid(sTemp1, 5, 4)
            If sTemp = "0000" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf sTemp = "0001" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf sTemp = "0002" Then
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


        If g_strErrMessage = "OK" And sTemp1 <> "" Then

            sTemp = Mid(sTemp1, 9, 4)

            ' Reverse of the mapping in cmdUpdateModuleCommParameter_Click. Here the index is
            ' matched as hex text, so 57600 is "000A" and 115200 is "000B".
            If sTemp = "0000" Then
                cboBaudRate.Text = "300"
            ElseIf sTemp = "0001" Then
                cboBaudRate.Text = "600"
            ElseIf sTemp = "0002" Then
                cboBaudRate.Text = "1200"
            ElseIf sTemp = "0003" Then
                cboBaudRate.Text = "2400"
            ElseIf sTemp = "0004" Then
                cboBaudRate.Text = "4800"
            ElseIf sTemp = "0005" Then
                cboBaudRate.Text = "9600"
            ElseIf sTemp = "0006" Then
                cboBaudRate.Text = "14400"
            ElseIf sTemp = "0007" Then
                cboBaudRate.Text = "19200"
            ElseIf sTemp = "0008" Then
                cboBaudRate.Text = "28800"
            ElseIf sTemp = "0009" Then
                cboBaudRate.Text = "38400"
            ElseIf sTemp = "000A" Then
                cboBaudRate.Text = "57600"
            ElseIf sTemp = "000B" Then
                cboBaudRate.Text = "115200"

            End If

        Else


            cboBaudRate.Text = g_iBaudRate

        End If

        If g_strErrMessage = "OK" And sTemp1 <> "" Then

            sTemp = Mid(sTemp1, 13, 4)
        Else
            ' Fallback reads the port settings string: its first character is the parity letter
            ' and its fifth is the stop bits. For example, "n,8,1" gives parity "0000" (None) and
            ' stop bits "0000" (1).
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

        If g_strErrMessage = "OK" And sTemp1 <> "" Then

            sTemp = Mid(sTemp1, 17, 4)

        Else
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


        If g_strErrMessage = "OK" And sTemp1 <> "" Then

            sTemp = Mid(sTemp1, 21, 4)
            iHex = GetHexValue(sTemp)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iHex

        Else
            ' Without a reply, the wait time shown is the value last stored in the module table.
            iHex = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime
        End If


        txtRFWait.Text = iHex

        If g_strErrMessage = "OK" And sTemp1 <> "" Then

            ' The version register is only read once the main read has succeeded; otherwise the
            ' stored version is shown.
            ReadVersion(txtVer)

        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If

    End Sub


    Private Sub cmdUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUp.Click

        ' The station counter wraps: up from 255 goes to 1, and down from 1 goes to 255.
        If Val(txtDec.Text) = 255 Then txtDec.Text = 1 : Exit Sub
        txtDec.Text = Val(txtDec.Text) + 1
    End Sub

    Private Sub cmdDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDown.Click

        If Val(txtDec.Text) = 1 Then txtDec.Text = 255 : Exit Sub
        txtDec.Text = Val(txtDec.Text) - 1
    End Sub

    Private Sub txtDec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDec.Leave

        ' On leaving, the station is forced into 1..255. Non-numeric text has Val 0, so it also
        ' becomes 1.
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If

    End Sub

    Private Sub txtDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress

        ' Only the digits 0-9 (codes 48-57) and backspace (8) are accepted; any other key is
        ' replaced by an empty character.
        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.KeyChar = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' The Delete key can still clear a combo that blocks typing. Its text is saved here and put
    ''' back in KeyUp, so the combo keeps one of its listed values.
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

    Private Sub cboBaudRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        ' Blocks every typed character, so the value can only be picked from the list.
        e.KeyChar = ""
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
        e.KeyChar = ""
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
        e.KeyChar = ""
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
        e.KeyChar = ""
    End Sub

    Private Sub txtRFWait_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFWait.KeyPress

        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.KeyChar = ""
            End If
        End If

    End Sub

    Private Sub txtRFWait_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRFWait.LostFocus
        ' Val turns empty or leading-digit text into a number, so "" becomes 0. Values above 65535
        ' are capped to fit one register.
        txtRFWait.Text = Val(txtRFWait.Text)


        If Val(txtRFWait.Text) > 65535 Then txtRFWait.Text = 65535

    End Sub


    Private Sub txtRFGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFGroup.KeyPress

        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.KeyChar = ""
            End If
        End If

    End Sub

    Private Sub txtRFGroup_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRFGroup.LostFocus
        txtRFGroup.Text = Val(txtRFGroup.Text)

        If Val(txtRFGroup.Text) > 65535 Then txtRFGroup.Text = 65535

    End Sub

    Private Sub txtRFID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFID.KeyPress

        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.KeyChar = ""
            End If
        End If

    End Sub

    Private Sub txtRFID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRFID.LostFocus

        ' A Master's ID is only normalised. A Slave's ID is kept in 1..65535, so 0 becomes 1.
        If cboRFModel.Text = "Master" Then

            txtRFID.Text = Val(txtRFID.Text)

        Else

            txtRFID.Text = Val(txtRFID.Text)

            If txtRFID.Text = "0" Then txtRFID.Text = 1

            If Val(txtRFID.Text) > 65535 Then txtRFID.Text = 65535

        End If

    End Sub

    Private Sub txtRFPower_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFPower.KeyPress

        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.KeyChar = ""
            End If
        End If

    End Sub

    Private Sub txtRFPower_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRFPower.LostFocus

        txtRFPower.Text = Val(txtRFPower.Text)

        ' Power is capped at 6, channel at 200 and sync time at 3600. None of these has a lower
        ' limit other than Val turning empty text into 0.
        If Val(txtRFPower.Text) > 6 Then txtRFPower.Text = 6

    End Sub

    Private Sub txtRFChannel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFChannel.KeyPress

        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.KeyChar = ""
            End If
        End If

    End Sub

    Private Sub txtRFChannel_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRFChannel.LostFocus

        txtRFChannel.Text = Val(txtRFChannel.Text)
        If Val(txtRFChannel.Text) > 200 Then txtRFChannel.Text = 200

    End Sub

    Private Sub txtRFSyncTime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFSyncTime.KeyPress

        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.KeyChar = ""
            End If
        End If

    End Sub

    Private Sub txtRFSyncTime_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRFSyncTime.LostFocus

        txtRFSyncTime.Text = Val(txtRFSyncTime.Text)

        If Val(txtRFSyncTime.Text) > 3600 Then txtRFSyncTime.Text = 3600

    End Sub

    Private Sub cboRFModel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboRFModel.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Switching to Master saves the current ID, shows 0 and locks the box. Switching back restores
    ''' the saved ID, using 1 if none was saved.
    ''' </summary>
    Private Sub cboRFModel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRFModel.TextChanged

        If m_flgExitTextChanged Then Exit Sub

        If cboRFModel.Text = "Master" Then
            txtRFID.Enabled = False
            m_iPreRFID = Val(txtRFID.Text)
            txtRFID.Text = 0
            lblRFRange2.Visible = False
        Else
            txtRFID.Enabled = True
            If m_iPreRFID = 0 Then m_iPreRFID = 1
            txtRFID.Text = m_iPreRFID
            lblRFRange2.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Each poll runs DisplayDIDO, then acts on g_strErrMessage. After a recovery it re-reads both
    ''' the comm and RF settings once, because the status bar is no longer "Polling". Finally it
    ''' adapts the timer interval to how long the tick took.
    ''' </summary>
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick

        Dim lStartTime As Long, lEndTime As Long, lProcessTime As Long

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If g_flgReloadFrom Then

            ' Re-runs Load, which jumps straight to its parsing and reads because g_flgReloadFrom
            ' is still True. The flag is cleared only afterwards.
            ModbusModuleForm_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                ClearRFSettings()
                Exit Sub
            End If

        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then TimerSearch.Enabled = False : Exit Sub

        ' Ticks / 10000 converts 100 ns ticks to milliseconds.
        lStartTime = Int(Now.Ticks / 10000)

        If g_flgQueryDIDO Then DisplayDIDO()

        ' DisplayDIDO may have disabled the timer, for example after a disconnect. In that case
        ' nothing else runs this tick.
        If Not TimerSearch.Enabled Then Exit Sub


        ' This message is cleared back to "OK" and the tick ends without polling.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub

        ElseIf g_strErrMessage = "OK" Then

            ' A status other than "Polling" means the last poll failed or was not read yet; the
            ' full settings are read again before polling resumes.
            If frmMainMDI.Status4.Text <> "Polling" Then
                System.Threading.Thread.Sleep(Delay(g_iBaudRate))
                ReadModuleCommParameters(g_SelectedNode.Text)

                System.Threading.Thread.Sleep(Delay(g_iBaudRate))
                ReadRFSettings(False)
            End If


            frmMainMDI.Status4.Text = "Polling"

        ElseIf g_strErrMessage = "Mismatched module" Then

            ' A module of the wrong type blanks the RF fields only in update mode; in both modes
            ' the status bar shows the message.
            If g_flgUpdate Then ClearRFSettings()
            frmMainMDI.Status4.Text = g_strErrMessage
        Else

            ClearRFSettings()

        End If

        On Error Resume Next

        lEndTime = Int(Now.Ticks / 10000)
        ' If the interval drifts more than 50 ms from elapsed time + 50, it is reset to elapsed +
        ' 150. For example, a 300 ms tick with a 100 ms interval gives 350, a gap of 250, so the
        ' new interval is 450.
        lProcessTime = lEndTime - lStartTime + 50
        If Math.Abs(TimerSearch.Interval - lProcessTime) > 50 Then
            TimerSearch.Interval = lProcessTime + 100
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds a module type string from an 8-hex-character reply and compares it with
    ''' g_sModuleType. The first four characters are kept as they are, and the next two bytes become
    ''' characters, with a zero byte dropped. For example, "12344100" gives "1234A".
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim iHex1 As Integer, iHex2 As Integer
        Dim sAsc1 As String, sAsc2 As String
        Dim sTemp As String, sModuleType As String
        sTemp = Mid(sRet, 1, 4)
        sAsc1 = Mid(sRet, 5, 2)
        sAsc2 = Mid(sRet, 7, 2)

        iHex1 = Val("&H" & sAsc1)
        iHex2 = Val("&H" & sAsc2)

        If iHex1 = 0 Then
            sAsc1 = ""
        Else
            sAsc1 = Chr(iHex1)
        End If

        If iHex2 = 0 Then
            sAsc2 = ""
        Else
            sAsc2 = Chr(iHex2)
        End If

        sModuleType = sTemp & sAsc1 & sAsc2

        If g_sModuleType = sModuleType Then

            IsModuleMatched = True

        Else

            IsModuleMatched = False

        End If

    End Function


    ''' <summary>
    ''' Confirms that the polled module is still the expected type. For a non-zero station, it also
    ''' confirms that the module's parity and stop bits match the port settings. Only a type
    ''' mismatch marks the module "Disconnected" and blanks the RF fields.
    ''' </summary>
    Private Sub DisplayDIDO()
        Dim sTemp As String
        Dim sTemp1 As String = ""
        Dim sTemp2 As String, sTemp3 As String
        Dim flgRet As Boolean
        Dim iIndex As Integer
        Dim sTemp4 As String
        Dim DOValue As Byte
        Dim iTemp As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        iIndex = -1
        On Error Resume Next

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then

            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub

        End If

        ' g_iSignalFrom is set to 1 before the first read of each poll.
        g_iSignalFrom = 1

        flgRet = False : iIndex = -1

        sTemp = "" : sTemp2 = "" : sTemp3 = ""


        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display1"
        If g_sProtocol = "RTU" Then
            ' The type registers are read into the shared g_sModule rather than a local.
            g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)

        Else

            g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)

        End If

        If g_flgStopQuerying Then Exit Sub
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then ComIsDisconnected() : Exit Sub
        ' When a command button was pressed during the read, this poll is dropped and the timer is
        ' re-enabled.
        If g_flgCmdPressing Then g_flgCmdPressing = False : TimerSearch.Enabled = True : Exit Sub

        If IsModuleMatched(g_sModule) Then

            ' At station 0 the type match alone is enough; the port settings are not compared.
            If g_iStation = 0 Then

                flgRet = True
                Exit Sub

            End If


            If g_sProtocol = "RTU" Then
                sTemp3 = Modbus03H_RTU(g_iStation, 302, 2, False)
            ElseIf g_sProtocol = "ASCII" Then
                sTemp3 = Modbus03H_ASCII(g_iStation, 302, 2, False)
            End If

            Thread.Sleep(g_iDelay)
            If g_flgStopQuerying Then Exit Sub

            ' Register 302 gives parity in characters 3-4 and register 303 gives stop bits in
            ' characters 7-8. Each is turned into the same letter or digit used in g_sSettings. A
            ' mismatch ends the poll without clearing anything.
            sTemp2 = Mid(sTemp3, 3, 2)
            If sTemp2 = "00" Then
                sTemp2 = "n"
            ElseIf sTemp2 = "01" Then
                sTemp2 = "o"
            ElseIf sTemp2 = "02" Then
                sTemp2 = "e"

            End If

            If sTemp2 <> Mid(g_sSettings, 1, 1) Then Exit Sub

            sTemp2 = Mid(sTemp3, 7, 2)
            If sTemp2 = "00" Then
                sTemp2 = "1"
            ElseIf sTemp2 = "01" Then
                sTemp2 = "2"

            End If

            If sTemp2 <> Mid(g_sSettings, 5, 1) Then Exit Sub

            flgRet = True
            Exit Sub

        End If

        ' Reached only when the module type did not match; the error message causes the next tick
        ' to blank the RF fields as well.
        g_strErrMessage = "Disconnected"

        ClearRFSettings()


    End Sub


End Class
