' Each button handler here edits one analog-output parameter through the shared modal dialog
' frmForceAOMDI, and ReadVersion reads the module's firmware version over Modbus. A handler first
' checks the global g_strErrMessage; if it is not "OK", it shows a localized warning and stops.
' Otherwise it loads the dialog's public fields with the channel's settings: tag, index, current
' value from the matching text box, allowed range, register address, station and protocol. It then
' shows the dialog, restores the cursor and re-enables TimerSearch. ReadVersion stores the version
' in the shared module table and copies it into the given text box.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Math

Partial Public Class ModuleSettingsForm4
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setpoint handlers for AQ4 and AQ5 accept 10 to 10000 and use index 20 or 21 with address
    ''' 1428 or 1429, so index and address rise together by one per channel.
    ''' </summary>
    Private Sub cmdAQ4PF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ4PF.Click

        ' The wait cursor is set before the error check, and each branch resets it to Default
        ' itself, since there is no Finally block.
        Me.Cursor = Cursors.WaitCursor

        ' Any value other than the exact string "OK", including a message left over from an
        ' earlier failed transfer, blocks the dialog for this click.
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            ' Space(6) adds six trailing blanks to the localized text before it is shown.
            Call MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            Me.Cursor = Cursors.Default
        Else
            ' The dialog receives its channel settings only through these fields, so each one must
            ' be assigned before ShowDialog. A field left unset would keep whatever the previous
            ' handler wrote.
            frmForceAOMDI.f_strForm = "1026"
            frmForceAOMDI.f_sTag = "AQ4"
            frmForceAOMDI.f_iIndex = 20
            ' Val reads only the leading numeric part of the text. "250" gives 250, "12abc" gives
            ' 12, and empty or non-numeric text gives 0, which is below this channel's minimum of
            ' 10.
            frmForceAOMDI.f_iValue = Val(txtAQ4PF.Text)
            frmForceAOMDI.f_iMinValue = 10
            frmForceAOMDI.f_iMaxValue = 10000
            frmForceAOMDI.f_iAddr = 1428
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            ' ShowDialog blocks until the dialog closes, so the cursor reset and timer restart
            ' below run only afterwards.
            frmForceAOMDI.ShowDialog()
            Me.Cursor = Cursors.Default
            ' TimerSearch is re-enabled only on this path. The error path leaves the timer in
            ' whatever state it already had.
            TimerSearch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as AQ4: one index and one address higher, with the same 10 to 10000 range.
    ''' </summary>
    Private Sub cmdAQ5PF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ5PF.Click

        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            Call MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            Me.Cursor = Cursors.Default
        Else
            frmForceAOMDI.f_strForm = "1026"
            frmForceAOMDI.f_sTag = "AQ5"
            frmForceAOMDI.f_iIndex = 21
            frmForceAOMDI.f_iValue = Val(txtAQ5PF.Text)
            frmForceAOMDI.f_iMinValue = 10
            frmForceAOMDI.f_iMaxValue = 10000
            frmForceAOMDI.f_iAddr = 1429
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            frmForceAOMDI.ShowDialog()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handlers AQ0 to AQ5 in this group share the range 0 to 100. The index is 24 plus the channel
    ''' number and the address is 1440 plus the channel number; for example, AQ3 gives index 27 and
    ''' address 1443.
    ''' </summary>
    Private Sub cmdAQ0PR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ0PR.Click

        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            Call MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            Me.Cursor = Cursors.Default
        Else
            frmForceAOMDI.f_strForm = "1026"
            frmForceAOMDI.f_sTag = "AQ0"
            frmForceAOMDI.f_iIndex = 24
            ' Here an empty text box yields 0, which lies inside the 0 to 100 range, unlike the 10
            ' to 10000 channels.
            frmForceAOMDI.f_iValue = Val(txtAQ0PR.Text)
            frmForceAOMDI.f_iMinValue = 0
            frmForceAOMDI.f_iMaxValue = 100
            frmForceAOMDI.f_iAddr = 1440
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            frmForceAOMDI.ShowDialog()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' AQ1 in this group: index 25, address 1441, same 0 to 100 range.
    ''' </summary>
    Private Sub cmdAQ1PR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ1PR.Click

        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            Call MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            Me.Cursor = Cursors.Default
        Else
            frmForceAOMDI.f_strForm = "1026"
            frmForceAOMDI.f_sTag = "AQ1"
            frmForceAOMDI.f_iIndex = 25
            frmForceAOMDI.f_iValue = Val(txtAQ1PR.Text)
            frmForceAOMDI.f_iMinValue = 0
            frmForceAOMDI.f_iMaxValue = 100
            frmForceAOMDI.f_iAddr = 1441
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            frmForceAOMDI.ShowDialog()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' AQ2 in this group: index 26, address 1442.
    ''' </summary>
    Private Sub cmdAQ2PR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ2PR.Click

        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            Call MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            Me.Cursor = Cursors.Default
        Else
            frmForceAOMDI.f_strForm = "1026"
            frmForceAOMDI.f_sTag = "AQ2"
            frmForceAOMDI.f_iIndex = 26
            frmForceAOMDI.f_iValue = Val(txtAQ2PR.Text)
            frmForceAOMDI.f_iMinValue = 0
            frmForceAOMDI.f_iMaxValue = 100
            frmForceAOMDI.f_iAddr = 1442
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            frmForceAOMDI.ShowDialog()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' AQ3 in this group: index 27, address 1443.
    ''' </summary>
    Private Sub cmdAQ3PR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ3PR.Click

        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            Call MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            Me.Cursor = Cursors.Default
        Else
            frmForceAOMDI.f_strForm = "1026"
            frmForceAOMDI.f_sTag = "AQ3"
            frmForceAOMDI.f_iIndex = 27
            frmForceAOMDI.f_iValue = Val(txtAQ3PR.Text)
            frmForceAOMDI.f_iMinValue = 0
            frmForceAOMDI.f_iMaxValue = 100
            frmForceAOMDI.f_iAddr = 1443
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            frmForceAOMDI.ShowDialog()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The tag "AQ4" is also used by cmdAQ4PF_Click, so only the index (28 versus 20), address
    ''' (1444 versus 1428) and range tell the two apart in the dialog.
    ''' </summary>
    Private Sub cmdAQ4PR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ4PR.Click

        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            Call MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            Me.Cursor = Cursors.Default
        Else
            frmForceAOMDI.f_strForm = "1026"
            frmForceAOMDI.f_sTag = "AQ4"
            frmForceAOMDI.f_iIndex = 28
            frmForceAOMDI.f_iValue = Val(txtAQ4PR.Text)
            frmForceAOMDI.f_iMinValue = 0
            frmForceAOMDI.f_iMaxValue = 100
            frmForceAOMDI.f_iAddr = 1444
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            frmForceAOMDI.ShowDialog()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The last channel of this group: index 29 and address 1445, following the same plus-channel
    ''' rule as AQ0 to AQ4.
    ''' </summary>
    Private Sub cmdAQ5PR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ5PR.Click

        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            Call MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            Me.Cursor = Cursors.Default
        Else
            frmForceAOMDI.f_strForm = "1026"
            frmForceAOMDI.f_sTag = "AQ5"
            frmForceAOMDI.f_iIndex = 29
            frmForceAOMDI.f_iValue = Val(txtAQ5PR.Text)
            frmForceAOMDI.f_iMinValue = 0
            frmForceAOMDI.f_iMaxValue = 100
            frmForceAOMDI.f_iAddr = 1445
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            frmForceAOMDI.ShowDialog()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' AB-Phase handlers for channels 0 to 2 accept 0 to 4000 and use indexes 32 to 34 with
    ''' addresses 1456 to 1458; for example, channel 2 gives index 34 and address 1458.
    ''' </summary>
    Private Sub cmdAQ0ABA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ0ABA.Click

        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            Call MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            Me.Cursor = Cursors.Default
        Else
            frmForceAOMDI.f_strForm = "1026"
            ' The tag gives the phase name with the channel number rather than an AQ name.
            frmForceAOMDI.f_sTag = "AB-Phase 0"
            frmForceAOMDI.f_iIndex = 32
            frmForceAOMDI.f_iValue = Val(txtAQ0ABA.Text)
            frmForceAOMDI.f_iMinValue = 0
            frmForceAOMDI.f_iMaxValue = 4000
            frmForceAOMDI.f_iAddr = 1456
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            frmForceAOMDI.ShowDialog()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Channel 1: index 33, address 1457.
    ''' </summary>
    Private Sub cmdAQ1ABA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ1ABA.Click

        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            Call MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            Me.Cursor = Cursors.Default
        Else
            frmForceAOMDI.f_strForm = "1026"
            frmForceAOMDI.f_sTag = "AB-Phase 1"
            frmForceAOMDI.f_iIndex = 33
            frmForceAOMDI.f_iValue = Val(txtAQ1ABA.Text)
            frmForceAOMDI.f_iMinValue = 0
            frmForceAOMDI.f_iMaxValue = 4000
            frmForceAOMDI.f_iAddr = 1457
            frmForceAOMDI.f_iStation = g_iStation
            frmForceAOMDI.f_sProtocol = g_sProtocol
            frmForceAOMDI.ShowDialog()
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Channel 2: index 34, address 1458, the last in this range group.
    ''' </summary>
    Private Sub cmdAQ2ABA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ2ABA.Click

        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            Call MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            Me.Cursor = Cursors.Default
        Else
            frmForceAOMDI.f_strForm = "1026"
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

    ''' <summary>
    ''' This handler is bound to Aq0AbfButton, not to a control named after the method. It reuses
    ''' the tag "AB-Phase 0" from cmdAQ0ABA_Click but uses index 36, address 1472 and the range 10
    ''' to 10000.
    ''' </summary>
    Private Sub cmdAQ0ABF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aq0AbfButton.Click

        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            Call MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            Me.Cursor = Cursors.Default
        Else
            frmForceAOMDI.f_strForm = "1026"
            frmForceAOMDI.f_sTag = "AB-Phase 0"
            frmForceAOMDI.f_iIndex = 36
            ' With the 10 to 10000 range, an empty txtAQ0ABF again produces an out-of-range value
            ' of 0.
            frmForceAOMDI.f_iValue = Val(txtAQ0ABF.Text)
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

    ''' <summary>
    ''' Channel 1 of this group: index 37, address 1473. Its tag matches cmdAQ1ABA_Click, so index
    ''' and address are what separate them.
    ''' </summary>
    Private Sub cmdAQ1ABF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aq1AbfButton.Click

        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            Call MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            Me.Cursor = Cursors.Default
        Else
            frmForceAOMDI.f_strForm = "1026"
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

    ''' <summary>
    ''' Channel 2 of this group: index 38, address 1474. Like the other two, its index is 36 plus
    ''' the channel number and its address is 1472 plus the channel number.
    ''' </summary>
    Private Sub cmdAQ2ABF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aq2AbfButton.Click

        Me.Cursor = Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            Call MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
            Me.Cursor = Cursors.Default
        Else
            frmForceAOMDI.f_strForm = "1026"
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

    ''' <summary>
    ''' ReadVersion sends a read-holding-registers request for one register at 212, formats the
    ''' reply as "xx.yy", and writes it into the module entry selected by g_iModuleIndex and
    ''' g_iModInfoIndex.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As System.Windows.Forms.TextBox)

        Dim strSendCmd As String
        Dim arrV1 As String
        Dim arrV2 As String

        arrV1 = ""
        arrV2 = ""

        ' The log prefix is four characters of the group box caption starting at the second. For a
        ' caption "X1234 modules", it becomes "1234ReadVersion".
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadVersion"

        ' Only the exact string "RTU" selects the RTU framing; any other protocol value, including
        ' empty, falls through to ASCII.
        If g_sProtocol = "RTU" Then
            strSendCmd = Modbus03H_RTU(g_iStation, 212, 1, False)
        Else
            strSendCmd = Modbus03H_ASCII(g_iStation, 212, 1, False)
        End If

        ' The reply string is split into two 2-character parts. A reply of "0102" is stored as
        ' "01.02", and a reply shorter than four characters gives a shorter or empty minor part,
        ' because Mid does not fail on short input.
        If g_strErrMessage = "OK" And strSendCmd <> "" Then
            arrV1 = Mid(strSendCmd, 1, 2)
            arrV2 = Mid(strSendCmd, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = arrV1 & "." & arrV2
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
        End If

        ' The text box is updated on every path. After a failed read it shows whatever sVer
        ' already held, which may be a version read earlier.
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer

    End Sub

End Class
