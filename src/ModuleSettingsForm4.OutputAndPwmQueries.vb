' Sixteen click handlers each open the shared frmForceAOMDI dialog for one output setting: six
' value handlers for AQ0 to AQ5, six PA handlers for the same channels and four PF handlers for
' AQ0 to AQ3. Each handler first checks the global g_strErrMessage and, unless it equals "OK",
' shows a localized warning and returns without touching the dialog. Otherwise it fills the
' dialog's public fields with a form code, channel tag, index, the number parsed from the matching
' text box, an allowed range, an address, and the global station and protocol. It then shows the
' dialog modally. Because the dialog is one default instance, each handler reassigns every field
' it uses, and TimerSearch is enabled only after the dialog closes.
Option Strict Off
Option Explicit On
Partial Public Class ModuleSettingsForm4
	Inherits System.Windows.Forms.Form

#Region "Windows 窗体设计器生成的代码 "
#End Region 
	
	''' <summary>
	''' Value button for AQ0. The value handlers number entries as index = channel and address = 16
	''' + channel, so AQ0 gets index 0 and address 16, and AQ5 gets index 5 and address 21.
	''' </summary>
	Private Sub cmdAQ0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ0.Click
        ' The wait cursor is set before the check, so both the early exit and the dialog path have
        ' to put back Cursors.Default.
        Me.Cursor = Cursors.WaitCursor
23260:    If g_strErrMessage <> "OK" Then
            ' g_strErrMessage is set outside these handlers; any text other than exactly "OK"
            ' stops the handler here after a 10 ms pause.
            Threading.Thread.Sleep(10)
            ' Shows the localized text for key 9035 padded with six spaces; on this path the
            ' dialog is not opened and TimerSearch is left as it was.
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		' Every handler passes form code "1026". The tag holds only the channel name, so the index
		' and address are what tell value, PA and PF entries for the same channel apart.
		frmForceAOMDI.f_strForm = "1026"
		frmForceAOMDI.f_sTag = "AQ0"
		' The value line below parses the text box with Val, which reads leading digits and stops
		' at the first character it cannot use: "1500mA" gives 1500, and an empty box gives 0,
		' which lies inside the 0 to 4000 range.
		frmForceAOMDI.f_iIndex = 0
23270:    frmForceAOMDI.f_iValue = Val(txtAQ0.Text)
		' Value and pulse width handlers assign a minimum of 0 and a maximum of 4000, so no
		' minimum left by a frequency handler is kept.
		frmForceAOMDI.f_iMinValue = 0
		frmForceAOMDI.f_iMaxValue = 4000
		' Address for channel 0. Each later value handler adds one, up to 21 for AQ5.
		frmForceAOMDI.f_iAddr = 16
		' Station and protocol are copied from the globals on every click, so the dialog uses
		' whatever they hold when the button is pressed.
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23280:    frmForceAOMDI.ShowDialog()
        ' ShowDialog blocks until the dialog closes, so the cursor is restored and TimerSearch
        ' enabled only afterwards.
        Me.Cursor = Cursors.Default
23290:    TimerSearch.Enabled = True
	End Sub
	
	''' <summary>
	''' Value button for AQ1: index 1, address 17, range 0 to 4000.
	''' </summary>
	Private Sub cmdAQ1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ1.Click
        Me.Cursor = Cursors.WaitCursor
23300:    If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		frmForceAOMDI.f_strForm = "1026"
		frmForceAOMDI.f_sTag = "AQ1"
		frmForceAOMDI.f_iIndex = 1
23310:    frmForceAOMDI.f_iValue = Val(txtAQ1.Text)
		frmForceAOMDI.f_iMinValue = 0
		frmForceAOMDI.f_iMaxValue = 4000
		frmForceAOMDI.f_iAddr = 17
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23320:    frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
23330:    TimerSearch.Enabled = True
	End Sub
	
	
	''' <summary>
	''' Value button for AQ2: index 2, address 18.
	''' </summary>
	Private Sub cmdAQ2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ2.Click
        Me.Cursor = Cursors.WaitCursor
