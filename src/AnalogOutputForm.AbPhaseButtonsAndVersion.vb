' Eight click handlers load a force request into the shared frmForceAOMDI dialog and open it, and
' one routine reads a module's version over Modbus. Each handler checks the shared status
' g_strErrMessage first. If it is not "OK", the handler only shows a warning. Otherwise it sets
' the dialog's tag, index, value, range, register address, station and protocol, shows the dialog
' modally, then turns TimerSearch on. ReadVersion picks the RTU or ASCII read from g_sProtocol,
' stores the version in the global module table and copies it into the given text box.
Option Strict Off
Option Explicit On
Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

#Region "AQ 0 - 3 of RTU AB, Adjust and Force"

    ''' <summary>
    ''' Uses index 33 and register 1457 with a range of 0 to 4000. The other two ABA handlers differ
    ''' only in the text box, tag, index (34, 35) and address (1458, 1459), each one step higher.
    ''' </summary>
    Private Sub cmdAQ1ABA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ1ABA.Click
        Me.Cursor = Cursors.WaitCursor

        ' The status is the one left by the last communication call. Any text other than exactly
        ' "OK" blocks the force.
        If g_strErrMessage <> "OK" Then

            ' Pauses 10 ms before the warning. The wait cursor stays on until the message box is
            ' closed.
            Call System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
        Else

            ' Every field is assigned on each click because all eight handlers share one dialog
            ' instance. A field skipped here would keep the previous handler's value.
            frmForceAOMDI.f_strForm = "1038"
            frmForceAOMDI.f_sTag = "AB-Phase 1"
            frmForceAOMDI.f_iIndex = 33
            ' Val reads only the leading number, so "12abc" gives 12 and an empty box gives 0. The
            ' value is not checked against the range here.
            frmForceAOMDI.f_iValue = Val(txtAQ1ABA.Text)
            ' This handler sets f_iMinValue to 0, so no minimum left by an earlier force handler
            ' is kept.
            frmForceAOMDI.f_iMinValue = 0
            frmForceAOMDI.f_iMaxValue = 4000
            frmForceAOMDI.f_iAddr = 1457
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            ' ShowDialog blocks until the dialog closes, so the cursor reset and timer start below
            ' run only after the user is done.
            frmForceAOMDI.ShowDialog()

            Me.Cursor = Cursors.Default

            ' TimerSearch is turned on only in this branch. The error branch leaves the timer as
            ' it was.
            TimerSearch.Enabled = True

        End If

    End Sub

    Private Sub cmdAQ2ABA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ2ABA.Click
        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then

            Call System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
        Else

            frmForceAOMDI.f_strForm = "1038"
            frmForceAOMDI.f_sTag = "AB-Phase 2"
            frmForceAOMDI.f_iIndex = 34
            frmForceAOMDI.f_iValue = Val(txtAQ2ABA.Text)
            frmForceAOMDI.f_iMinValue = 0
            frmForceAOMDI.f_iMaxValue = 4000
            frmForceAOMDI.f_iAddr = 1458
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            frmForceAOMDI.ShowDialog()

            Me.Cursor = Cursors.Default

            TimerSearch.Enabled = True

        End If

    End Sub

    Private Sub cmdAQ3ABA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ3ABA.Click
        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then

            Call System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
        Else

            frmForceAOMDI.f_strForm = "1038"
            frmForceAOMDI.f_sTag = "AB-Phase 3"
            frmForceAOMDI.f_iIndex = 35
            frmForceAOMDI.f_iValue = Val(txtAQ3ABA.Text)
            frmForceAOMDI.f_iMinValue = 0
            frmForceAOMDI.f_iMaxValue = 4000
            frmForceAOMDI.f_iAddr = 1459
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            frmForceAOMDI.ShowDialog()

            Me.Cursor = Cursors.Default

            TimerSearch.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' This handler is wired to AqAbfButton0, not to a control named after the method. The ABF
    ''' handlers use indices 36 to 39 and registers 1472 to 1475.
    ''' </summary>
    Private Sub cmdAQ0ABF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AqAbfButton0.Click
        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then

            Call System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
        Else

            frmForceAOMDI.f_strForm = "1038"
            frmForceAOMDI.f_sTag = "AB-Phase 0"
            frmForceAOMDI.f_iIndex = 36
            frmForceAOMDI.f_iValue = Val(txtAQ0ABF.Text)
            ' ABF values have their own range of 10 to 10000, so 5 falls below the minimum while
            ' 10 is allowed.
            frmForceAOMDI.f_iMinValue = 10
            frmForceAOMDI.f_iMaxValue = 10000
            frmForceAOMDI.f_iAddr = 1472
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            frmForceAOMDI.ShowDialog()

            Me.Cursor = Cursors.Default

            TimerSearch.Enabled = True

        End If

    End Sub

    Private Sub cmdAQ1ABF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AqAbfButton1.Click
        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then

            Call System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
        Else

            frmForceAOMDI.f_strForm = "1038"
            ' The tag repeats the ABA phase 1 text. Only the index (37 against 33) and the address
            ' (1473 against 1457) tell the two requests apart.
            frmForceAOMDI.f_sTag = "AB-Phase 1"
            frmForceAOMDI.f_iIndex = 37
            frmForceAOMDI.f_iValue = Val(txtAQ1ABF.Text)
            frmForceAOMDI.f_iMinValue = 10
            frmForceAOMDI.f_iMaxValue = 10000
            frmForceAOMDI.f_iAddr = 1473
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            frmForceAOMDI.ShowDialog()

            Me.Cursor = Cursors.Default

            TimerSearch.Enabled = True

        End If

    End Sub

    Private Sub cmdAQ2ABF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AqAbfButton2.Click
        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then

            Call System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
        Else

            frmForceAOMDI.f_strForm = "1038"
            frmForceAOMDI.f_sTag = "AB-Phase 2"
            frmForceAOMDI.f_iIndex = 38
            frmForceAOMDI.f_iValue = Val(txtAQ2ABF.Text)
            frmForceAOMDI.f_iMinValue = 10
            frmForceAOMDI.f_iMaxValue = 10000
            frmForceAOMDI.f_iAddr = 1474
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            frmForceAOMDI.ShowDialog()

            Me.Cursor = Cursors.Default

            TimerSearch.Enabled = True

        End If

    End Sub

    Private Sub cmdAQ3ABF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AqAbfButton3.Click
        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then

            Call System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
        Else

            frmForceAOMDI.f_strForm = "1038"
            frmForceAOMDI.f_sTag = "AB-Phase 3"
            frmForceAOMDI.f_iIndex = 39
            frmForceAOMDI.f_iValue = Val(txtAQ3ABF.Text)
            frmForceAOMDI.f_iMinValue = 10
            frmForceAOMDI.f_iMaxValue = 10000
            frmForceAOMDI.f_iAddr = 1475
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            frmForceAOMDI.ShowDialog()

            Me.Cursor = Cursors.Default

            TimerSearch.Enabled = True

        End If

    End Sub

