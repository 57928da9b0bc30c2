Option Explicit On
Option Infer Off

Public Class frmRFSwitchControl

    ''' <summary>
    ''' Two-character output-option code, "00" for keep and "01" for clear. It comes from the first
    ''' two characters of a register read or from the option buttons, and it is the prefix of every
    ''' four-character value written back to the device.
    ''' </summary>
    Private m_sRFOutputOptions As String
    ''' <summary>
    ''' True only while the load handler does its first read. ReadRFSwitch uses it to close the form
    ''' when that read fails and to skip the success message when it succeeds.
    ''' </summary>
    Private m_flgIsLoading As Boolean

    Private Sub frmRFSwitchControl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmSwitch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The flag brackets the first read so that a failed read at load shows the error and
        ' closes the form, while a good read shows no message.
        m_flgIsLoading = True
        ReadRFSwitch(True, 0)
        m_flgIsLoading = False

        SetLayout()
    End Sub

    ''' <summary>
    ''' Places the controls at fixed pixel positions; the bounds of buttons and options inside a
    ''' group box are relative to that box, not to the form.
    ''' </summary>
    Private Sub SetLayout()
        Me.Height = 217
        Me.Width = 455

        GroupBox5.SetBounds(20, 25, 255, 80)
        GroupBox5.Font = g_fFontA9
        optKeepRFValue.SetBounds(26, 23, 130, 19)
        optKeepRFValue.Font = g_fFontA9
        optClearRFValue.SetBounds(26, 46, 131, 19)
        optClearRFValue.Font = g_fFontA9
        cmdRFRestore.SetBounds(170, 16, 61, 27)
        cmdRFRestore.Font = g_fFontA9
        cmdRFUpdate.SetBounds(170, 44, 61, 27)
        cmdRFUpdate.Font = g_fFontA9

        GroupBox1.SetBounds(292, 25, 135, 80)
        GroupBox1.Font = g_fFontA9
        cmdRFRun.SetBounds(19, 24, 42, 39)
        cmdRFRun.Font = g_fFontA8
        cmdRFStop.SetBounds(74, 24, 42, 39)
        cmdRFStop.Font = g_fFontA8

        cmdExit.SetBounds(190, 132, 64, 28)
        cmdExit.Font = g_fFontA9
    End Sub

    ' 1.Keep output values
    ' 2.Clear output values
    Private Sub ReadRFSwitch(ByVal flgAlarm As Boolean, ByVal iDisplayWhichPart As Integer)
        ' Reads holding register 0 of the station with function 03 and decodes its four-character
        ' text: characters 1–2 give the output option and 3–4 the run state. iDisplayWhichPart 0
        ' applies both parts, 2 only the run state and 1 only the option; flgAlarm decides whether
        ' a failed read is reported.
        Dim strTemp As String = ""

        System.Threading.Thread.Sleep(100)
        ' If the protocol is neither RTU nor ASCII, strTemp stays empty and the read is handled as
        ' a failure.
        If RuleForm.f_sProtocol = "RTU" Then
            strTemp = Modbus03H_RTU(RuleForm.f_iStation, 0, 1, False)
        ElseIf RuleForm.f_sProtocol = "ASCII" Then
            strTemp = Modbus03H_ASCII(RuleForm.f_iStation, 0, 1, False)
        End If

        ' A read counts as good only when the global error text is "OK" and some text came back;
        ' the pause after it gives the device time before the next request.
        If g_strErrMessage = "OK" And strTemp <> "" Then
            System.Threading.Thread.Sleep(500)
        Else
            If flgAlarm Then
                ' At load the form has no valid state to show, so it is closed and disposed. Later
                ' on, both indicators here and on DigitalOutputForm6 show the inactive image and
                ' the other form's tags are cleared.
                If m_flgIsLoading Then
                    MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                    Me.Close()
                    Me.Dispose()
                Else
                    cmdRFRun.Image = Image16.Images.Item(1)
                    cmdRFStop.Image = Image16.Images.Item(1)

                    DigitalOutputForm6.cmdRFRun.Image = Image16.Images.Item(1)
                    DigitalOutputForm6.cmdRFStop.Image = Image16.Images.Item(1)

                    DigitalOutputForm6.cmdRFRun.Tag = 0
                    DigitalOutputForm6.cmdRFStop.Tag = 0

                    MsgBox(g_strErrMessage & "." & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                End If
            End If

            Return
        End If

        If iDisplayWhichPart <> 1 Then
            '------------------------------------------------------------------
            ' Does not check the station bit. (The second digit)
            '------------------------------------------------------------------
            If Mid(strTemp, 3, 2) = "00" Then
                cmdRFStop.Image = Image16.Images.Item(0)
                cmdRFRun.Image = Image16.Images.Item(1)

                cmdRFStop.Tag = 1
                cmdRFRun.Tag = 0

                DigitalOutputForm6.cmdRFStop.Image = Image16.Images.Item(0)
                DigitalOutputForm6.cmdRFRun.Image = Image16.Images.Item(1)

                DigitalOutputForm6.cmdRFStop.Tag = 1
                DigitalOutputForm6.cmdRFRun.Tag = 0

            ElseIf Mid(strTemp, 3, 2) = "01" Then
                cmdRFRun.Image = Image16.Images.Item(0)
                cmdRFStop.Image = Image16.Images.Item(1)

                cmdRFRun.Tag = 1
                cmdRFStop.Tag = 0

                DigitalOutputForm6.cmdRFRun.Image = Image16.Images.Item(0)
                DigitalOutputForm6.cmdRFStop.Image = Image16.Images.Item(1)

                DigitalOutputForm6.cmdRFRun.Tag = 1
                DigitalOutputForm6.cmdRFStop.Tag = 0

            End If

            ' Mode 2 is used by the update button, which needs only the run state and must not
            ' overwrite the user's unsent option choice.
            If iDisplayWhichPart = 2 Then Return
        End If

        ' Characters 1 and 2 select the option; for "0100" the Clear option is checked and
        ' m_sRFOutputOptions becomes "01".
        If Mid(strTemp, 1, 2) = "00" Then
            optKeepRFValue.Checked = True
            m_sRFOutputOptions = "00"
        ElseIf Mid(strTemp, 1, 2) = "01" Then
            optClearRFValue.Checked = True
            m_sRFOutputOptions = "01"
        End If

        ' The information message appears for reads started by buttons, not for the silent first
        ' read.
        If m_flgIsLoading = False Then
            MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")
        End If
    End Sub

    '======================================================================
    'Restore the RF switch condition
    '======================================================================
    Private Sub cmdRFRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFRestore.Click

        Me.Cursor = Cursors.WaitCursor

        ' Rereads the device with alarms on and both parts decoded, which undoes any option change
        ' that was not sent.
        ReadRFSwitch(True, 0)

        Me.Cursor = Cursors.Default

    End Sub

    '======================================================================
    'Update the RF Switch
    '======================================================================
    Private Sub cmdRFUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFUpdate.Click

        Dim strUpdate As String = ""

        Me.Cursor = Cursors.WaitCursor

        ' The option buttons are read first because the partial read below leaves both them and
        ' this field alone.
        If optKeepRFValue.Checked Then
            m_sRFOutputOptions = "00"
        ElseIf optClearRFValue.Checked Then
            m_sRFOutputOptions = "01"
        End If

        ' Reads with alarms off to learn the current run state; the Tag values it leaves pick the
        ' last two characters, so the write keeps the device running or stopped.
        ReadRFSwitch(False, 2)

        If cmdRFStop.Tag = 1 Then
            ' Example: Keep checked with Stop tagged gives "0000"; Clear checked with Run tagged
            ' gives "0101".
            strUpdate = m_sRFOutputOptions & "00"
        ElseIf cmdRFRun.Tag = 1 Then
            strUpdate = m_sRFOutputOptions & "01"
        Else
            ' When neither tag is 1, no run state is known and nothing is written.
            MsgBox(g_strTimeout & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            Return
        End If

        UpdateRFSwitch(strUpdate, g_strUpdateSuccess)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdRFRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFRun.Click

        Dim strUpdate As String = ""

        Me.Cursor = Cursors.WaitCursor

        ' Keeps the stored option and sets the run digits to "01"; with option "00" the write is
        ' "0001". The option comes from the field, not from the buttons, so an unsent option
        ' choice is not written.
        strUpdate = m_sRFOutputOptions & "01"
        UpdateRFSwitch(strUpdate, "OK", "Run")

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdRFStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFStop.Click

        Dim strUpdate As String = ""

        Me.Cursor = Cursors.WaitCursor

        ' Same as Run but with "00" as the run digits, for example "0100" when the stored option
        ' is clear.
        strUpdate = m_sRFOutputOptions & "00"
        UpdateRFSwitch(strUpdate, "OK", "Stop")

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Writes sUpdate to register 0 with function 06 and treats the write as good only when the
    ''' returned text equals sUpdate exactly; an unknown protocol leaves the reply empty and so
    ''' fails. An empty sAction marks a call from the update button, while "Run" or "Stop" marks a
    ''' call from those buttons.
    ''' </summary>
    Private Sub UpdateRFSwitch(ByVal sUpdate As String, ByVal sMessage As String, Optional ByVal sAction As String = "")
        Dim strSwitchTemp As String = ""

        System.Threading.Thread.Sleep(100)
        If RuleForm.f_sProtocol = "RTU" Then
            strSwitchTemp = Modbus06H_RTU(RuleForm.f_iStation, 0, sUpdate, True)
        ElseIf RuleForm.f_sProtocol = "ASCII" Then
            strSwitchTemp = Modbus06H_ASCII(RuleForm.f_iStation, 0, sUpdate, True)
        End If

        If strSwitchTemp <> sUpdate Then

            ' After a failed write the run state is unknown, so both indicators go inactive and
            ' this form's tags are cleared.
            cmdRFRun.Image = Image16.Images.Item(1)
            cmdRFStop.Image = Image16.Images.Item(1)

            cmdRFRun.Tag = 0
            cmdRFStop.Tag = 0

            DigitalOutputForm6.cmdRFRun.Image = Image16.Images.Item(1)
            DigitalOutputForm6.cmdRFStop.Image = Image16.Images.Item(1)

            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")

        Else

            System.Threading.Thread.Sleep(500)

            If sAction = "" Then
                ' After an update-button write, the option choice is copied to DigitalOutputForm6.
                DigitalOutputForm6.optKeepRFValue.Checked = optKeepRFValue.Checked
                DigitalOutputForm6.optClearRFValue.Checked = optClearRFValue.Checked

            Else
                ' Run and Stop wrote the stored option, so the option buttons are reset to match
                ' it in case the user changed them without updating.
                If m_sRFOutputOptions = "00" Then
                    optKeepRFValue.Checked = True
                ElseIf m_sRFOutputOptions = "01" Then
                    optClearRFValue.Checked = True
                End If

                If sAction = "Run" Then
                    cmdRFRun.Image = Image16.Images.Item(0)
                    cmdRFStop.Image = Image16.Images.Item(1)

                    DigitalOutputForm6.cmdRFRun.Image = Image16.Images.Item(0)
                    DigitalOutputForm6.cmdRFStop.Image = Image16.Images.Item(1)

                    ' The tags on DigitalOutputForm6 are set to match the run state just written.
                    DigitalOutputForm6.cmdRFRun.Tag = 1
                    DigitalOutputForm6.cmdRFStop.Tag = 0
                ElseIf sAction = "Stop" Then
                    cmdRFRun.Image = Image16.Images.Item(1)
                    cmdRFStop.Image = Image16.Images.Item(0)

                    DigitalOutputForm6.cmdRFRun.Image = Image16.Images.Item(1)
                    DigitalOutputForm6.cmdRFStop.Image = Image16.Images.Item(0)

                    DigitalOutputForm6.cmdRFRun.Tag = 0
                    DigitalOutputForm6.cmdRFStop.Tag = 1
                End If
            End If

            ' sMessage is the caller's text: g_strUpdateSuccess for updates and "OK" for Run and
            ' Stop.
            MsgBox(sMessage & Space(6), MsgBoxStyle.Information, "DRADETO")

        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click

        ' Dispose both closes the form and frees it.
        Me.Dispose()

    End Sub

End Class