23340:    If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		frmForceAOMDI.f_strForm = "1026"
		frmForceAOMDI.f_sTag = "AQ2"
		frmForceAOMDI.f_iIndex = 2
23350:    frmForceAOMDI.f_iValue = Val(txtAQ2.Text)
		frmForceAOMDI.f_iMinValue = 0
		frmForceAOMDI.f_iMaxValue = 4000
		frmForceAOMDI.f_iAddr = 18
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23360:    frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
23370:    TimerSearch.Enabled = True
	End Sub
	
	
	''' <summary>
	''' Value button for AQ3: index 3, address 19.
	''' </summary>
	Private Sub cmdAQ3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ3.Click
        Me.Cursor = Cursors.WaitCursor
23380:    If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		frmForceAOMDI.f_strForm = "1026"
		frmForceAOMDI.f_sTag = "AQ3"
		frmForceAOMDI.f_iIndex = 3
23390:    frmForceAOMDI.f_iValue = Val(txtAQ3.Text)
		frmForceAOMDI.f_iMinValue = 0
		frmForceAOMDI.f_iMaxValue = 4000
		frmForceAOMDI.f_iAddr = 19
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23400:    frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
23410:    TimerSearch.Enabled = True
	End Sub
	
	
	''' <summary>
	''' Value button for AQ4: index 4, address 20.
	''' </summary>
	Private Sub cmdAQ4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ4.Click
        Me.Cursor = Cursors.WaitCursor
23420:    If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		frmForceAOMDI.f_strForm = "1026"
		frmForceAOMDI.f_sTag = "AQ4"
		frmForceAOMDI.f_iIndex = 4
23430:    frmForceAOMDI.f_iValue = Val(txtAQ4.Text)
		frmForceAOMDI.f_iMinValue = 0
		frmForceAOMDI.f_iMaxValue = 4000
		frmForceAOMDI.f_iAddr = 20
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23440:    frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
23450:    TimerSearch.Enabled = True
	End Sub
	
	
	''' <summary>
	''' Value button for AQ5: index 5, address 21, the last of the value handlers.
	''' </summary>
	Private Sub cmdAQ5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ5.Click
        Me.Cursor = Cursors.WaitCursor
23460:    If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		frmForceAOMDI.f_strForm = "1026"
		frmForceAOMDI.f_sTag = "AQ5"
		frmForceAOMDI.f_iIndex = 5
23470:    frmForceAOMDI.f_iValue = Val(txtAQ5.Text)
		frmForceAOMDI.f_iMinValue = 0
		frmForceAOMDI.f_iMaxValue = 4000
		frmForceAOMDI.f_iAddr = 21
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23480:    frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
23490:    TimerSearch.Enabled = True
	End Sub
	
	''' <summary>
	''' PA button for AQ0. The PA handlers keep the plain channel tag but use index = 8 + channel
	''' and address = 1408 + channel, so AQ0 gives index 8 and address 1408, and AQ3 gives 11 and
	''' 1411.
	''' </summary>
	Private Sub cmdAQ0PA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ0PA.Click
        Me.Cursor = Cursors.WaitCursor
23500:    If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		frmForceAOMDI.f_strForm = "1026"
		' The tag matches the one from cmdAQ0_Click; only index 8 and address 1408 mark this as
		' the PA entry.
		frmForceAOMDI.f_sTag = "AQ0"
		frmForceAOMDI.f_iIndex = 8