#End Region

#Region "Read Version"

    ''' <summary>
    ''' Writes into the global module entry chosen by g_iModuleIndex and g_iModInfoIndex, so those
    ''' indices must point at the target module before the call.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As System.Windows.Forms.TextBox)
        Dim strValue As String
        Dim strTemp1 As String = ""
        Dim strTemp2 As String = ""

        ' The log label is characters 2 to 5 of the group box caption followed by "ReadVersion".
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadVersion"
        If g_sProtocol = "RTU" Then
            ' Reads one holding register starting at address 212 from the current station.
            strValue = Modbus03H_RTU(g_iStation, 212, 1, False)
        Else
            strValue = Modbus03H_ASCII(g_iStation, 212, 1, False)
        End If

        ' Both an "OK" status and a non-empty reply are needed before the stored version is
        ' replaced.
        If g_strErrMessage = "OK" And strValue <> "" Then

            ' The first two and next two characters are joined with a dot, so a reply "0105" is
            ' stored as "01.05".
            strTemp1 = Mid(strValue, 1, 2)
            strTemp2 = Mid(strValue, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = strTemp1 + "." + strTemp2
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then

            Call ComIsDisconnected()
        End If

        ' The text box always shows the stored entry. After a failed read it shows whatever
        ' version was stored before, or an empty box if none was.
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer

    End Sub

#End Region
End Class
