' Handles the RF page of a digital output form: buttons that read and write a device's RF switch,
' control mode and button-control registers over the serial port, using Modbus function 03H to
' read and 06H to write, in RTU or ASCII framing chosen by g_sProtocol. Each write handler builds
' a four-character hex value from the radio buttons and sends it. An echo that differs from the
' value is handled as a timeout; a matching echo triggers a readback, so the radios, Run/Stop
' images and Restore/Update buttons show what the device now holds. Read routines stop early while
' g_strErrMessage is not "OK". When the error is the COM-disconnected text, they remove the
' selected module's tree nodes. Radio click handlers compare the checked state with the last value
' read, so Restore and Update are enabled only while the radios differ from the device.
Option Strict Off
Option Explicit On
Partial Public Class DigitalOutputForm6
    Inherits System.Windows.Forms.Form

#Region "RF"
    ''' <summary>
    ''' Opens RuleForm modally with the current link settings. The display and search timers are off
    ''' while it is open, and they are restarted only after the cursor is reset and a pause of
    ''' Delay(g_iBaudRate).
    ''' </summary>
    Private Sub cmdRFSettingsClick()
        ' Every handler and read routine in this region returns at once when g_sGartatiaKey holds
        ' this literal.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' After an earlier communication error g_strErrMessage is not "OK". In that case the
        ' dialog is not opened; a localized warning appears after a one-second pause and the
        ' cursor is reset.
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(1000)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
        Else
            frmMainMDI.TimerDisplay.Enabled = False
            Me.TimerSearch.Enabled = False
            g_flgRedo = True
            RuleForm.f_sProtocol = g_sProtocol
            RuleForm.f_iBaudRate = g_iBaudRate
            RuleForm.f_iStation = g_iStation
            RuleForm.f_sSettings = g_sSettings
            RuleForm.f_sForm = ""
            RuleForm.ShowDialog()

            Me.Cursor = Cursors.Default
            System.Threading.Thread.Sleep(Delay(g_iBaudRate))
            Me.TimerSearch.Enabled = True
            frmMainMDI.TimerDisplay.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' All five more-info buttons share one handler. ReadRFControlMode enables them only after
    ''' reading special mode "3333".
    ''' </summary>
    Private Sub btnRFMoreInfo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFMoreInfo1.Click
        btnRFMoreInfoClick()
    End Sub
    Private Sub btnRFMoreInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFMoreInfo2.Click
        btnRFMoreInfoClick()
    End Sub
    Private Sub btnRFMoreInfo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFMoreInfo3.Click
        btnRFMoreInfoClick()
    End Sub
    Private Sub btnRFMoreInfo4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFMoreInfo4.Click
        btnRFMoreInfoClick()
    End Sub
    Private Sub btnRFMoreInfo5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFMoreInfo5.Click
        btnRFMoreInfoClick()
    End Sub
    ''' <summary>
    ''' Uses the same guard and timer handling as cmdRFSettingsClick, but passes the settings to
    ''' frmSMFlag and does not set g_flgRedo.
    ''' </summary>
    Private Sub btnRFMoreInfoClick()
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(1000)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
        Else
            frmMainMDI.TimerDisplay.Enabled = False
            Me.TimerSearch.Enabled = False

            frmSMFlag.f_sProtocol = g_sProtocol
            frmSMFlag.f_iBaudRate = g_iBaudRate
            frmSMFlag.f_iStation = g_iStation
            frmSMFlag.f_sSettings = g_sSettings
            frmSMFlag.ShowDialog()

            Me.Cursor = Cursors.Default
            System.Threading.Thread.Sleep(Delay(g_iBaudRate))
            Me.TimerSearch.Enabled = True
            frmMainMDI.TimerDisplay.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Discards any pending serial data, then rereads register 0 to redisplay both the run state
    ''' and the keep/clear option. SettingParams runs after the read whatever its outcome.
    ''' </summary>
    Private Sub cmdRFRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFRestore.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' With On Error Resume Next, a failing discard sets Err instead of throwing. A nonzero
        ' Err.Number is taken as a lost port: the disconnected text is stored in g_strErrMessage
        ' and ComIsDisconnected is called.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected


            ComIsDisconnected()
            Exit Sub

        End If

        ' m_flgReadHigh makes ReadRFSwitch also apply the option pair and disable Restore and
        ' Update. ReadRFSwitch(True, True) shows an error box on failure and an information box on
        ' success.
        m_flgReadHigh = True
        Call ReadRFSwitch(True, True)

        SettingParams(Me.TimerSearch)
    End Sub
    Private Sub cmdRFUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFUpdate.Click
        Dim sUpdate As String


        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        sUpdate = ""
        ' If neither radio is checked, m_sRFOutputOptions keeps its previous value.
        If optKeepRFValue.Checked Then
            m_sRFOutputOptions = "00"
        ElseIf optClearRFValue.Checked Then
            m_sRFOutputOptions = "01"
        End If
        ' Register 0 is written as two hex pairs: the keep (00) or clear (01) option, then the run
        ' state taken from whichever of Stop or Run has Tag 1. For example, Clear checked with Run
        ' active gives "01" & "01" = "0101".
        If cmdRFStop.Tag = 1 Then
            sUpdate = m_sRFOutputOptions & "00"
        ElseIf cmdRFRun.Tag = 1 Then
            sUpdate = m_sRFOutputOptions & "01"
        End If

        m_flgReadHigh = True
        Call UpdateRFSwitch(sUpdate, g_strUpdateSuccess)
    End Sub

    ''' <summary>
    ''' Clicking Run while the device already reports run (Tag 1) does nothing. Otherwise the
    ''' current option pair is sent with "01"; for example, Keep gives "0001". m_flgReadHigh is
    ''' False, so the readback updates only the Run/Stop images and tags, and any unsaved keep/clear
    ''' change stays on screen.
    ''' </summary>
    Private Sub cmdRFRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFRun.Click
        Dim sUpdate As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If cmdRFRun.Tag = 1 Then
            Exit Sub
        End If

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        sUpdate = ""

        m_flgReadHigh = False
        sUpdate = m_sRFOutputOptions & "01"
        Call UpdateRFSwitch(sUpdate, "OK")
    End Sub

    ''' <summary>
    ''' Mirrors cmdRFRun_Click with run-state pair "00". For example, Clear as the stored option
    ''' gives "0100".
    ''' </summary>
    Private Sub cmdRFStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFStop.Click
        Dim sUpdate As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If cmdRFStop.Tag = 1 Then
            Exit Sub
        End If

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        sUpdate = ""
        m_flgReadHigh = False
        sUpdate = m_sRFOutputOptions & "00"
        Call UpdateRFSwitch(sUpdate, "OK")
    End Sub

    ''' <summary>
    ''' Writes sUpdate to register 0 with function 06H and expects the device to echo the written
    ''' value. Any other response goes through ClearDIDOForTimeout and SettingForTimeout.
    ''' </summary>
    Private Sub UpdateRFSwitch(ByVal sUpdate As String, ByVal sMessage As String)
        Dim sResponse As String

        sResponse = ""

        Threading.Thread.Sleep(100)
        If g_sProtocol = "RTU" Then
            sResponse = Modbus06H_RTU(g_iStation, 0, sUpdate, True)
        ElseIf g_sProtocol = "ASCII" Then
            sResponse = Modbus06H_ASCII(g_iStation, 0, sUpdate, True)
        End If

        ' The disconnected check comes before the echo comparison, so a lost port removes the
        ' module's nodes and shows only the port message, not the timeout handling.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub

        End If

        If sResponse <> sUpdate Then
            Call ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + _
                                MsgBoxStyle.OkOnly, Me.TimerSearch, True)
        Else
            ' After a confirmed write the routine waits one second and rereads silently on failure
            ' but with the success box. TimerSearch is restarted here directly.
            System.Threading.Thread.Sleep(1000)
            Me.Cursor = Cursors.Default

            g_iSignalFrom = 1
            g_flgCmdPressing = False
            Call ReadRFSwitch(False, True)

            TimerSearch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Reads one register at address 0. flgAlarm decides whether a failed read sets both buttons to
    ''' image 5 and shows the error; flgMsgBox decides whether a successful read shows the localized
    ''' information box.
    ''' </summary>
    Private Sub ReadRFSwitch(ByVal flgAlarm As Boolean, ByVal flgMsgBox As Boolean)

        Dim sResponse As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If g_strErrMessage <> "OK" Then Exit Sub

        sResponse = ""
        Threading.Thread.Sleep(100)
        If g_sProtocol = "RTU" Then
            sResponse = Modbus03H_RTU(g_iStation, 0, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            sResponse = Modbus03H_ASCII(g_iStation, 0, 1, False)
        End If

        ' A read counts as good only when g_strErrMessage is "OK" and the response is nonempty. A
        ' good read is followed by a 500 ms pause.
        If g_strErrMessage = "OK" And sResponse <> "" Then
            Threading.Thread.Sleep(500)
        Else

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If


            If flgAlarm Then
                cmdRFRun.Image = frmMainMDI.Image16.Images.Item(5)
                cmdRFStop.Image = frmMainMDI.Image16.Images.Item(5)
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If


            Exit Sub

        End If

        ' The response is split into pairs: characters 3–4 give the run state, characters 1–2 the
        ' keep/clear option. For "0100", the "00" marks Stop active (image 4, Tag 1) and Run
        ' inactive (image 5, Tag 0). Any other pair leaves the images and tags unchanged, and the
        ' Run, Stop and Update handlers depend on those tags.
        If Mid(sResponse, 3, 2) = "00" Then
            cmdRFStop.Image = frmMainMDI.Image16.Images.Item(4)
            cmdRFRun.Image = frmMainMDI.Image16.Images.Item(5)
            cmdRFStop.Tag = 1
            cmdRFRun.Tag = 0
        ElseIf Mid(sResponse, 3, 2) = "01" Then
            cmdRFRun.Image = frmMainMDI.Image16.Images.Item(4)
            cmdRFStop.Image = frmMainMDI.Image16.Images.Item(5)
            cmdRFRun.Tag = 1
            cmdRFStop.Tag = 0
        End If

        ' In the same "0100" example, pair "01" checks Clear and sets m_flgKeepValue False.
        ' Restore and Update are then disabled because the radios match the device.
        If m_flgReadHigh Then
            If Mid(sResponse, 1, 2) = "00" Then
                m_flgKeepValue = True
                optKeepRFValue.Checked = True
                m_sRFOutputOptions = "00"
            ElseIf Mid(sResponse, 1, 2) = "01" Then
                m_flgKeepValue = False
                optClearRFValue.Checked = True
                m_sRFOutputOptions = "01"
            End If
            cmdRFRestore.Enabled = False
            cmdRFUpdate.Enabled = False
        End If

        If flgMsgBox Then
            MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")
        End If
    End Sub



    ''' <summary>
    ''' Enables Restore and Update only when the clicked radio differs from the last value read. For
    ''' example, with m_flgKeepValue True, clicking Keep disables both buttons and clicking Clear
    ''' enables them.
    ''' </summary>
    Private Sub optKeepRFValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optKeepRFValue.Click
        If optKeepRFValue.Checked = m_flgKeepValue Then
            cmdRFRestore.Enabled = False
            cmdRFUpdate.Enabled = False
        Else
            cmdRFRestore.Enabled = True
            cmdRFUpdate.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of optKeepRFValue_Click: Clear matches the device when m_flgKeepValue is False.
    ''' </summary>
    Private Sub optClearRFValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optClearRFValue.Click
        If optClearRFValue.Checked = (Not m_flgKeepValue) Then
            cmdRFRestore.Enabled = False
            cmdRFUpdate.Enabled = False
        Else
            cmdRFRestore.Enabled = True
            cmdRFUpdate.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same pattern for the control-mode radios, compared against m_flgLogicalGateMode as
    ''' set by ReadRFControlMode.
    ''' </summary>
    Private Sub optLogicalGate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLogicalGate.Click
        If optLogicalGate.Checked = m_flgLogicalGateMode Then
            cmdRFControlModeRestore.Enabled = False
            cmdRFControlModeUpdate.Enabled = False
        Else
            cmdRFControlModeRestore.Enabled = True
            cmdRFControlModeUpdate.Enabled = True
        End If
    End Sub

    Private Sub optSpecial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSpecial.Click
        If optSpecial.Checked = (Not m_flgLogicalGateMode) Then
            cmdRFControlModeRestore.Enabled = False
            cmdRFControlModeUpdate.Enabled = False
        Else
            cmdRFControlModeRestore.Enabled = True
            cmdRFControlModeUpdate.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Discards serial buffers, then rereads register 65533 with both the error and success boxes
    ''' enabled.
    ''' </summary>
    Private Sub cmdRFControlModeRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFControlModeRestore.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected

            ComIsDisconnected()
            Exit Sub
        End If

        Call ReadRFControlMode(True, True)

        SettingParams(Me.TimerSearch)
    End Sub

    ''' <summary>
    ''' Follows the read steps of ReadRFSwitch on register 65533, but a failure changes no images
    ''' and a good read is followed by only 100 ms.
    ''' </summary>
    Private Sub ReadRFControlMode(ByVal flgAlarm As Boolean, ByVal flgMsgBox As Boolean)
        Dim sResponse As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If g_strErrMessage <> "OK" Then Exit Sub

        sResponse = ""

        System.Threading.Thread.Sleep(100)
        If g_sProtocol = "RTU" Then
            sResponse = Modbus03H_RTU(g_iStation, 65533, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            sResponse = Modbus03H_ASCII(g_iStation, 65533, 1, False)
        End If

        If g_strErrMessage = "OK" And sResponse <> "" Then
            System.Threading.Thread.Sleep(100)
        Else

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If


            If flgAlarm Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If

            Exit Sub
        End If


        ' Control mode is register 65533: "0000" is logical gate, "3333" is special. The five
        ' more-info buttons are usable only in special mode. Any other reply leaves the radios and
        ' the flag as they were, but Restore and Update are still disabled below.
        If sResponse = "0000" Then
            m_flgLogicalGateMode = True
            optLogicalGate.Checked = True
            m_sRFModeOptions = "00"
            Me.btnRFMoreInfo1.Enabled = False
            Me.btnRFMoreInfo2.Enabled = False
            Me.btnRFMoreInfo3.Enabled = False
            Me.btnRFMoreInfo4.Enabled = False
            Me.btnRFMoreInfo5.Enabled = False

        ElseIf sResponse = "3333" Then
            m_flgLogicalGateMode = False
            optSpecial.Checked = True
            m_sRFModeOptions = "01"
            Me.btnRFMoreInfo1.Enabled = True
            Me.btnRFMoreInfo2.Enabled = True
            Me.btnRFMoreInfo3.Enabled = True
            Me.btnRFMoreInfo4.Enabled = True
            Me.btnRFMoreInfo5.Enabled = True
        End If

        cmdRFControlModeRestore.Enabled = False
        cmdRFControlModeUpdate.Enabled = False

        If flgMsgBox Then
            MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")
        End If
    End Sub

    ''' <summary>
    ''' Maps the radios to "0000" or "3333". If neither is checked, sUpdate stays as initialised and
    ''' is still sent.
    ''' </summary>
    Private Sub cmdRFControlModeUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFControlModeUpdate.Click
        Dim sUpdate As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        sUpdate = ""
        If optLogicalGate.Checked Then
            sUpdate = "0000"

        ElseIf optSpecial.Checked Then
            sUpdate = "3333"
        End If
        Call UpdateRFControlMode(sUpdate, g_strUpdateSuccess, 65533)
    End Sub

    ''' <summary>
    ''' Writes sUpdate to iAddr and checks the echo as UpdateRFSwitch does. After a match it waits
    ''' 1.5 s and rereads silently, so the radios and more-info buttons are refreshed before
    ''' SettingForUpdateOK shows sMessage.
    ''' </summary>
    Private Sub UpdateRFControlMode(ByVal sUpdate As String, ByVal sMessage As String, ByVal iAddr As Integer)
        Dim sResponse As String
        sResponse = ""

        System.Threading.Thread.Sleep(100)
        If g_sProtocol = "RTU" Then
            sResponse = Modbus06H_RTU(g_iStation, iAddr, sUpdate, True)
        ElseIf g_sProtocol = "ASCII" Then
            sResponse = Modbus06H_ASCII(g_iStation, iAddr, sUpdate, True)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If

        If sResponse <> sUpdate Then
            Call ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + _
                                MsgBoxStyle.OkOnly, Me.TimerSearch, True)
        Else
            System.Threading.Thread.Sleep(1500)

            Call ReadRFControlMode(False, False)
            SettingForUpdateOK(sMessage, MsgBoxStyle.Information + _
                                MsgBoxStyle.OkOnly, Me.TimerSearch, True)
        End If
    End Sub

    ''' <summary>
    ''' Discards serial buffers, then rereads register 65531 with both the error and success boxes
    ''' enabled.
    ''' </summary>
    Private Sub cmdRFButtonRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFButtonRestore.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected

            ComIsDisconnected()
            Exit Sub
        End If

        Call ReadRFButtonControl(True, True)

        SettingParams(Me.TimerSearch)
    End Sub

    ''' <summary>
    ''' Reads register 65531: "0000" checks optRunWithButton and "0055" checks optRunWithoutButton,
    ''' and any other reply changes nothing. Unlike the other read routines, it does not alter any
    ''' Restore or Update enablement.
    ''' </summary>
    Private Sub ReadRFButtonControl(ByVal flgAlarm As Boolean, ByVal flgMsgBox As Boolean)

        Dim sResponse As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        If g_strErrMessage <> "OK" Then Exit Sub

        sResponse = ""
        Threading.Thread.Sleep(100)
        If g_sProtocol = "RTU" Then
            sResponse = Modbus03H_RTU(g_iStation, 65531, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            sResponse = Modbus03H_ASCII(g_iStation, 65531, 1, False)
        End If

        If g_strErrMessage = "OK" And sResponse <> "" Then
            System.Threading.Thread.Sleep(100)
        Else

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If


            If flgAlarm Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If

            Exit Sub
        End If

        If sResponse = "0000" Then
            optRunWithButton.Checked = True
        ElseIf sResponse = "0055" Then
            optRunWithoutButton.Checked = True
        End If

        If flgMsgBox Then
            MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")
        End If
    End Sub

    ''' <summary>
    ''' Repeats the write, echo-check and readback steps of UpdateRFControlMode inline, fixed to
    ''' register 65531 and g_strUpdateSuccess.
    ''' </summary>
    Private Sub cmdRFButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFButtonUpdate.Click
        Dim sUpdate As String
        Dim sResponse As String
        Dim iOffset As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        sUpdate = ""
        If optRunWithButton.Checked Then
            sUpdate = "0000"
        ElseIf optRunWithoutButton.Checked Then
            sUpdate = "0055"
        End If

        sResponse = ""
        iOffset = 65531
        System.Threading.Thread.Sleep(100)
        If g_sProtocol = "RTU" Then
            sResponse = Modbus06H_RTU(g_iStation, iOffset, sUpdate, True)
        ElseIf g_sProtocol = "ASCII" Then
            sResponse = Modbus06H_ASCII(g_iStation, iOffset, sUpdate, True)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If

        If sResponse <> sUpdate Then
            Call ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + _
                                MsgBoxStyle.OkOnly, Me.TimerSearch, True)
        Else
            System.Threading.Thread.Sleep(1500)

            Call ReadRFButtonControl(False, False)
            SettingForUpdateOK(g_strUpdateSuccess, MsgBoxStyle.Information + _
                                MsgBoxStyle.OkOnly, Me.TimerSearch, True)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Swallows every key (Chr(0)) unless g_flgUpdate is True. Then lowercase a–f (97–102) become
    ''' uppercase by subtracting 32, so 'c' (99) becomes 'C' (67). Other codes of 97 or more, such
    ''' as 'g' (103), are swallowed, and codes below 97 pass unchanged.
    ''' </summary>
    Private Sub txtIDCode1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIDCode1.KeyPress
        If g_flgUpdate = False Then
            e.KeyChar = Chr(0)
        Else
            If Asc(e.KeyChar) >= 97 Then
                If Asc(e.KeyChar) <= 102 Then
                    e.KeyChar = Chr(Asc(e.KeyChar) - 32)
                Else
                    e.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub
End Class