23510:    frmForceAOMDI.f_iValue = Val(txtAQ0PA.Text)
		frmForceAOMDI.f_iMinValue = 0
		' The PA handlers keep the same 0 to 4000 range as the value handlers.
		frmForceAOMDI.f_iMaxValue = 4000
		frmForceAOMDI.f_iAddr = 1408
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23520:    frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
23530:    TimerSearch.Enabled = True
	End Sub
	
	''' <summary>
	''' PA button for AQ1: index 9, address 1409, value from txtAQ1PA.
	''' </summary>
	Private Sub cmdAQ1PA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ1PA.Click
        Me.Cursor = Cursors.WaitCursor
23540:    If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		frmForceAOMDI.f_strForm = "1026"
		frmForceAOMDI.f_sTag = "AQ1"
		frmForceAOMDI.f_iIndex = 9
23550:    frmForceAOMDI.f_iValue = Val(txtAQ1PA.Text)
		frmForceAOMDI.f_iMinValue = 0
		frmForceAOMDI.f_iMaxValue = 4000
		frmForceAOMDI.f_iAddr = 1409
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23560:    frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
23570:    TimerSearch.Enabled = True
	End Sub
	
	''' <summary>
	''' PA button for AQ2: index 10, address 1410.
	''' </summary>
	Private Sub cmdAQ2PA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ2PA.Click
        Me.Cursor = Cursors.WaitCursor
23580:    If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		frmForceAOMDI.f_strForm = "1026"
		frmForceAOMDI.f_sTag = "AQ2"
		frmForceAOMDI.f_iIndex = 10
23590:    frmForceAOMDI.f_iValue = Val(txtAQ2PA.Text)
		frmForceAOMDI.f_iMinValue = 0
		frmForceAOMDI.f_iMaxValue = 4000
		frmForceAOMDI.f_iAddr = 1410
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23600:    frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
23610:    TimerSearch.Enabled = True
	End Sub
	
	''' <summary>
	''' PA button for AQ3: index 11, address 1411.
	''' </summary>
	Private Sub cmdAQ3PA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ3PA.Click
        Me.Cursor = Cursors.WaitCursor
23620:    If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		frmForceAOMDI.f_strForm = "1026"
		frmForceAOMDI.f_sTag = "AQ3"
		frmForceAOMDI.f_iIndex = 11
23630:    frmForceAOMDI.f_iValue = Val(txtAQ3PA.Text)
		frmForceAOMDI.f_iMinValue = 0
		frmForceAOMDI.f_iMaxValue = 4000
		frmForceAOMDI.f_iAddr = 1411
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23640:    frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
23650:    TimerSearch.Enabled = True
	End Sub
	
	''' <summary>
	''' PA button for AQ4: index 12, address 1412.
	''' </summary>
	Private Sub cmdAQ4PA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ4PA.Click
        Me.Cursor = Cursors.WaitCursor
23660:    If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		frmForceAOMDI.f_strForm = "1026"
		frmForceAOMDI.f_sTag = "AQ4"
		frmForceAOMDI.f_iIndex = 12
23670:    frmForceAOMDI.f_iValue = Val(txtAQ4PA.Text)
		frmForceAOMDI.f_iMinValue = 0
		frmForceAOMDI.f_iMaxValue = 4000
		frmForceAOMDI.f_iAddr = 1412
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23680:    frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
23690:    TimerSearch.Enabled = True
	End Sub
	
	''' <summary>
	''' PA button for AQ5: index 13, address 1413, the last PA entry.
	''' </summary>
	Private Sub cmdAQ5PA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ5PA.Click
        Me.Cursor = Cursors.WaitCursor
23700:    If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		frmForceAOMDI.f_strForm = "1026"
		frmForceAOMDI.f_sTag = "AQ5"
		frmForceAOMDI.f_iIndex = 13
23710:    frmForceAOMDI.f_iValue = Val(txtAQ5PA.Text)
		frmForceAOMDI.f_iMinValue = 0
		frmForceAOMDI.f_iMaxValue = 4000
		frmForceAOMDI.f_iAddr = 1413
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23720:    frmForceAOMDI.ShowDialog()
        ' As in every handler, the cursor is reset after the modal dialog returns, before
        ' TimerSearch is enabled.
        Me.Cursor = Cursors.Default
23730:    TimerSearch.Enabled = True
	End Sub
	
	''' <summary>
	''' Frequency for AQ0. Only channels 0 to 3 have a frequency button, read from txtAQ0PF to
	''' txtAQ3PF.
	''' </summary>
	Private Sub cmdAQ0PF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ0PF.Click
23740:    Me.Cursor = Cursors.WaitCursor
23750:    If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		frmForceAOMDI.f_strForm = "1026"
		frmForceAOMDI.f_sTag = "AQ0"
		' The PF handlers use index = 16 + channel and address = 1424 + channel, so AQ0 gives
		' index 16 and address 1424, and AQ3 gives 19 and 1427.
		frmForceAOMDI.f_iIndex = 16
23760:    frmForceAOMDI.f_iValue = Val(txtAQ0PF.Text)
		' The frequency handlers assign the range 10 to 10000 instead of
		' the 0 to 4000 used for value and pulse width.
		frmForceAOMDI.f_iMinValue = 10
		frmForceAOMDI.f_iMaxValue = 10000
		' This is the first address of the PF block, 16 above the PA block's 1408.
		frmForceAOMDI.f_iAddr = 1424
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23770:    frmForceAOMDI.ShowDialog()
        ' The cursor is restored before TimerSearch starts, in the same order as the other
        ' handlers.
        Me.Cursor = Cursors.Default
23780:    TimerSearch.Enabled = True
	End Sub
	''' <summary>
	''' PF button for AQ1: index 17, address 1425, range 10 to 10000.
	''' </summary>
	Private Sub cmdAQ1PF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ1PF.Click
