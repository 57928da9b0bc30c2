' Sixteen click handlers follow one pattern: each checks that g_strErrMessage is "OK", fills the
' shared frmForceAOMDI object with a tag, an index, the value parsed from its own text box, a
' minimum and maximum, an address and the g_iStation and g_sProtocol globals, then shows that
' object as a modal dialog. After the dialog closes the handler restores the cursor and enables
' TimerSearch. The seven PF handlers use indices 17 to 23, addresses 1425 to 1431 and the range 10
' to 10000. The eight PR handlers use indices 24 to 31, addresses 1440 to 1447 and the range 0 to
' 100. The last handler uses index 32, address 1456 and the range 0 to 4000.
Option Strict Off
Option Explicit On
Partial Public Class AnalogOutputForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Handles the first PF button and passes index 17 and address 1425 to the dialog; the other PF
	''' handlers below differ only in tag, index, address and source text box.
	''' </summary>
	Private Sub cmdAQ1PF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AqPfButton1.Click
		' The wait cursor is set before the status check, so every exit path below must put the
		' default cursor back.
		Me.Cursor = Cursors.WaitCursor
		' Any status text other than the exact string "OK" blocks the dialog, including an empty
		' string or different letter case.
		If g_strErrMessage <> "OK" Then
			System.Threading.Thread.Sleep(10)
			' The localized message for key "9035" is padded with six spaces by Space(6) and shown
			' with the "ATC" caption.
			MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
			' Restoring the cursor here matters because Exit Sub skips the reset at the end of the
			' handler; this path also leaves TimerSearch unchanged.
			Me.Cursor = Cursors.Default
			Exit Sub
		End If
        ' frmForceAOMDI is the same object for every handler, so its fields keep whatever the last
        ' click set; each handler assigns all nine fields before ShowDialog so no value from a
        ' previous button carries over.
        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ1"
        ' In the PF group the address is always index plus 1408, for example 17 + 1408 = 1425 here
        ' and 23 + 1408 = 1431 for the seventh button.
        frmForceAOMDI.f_iIndex = 17
        ' Val reads the leading number from the text and ignores the rest, so "250Hz" gives 250
        ' and an empty or non-numeric box gives 0, which is below the minimum of 10 passed next.
        frmForceAOMDI.f_iValue = Val(PfTextBox1.Text)
        ' The PF limits are 10 and 10000 for all seven PF buttons.
        frmForceAOMDI.f_iMinValue = 10
        frmForceAOMDI.f_iMaxValue = 10000
        frmForceAOMDI.f_iAddr = 1425
        ' Station and protocol come from the globals at click time, so a change to them takes
        ' effect on the next click.
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        ' ShowDialog blocks until the dialog closes, so the cursor reset and timer start below run
        ' only afterwards.
        frmForceAOMDI.ShowDialog()
		Me.Cursor = Cursors.Default
        ' TimerSearch is enabled only on this path, after the dialog has closed.
        TimerSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Same flow as the first PF handler, with tag "AQ2", index 18 and address 1426.
    ''' </summary>
    Private Sub cmdAQ2PF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AqPfButton2.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ2"
        frmForceAOMDI.f_iIndex = 18
        ' Each PF handler reads its own text box, so PfTextBox2 must stay paired with index 18 and
        ' address 1426.
        frmForceAOMDI.f_iValue = Val(PfTextBox2.Text)
        frmForceAOMDI.f_iMinValue = 10
        frmForceAOMDI.f_iMaxValue = 10000
        frmForceAOMDI.f_iAddr = 1426
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
        TimerSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Same flow with tag "AQ3", index 19 and address 1427 = 19 + 1408.
    ''' </summary>
    Private Sub cmdAQ3PF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AqPfButton3.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ3"
        frmForceAOMDI.f_iIndex = 19
        frmForceAOMDI.f_iValue = Val(PfTextBox3.Text)
        frmForceAOMDI.f_iMinValue = 10
        frmForceAOMDI.f_iMaxValue = 10000
        frmForceAOMDI.f_iAddr = 1427
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
        TimerSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Same flow with tag "AQ4", index 20 and address 1428.
    ''' </summary>
    Private Sub cmdAQ4PF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AqPfButton4.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ4"
        frmForceAOMDI.f_iIndex = 20
        frmForceAOMDI.f_iValue = Val(PfTextBox4.Text)
        frmForceAOMDI.f_iMinValue = 10
        frmForceAOMDI.f_iMaxValue = 10000
        frmForceAOMDI.f_iAddr = 1428
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
        TimerSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Same flow with tag "AQ5", index 21 and address 1429.
    ''' </summary>
    Private Sub cmdAQ5PF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AqPfButton5.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ5"
        frmForceAOMDI.f_iIndex = 21
        frmForceAOMDI.f_iValue = Val(PfTextBox5.Text)
        frmForceAOMDI.f_iMinValue = 10
        frmForceAOMDI.f_iMaxValue = 10000
        frmForceAOMDI.f_iAddr = 1429
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
        TimerSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Same flow with tag "AQ6", index 22 and address 1430.
    ''' </summary>
    Private Sub cmdAQ6PF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AqPfButton6.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ6"
        frmForceAOMDI.f_iIndex = 22
        frmForceAOMDI.f_iValue = Val(PfTextBox6.Text)
        frmForceAOMDI.f_iMinValue = 10
        frmForceAOMDI.f_iMaxValue = 10000
        frmForceAOMDI.f_iAddr = 1430
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
        TimerSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Same flow with tag "AQ7", index 23 and address 1431, the last of the contiguous PF block.
    ''' </summary>
    Private Sub cmdAQ7PF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AqPfButton7.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ7"
        frmForceAOMDI.f_iIndex = 23
        frmForceAOMDI.f_iValue = Val(PfTextBox7.Text)
        frmForceAOMDI.f_iMinValue = 10
        frmForceAOMDI.f_iMaxValue = 10000
        frmForceAOMDI.f_iAddr = 1431
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
        TimerSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Starts the PR group, where the address is always index plus 1416, for example 24 + 1416 =
    ''' 1440. Index 24 follows directly after the last PF index, but the addresses jump from 1431 to
    ''' 1440.
    ''' </summary>
    Private Sub cmdAQ0PR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ0PR.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1038"
        ' The PR tags run from "AQ0" to "AQ7", while the PF tags start at "AQ1", so one tag can
        ' appear in both groups.
        frmForceAOMDI.f_sTag = "AQ0"
        frmForceAOMDI.f_iIndex = 24
        frmForceAOMDI.f_iValue = Val(txtAQ0PR.Text)
        ' The PR limits are 0 and 100, so an empty text box read by Val as 0 still falls inside
        ' this range.
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 100
        frmForceAOMDI.f_iAddr = 1440
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
        TimerSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' The tag "AQ1" is also used by the first PF handler; only the index (25 here, 17 there) and
    ''' the address (1441 against 1425) tell the two apart.
    ''' </summary>
    Private Sub cmdAQ1PR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ1PR.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1038"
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
    End Sub

    ''' <summary>
    ''' Same PR flow with tag "AQ2", index 26 and address 1442.
    ''' </summary>
    Private Sub cmdAQ2PR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ2PR.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1038"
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
    End Sub

    ''' <summary>
    ''' Same PR flow with tag "AQ3", index 27 and address 1443.
    ''' </summary>
    Private Sub cmdAQ3PR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ3PR.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1038"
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
    End Sub

    ''' <summary>
    ''' Same PR flow with tag "AQ4", index 28 and address 1444.
    ''' </summary>
    Private Sub cmdAQ4PR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ4PR.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1038"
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
    End Sub

    ''' <summary>
    ''' Same PR flow with tag "AQ5", index 29 and address 1445.
    ''' </summary>
    Private Sub cmdAQ5PR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ5PR.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1038"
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
    End Sub

    ''' <summary>
    ''' Same PR flow with tag "AQ6", index 30 and address 1446.
    ''' </summary>
    Private Sub cmdAQ6PR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ6PR.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ6"
        frmForceAOMDI.f_iIndex = 30
        frmForceAOMDI.f_iValue = Val(txtAQ6PR.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 100
        frmForceAOMDI.f_iAddr = 1446
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
        TimerSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Same PR flow with tag "AQ7", index 31 and address 1447 = 31 + 1416, the last of the PR
    ''' block.
    ''' </summary>
    Private Sub cmdAQ7PR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ7PR.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ7"
        frmForceAOMDI.f_iIndex = 31
        frmForceAOMDI.f_iValue = Val(txtAQ7PR.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 100
        frmForceAOMDI.f_iAddr = 1447
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
        TimerSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Follows the same flow as the other handlers but uses its own tag, index, range and address.
    ''' </summary>
    Private Sub cmdAQ0ABA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ0ABA.Click
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1038"
        ' Unlike the other tags, this one contains a hyphen and a space, and it is passed to the
        ' dialog exactly as written.
        frmForceAOMDI.f_sTag = "AB-Phase 0"
        ' Index 32 continues directly after the last PR index of 31.
        frmForceAOMDI.f_iIndex = 32
        frmForceAOMDI.f_iValue = Val(txtAQ0ABA.Text)
        frmForceAOMDI.f_iMinValue = 0
        ' The range here is 0 to 4000, which differs from both the PF and PR limits.
        frmForceAOMDI.f_iMaxValue = 4000
        ' Address 1456 equals 32 + 1424, so it follows neither the PF offset of 1408 nor the PR
        ' offset of 1416.
        frmForceAOMDI.f_iAddr = 1456
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
        ' As in every handler, the timer is started only after a successful dialog, never on the
        ' early status exit.
        TimerSearch.Enabled = True
    End Sub
End Class
