' Each of the seventeen click handlers here opens the shared frmForceAOMDI form for one output
' channel. A handler first checks the global g_strErrMessage, then fills the form's fields: a tag,
' an index, the current value read from a paired text box, an allowed range, an address, and the
' global station and protocol. It then shows the form modally. cmdAQ0 to cmdAQ7 use indexes 0 to 7
' and addresses &H10 to &H17, the PA buttons use indexes 8 to 15 and addresses &H580 to &H587, and
' the one PF button uses index 16 and address &H590. Every handler runs the same fixed order:
' gate, fill fields, ShowDialog, restore the cursor, re-enable TimerSearch.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class AnalogOutputForm
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

	''' <summary>
	''' Sets up the form for channel AQ0 and opens it. The same steps are repeated in every handler
	''' below, with only the tag, index, text box, range and address changing.
	''' </summary>
	Private Sub cmdAQ0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ0.Click
		' The wait cursor is reset to Default on both the early-exit path and the normal path, so
		' any new exit added to this handler must reset it as well.
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Only the exact string "OK" lets the handler go on. Any other content, including an empty
        ' string or a lowercase "ok" under the default binary comparison, shows the message and
        ' stops.
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            ' The message text comes from LoadLangString with a fixed key, padded on the right
            ' with six spaces by Space(6).
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            ' This early return skips both the dialog and the TimerSearch re-enable at the end, so
            ' a failed gate leaves the timer in whatever state it was already in.
            Exit Sub
        End If


        ' Every handler in this file assigns the same f_strForm value. Only the fields that follow
        ' tell the channels apart.
        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ0"
        frmForceAOMDI.f_iIndex = 0
        ' Val reads the leading numeric part of the text, so "120abc" gives 120 and an empty or
        ' non-numeric box gives 0. With Option Strict Off the result is converted implicitly to
        ' the field's type.
        frmForceAOMDI.f_iValue = Val(txtAQ0.Text)
        frmForceAOMDI.f_iMinValue = 0
        ' The AQ and PA handlers all pass a range of 0 to 4000. Nothing here clamps f_iValue into
        ' that range before the dialog opens.
        frmForceAOMDI.f_iMaxValue = 4000
        ' &H10 is 16. The AQ addresses follow &H10 plus the index, so index 0 gives 16.
        frmForceAOMDI.f_iAddr = &H10
        ' Station and protocol are copied from globals at click time, so a change to them after
        ' the dialog opens is not seen through these fields.
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        ' ShowDialog is modal, so the lines after it run only once the form has closed. All fields
        ' must be assigned before this call because the form instance is shared.
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' TimerSearch is switched on again only after the dialog has closed, so it stays in its
        ' earlier state while the form is open.
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' Same steps as cmdAQ0_Click, for index 1 and text box txtAQ1.
	''' </summary>
	Private Sub cmdAQ1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ1.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ1"
        frmForceAOMDI.f_iIndex = 1
        frmForceAOMDI.f_iValue = Val(txtAQ1.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        ' &H11 is 17, which is &H10 plus index 1.
        frmForceAOMDI.f_iAddr = &H11
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' Same steps for index 2, reading txtAQ2.
	''' </summary>
	Private Sub cmdAQ2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ2.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ2"
        frmForceAOMDI.f_iIndex = 2
        frmForceAOMDI.f_iValue = Val(txtAQ2.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        ' &H12 is 18, which is &H10 plus 2.
        frmForceAOMDI.f_iAddr = &H12
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' Same steps for index 3, reading txtAQ3.
	''' </summary>
	Private Sub cmdAQ3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ3.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ3"
        frmForceAOMDI.f_iIndex = 3
        frmForceAOMDI.f_iValue = Val(txtAQ3.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        ' &H13 is &H10 plus 3, which is 19.
        frmForceAOMDI.f_iAddr = &H13
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' Same steps for index 4, reading txtAQ4.
	''' </summary>
	Private Sub cmdAQ4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ4.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ4"
        frmForceAOMDI.f_iIndex = 4
        frmForceAOMDI.f_iValue = Val(txtAQ4.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        frmForceAOMDI.f_iAddr = &H14
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' Same steps for index 5, reading txtAQ5.
	''' </summary>
	Private Sub cmdAQ5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ5.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ5"
        frmForceAOMDI.f_iIndex = 5
        frmForceAOMDI.f_iValue = Val(txtAQ5.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        ' &H15 is 21, which is &H10 plus 5.
        frmForceAOMDI.f_iAddr = &H15
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' Same steps for index 6, reading txtAQ6.
	''' </summary>
	Private Sub cmdAQ6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ6.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ6"
        frmForceAOMDI.f_iIndex = 6
        frmForceAOMDI.f_iValue = Val(txtAQ6.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        frmForceAOMDI.f_iAddr = &H16
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' Same steps for index 7, reading txtAQ7. This is the last of the &amp;H10-based addresses.
	''' </summary>
	Private Sub cmdAQ7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ7.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ7"
        frmForceAOMDI.f_iIndex = 7
        frmForceAOMDI.f_iValue = Val(txtAQ7.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        ' &H17 is 23, the highest address in the AQ series, which is &H10 plus 7.
        frmForceAOMDI.f_iAddr = &H17
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' Opens the form for the first PA channel. The indexes continue from 8 so that they do not
	''' collide with the AQ handlers.
	''' </summary>
	Private Sub cmdAQ0PA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ0PA.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        ' The tag "AQ0" is the same one that cmdAQ0_Click sends. Only f_iIndex (8 rather than 0)
        ' and f_iAddr set this request apart from that one.
        frmForceAOMDI.f_sTag = "AQ0"
        frmForceAOMDI.f_iIndex = 8
        frmForceAOMDI.f_iValue = Val(txtAQ0PA.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        ' The PA addresses follow &H580 plus the index minus 8, so index 8 gives &H580, which is
        ' 1408.
        frmForceAOMDI.f_iAddr = &H580
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' Same steps as cmdAQ0PA_Click for index 9, reading txtAQ1PA and sending tag "AQ1".
	''' </summary>
	Private Sub cmdAQ1PA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ1PA.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ1"
        frmForceAOMDI.f_iIndex = 9
        frmForceAOMDI.f_iValue = Val(txtAQ1PA.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        ' &H581 is 1409, which is &H580 plus 9 minus 8.
        frmForceAOMDI.f_iAddr = &H581
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' Same steps for index 10, reading txtAQ2PA.
	''' </summary>
	Private Sub cmdAQ2PA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ2PA.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ2"
        frmForceAOMDI.f_iIndex = 10
        frmForceAOMDI.f_iValue = Val(txtAQ2PA.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        frmForceAOMDI.f_iAddr = &H582
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' Same steps for index 11, reading txtAQ3PA.
	''' </summary>
	Private Sub cmdAQ3PA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ3PA.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ3"
        frmForceAOMDI.f_iIndex = 11
        frmForceAOMDI.f_iValue = Val(txtAQ3PA.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        ' Index 11 minus 8 is 3, so the address is &H583, which is 1411.
        frmForceAOMDI.f_iAddr = &H583
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' Same steps for index 12, reading txtAQ4PA.
	''' </summary>
	Private Sub cmdAQ4PA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ4PA.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ4"
        frmForceAOMDI.f_iIndex = 12
        frmForceAOMDI.f_iValue = Val(txtAQ4PA.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        frmForceAOMDI.f_iAddr = &H584
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' Same steps for index 13, reading txtAQ5PA.
	''' </summary>
	Private Sub cmdAQ5PA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ5PA.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ5"
        frmForceAOMDI.f_iIndex = 13
        frmForceAOMDI.f_iValue = Val(txtAQ5PA.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        ' Index 13 minus 8 is 5, so the address is &H585, which is 1413.
        frmForceAOMDI.f_iAddr = &H585
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' Same steps for index 14, reading txtAQ6PA.
	''' </summary>
	Private Sub cmdAQ6PA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ6PA.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ6"
        frmForceAOMDI.f_iIndex = 14
        frmForceAOMDI.f_iValue = Val(txtAQ6PA.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        frmForceAOMDI.f_iAddr = &H586
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' Same steps for index 15, reading txtAQ7PA. This is the last of the PA handlers.
	''' </summary>
	Private Sub cmdAQ7PA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAQ7PA.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ7"
        frmForceAOMDI.f_iIndex = 15
        frmForceAOMDI.f_iValue = Val(txtAQ7PA.Text)
        frmForceAOMDI.f_iMinValue = 0
        frmForceAOMDI.f_iMaxValue = 4000
        ' &H587 is 1415, the highest PA address, which is &H580 plus 15 minus 8.
        frmForceAOMDI.f_iAddr = &H587
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
	End Sub

	''' <summary>
	''' The Handles clause ties this method to AqPfButton0.Click. The method name plays no part in
	''' that binding, so renaming the button means editing this clause.
	''' </summary>
	Private Sub cmdAQ0PF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AqPfButton0.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        frmForceAOMDI.f_strForm = "1038"
        frmForceAOMDI.f_sTag = "AQ0"
        ' Index 16 follows the last PA index, so each of the seventeen handlers sends its own
        ' index.
        frmForceAOMDI.f_iIndex = 16
        ' The value is read from PfTextBox0, not from a txt-named box. Val gives 0 when the text
        ' is empty, which is below this handler's minimum of 10.
        frmForceAOMDI.f_iValue = Val(PfTextBox0.Text)
        ' This handler sets f_iMinValue to 10; the others set it to 0, so the shared dialog instance
        ' keeps no minimum from an earlier open.
        frmForceAOMDI.f_iMinValue = 10
        ' The maximum is 10000 here, against 4000 for the other handlers. Because the form
        ' instance is shared, the next AQ or PA click sets its maximum back to 4000.
        frmForceAOMDI.f_iMaxValue = 10000
        ' &H590 is 1424, which sits after the PA block at &H580 to &H587.
        frmForceAOMDI.f_iAddr = &H590
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.ShowDialog()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' As in every other handler, the timer is re-enabled only on the path that reached
        ' ShowDialog.
        TimerSearch.Enabled = True
	End Sub

End Class