23790:    Me.Cursor = Cursors.WaitCursor
23800:    If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		' Val on an empty txtAQ1PF gives 0, which is below the minimum of 10 set here; this
		' handler passes the number on as parsed and does not check it against the range.
		frmForceAOMDI.f_strForm = "1026"
		frmForceAOMDI.f_sTag = "AQ1"
		frmForceAOMDI.f_iIndex = 17
23810:    frmForceAOMDI.f_iValue = Val(txtAQ1PF.Text)
		frmForceAOMDI.f_iMinValue = 10
		frmForceAOMDI.f_iMaxValue = 10000
		frmForceAOMDI.f_iAddr = 1425
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23820:    frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
23830:    TimerSearch.Enabled = True
	End Sub
	''' <summary>
	''' PF button for AQ2: index 18, address 1426.
	''' </summary>
	Private Sub cmdAQ2PF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ2PF.Click
23840:    Me.Cursor = Cursors.WaitCursor
23850:    If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		frmForceAOMDI.f_strForm = "1026"
		frmForceAOMDI.f_sTag = "AQ2"
		frmForceAOMDI.f_iIndex = 18
23860:    frmForceAOMDI.f_iValue = Val(txtAQ2PF.Text)
		frmForceAOMDI.f_iMinValue = 10
		frmForceAOMDI.f_iMaxValue = 10000
		frmForceAOMDI.f_iAddr = 1426
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23870:    frmForceAOMDI.ShowDialog()
        Me.Cursor = Cursors.Default
23880:    TimerSearch.Enabled = True
	End Sub
	''' <summary>
	''' PF button for AQ3: index 19, address 1427. It is the last handler, so the PF block covers
	''' only four channels.
	''' </summary>
	Private Sub cmdAQ3PF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAQ3PF.Click
23890:    Me.Cursor = Cursors.WaitCursor
23900:    If g_strErrMessage <> "OK" Then
            Threading.Thread.Sleep(10)
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

		frmForceAOMDI.f_strForm = "1026"
		frmForceAOMDI.f_sTag = "AQ3"
		frmForceAOMDI.f_iIndex = 19
23910:    frmForceAOMDI.f_iValue = Val(txtAQ3PF.Text)
		frmForceAOMDI.f_iMinValue = 10
		frmForceAOMDI.f_iMaxValue = 10000
		frmForceAOMDI.f_iAddr = 1427
		frmForceAOMDI.f_iStation = g_iStation
		frmForceAOMDI.f_sProtocol = g_sProtocol
23920:    frmForceAOMDI.ShowDialog()
        ' TimerSearch is enabled again after this dialog closes, just as in the value and PA
        ' handlers.
        Me.Cursor = Cursors.Default
23930:    TimerSearch.Enabled = True
	End Sub
End Class
