' Configures the real-time and historical trend screen of this form and restricts how its filter
' controls can be edited. Most combo boxes get a KeyDown handler that swallows Delete and a
' KeyPress handler that nulls the typed character, so values come only from their lists. The
' interval box accepts digits and is normalised when focus leaves it, and the 30/60/90/120 options
' resize the history scrollbar before calling PaintHistTrend. SetRTTrendLayout places ten pen
' groups in a grid, calls SetRealPens to load pen settings from the TrendRealTime table, clears
' and paints each pen's buffer, and reads the alarm sound path from Alarm.txt. The flags
' m_flgInitializing and m_flgJustLoaded stop change handlers from reacting while the form fills
' its own controls.
Partial Public Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    Private Sub cboMonthFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMonthFrom.KeyPress
        ' Replacing the character with Chr(0) stops it from reaching the box, so the month can
        ' only be picked from the list; Backspace (character 8) is suppressed the same way.
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Delete raises KeyDown but no KeyPress character, so it needs this separate handler; setting
    ''' Handled stops the box from deleting its text.
    ''' </summary>
    Private Sub cboDayFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDayFrom.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDayFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDayFrom.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboYearTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboYearTo.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboYearTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboYearTo.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboMonthTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMonthTo.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMonthTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMonthTo.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDayTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDayTo.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDayTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDayTo.KeyPress
        ' Same pattern as the other boxes: with both handlers in place, neither printable keys,
        ' Backspace nor Delete can change the day text.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboHourFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboHourFrom.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboHourFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboHourFrom.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboMinFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMinFrom.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMinFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMinFrom.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboHourTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboHourTo.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboHourTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboHourTo.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboMinTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMinTo.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMinTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMinTo.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboCOM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCOM.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboCOM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCOM.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboSNum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSNum.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboSNum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSNum.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboSNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSNum.TextChanged
        ' Returns while the form is initializing; otherwise the handler does no work, so serial
        ' number text changes have no effect here.
        If m_flgInitializing Then Exit Sub
    End Sub

    Private Sub cboFirmware_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFirmware.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboFirmware_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFirmware.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboID.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboID.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboModule_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboModule.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboModule_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboModule.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboModule_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboModule.TextChanged
        ' Both guards skip the module logic while the form sets the box itself, so the saved AI7
        ' state is only touched by real user changes.
        If m_flgInitializing Then Exit Sub
        If m_flgJustLoaded Then Exit Sub

        ' For module "1011", the user's chkAI7 state is saved in m_flgAI7 before the box is hidden
        ' and cleared. The save must come before the clear, or the later restore brings back
        ' False. Any other module shows the box again, restoring the saved state only if it was hidden.
        If sender.Text = "1011" Then
            m_flgAI7 = chkAI7.Checked
            chkAI7.Visible = False
            chkAI7.Checked = False
        Else
            ' Example: AI7 checked on another module, then "1011" saves True and hides it;
            ' choosing a third module finds the box hidden and restores True. Moving between two
            ' modules other than "1011" keeps the current check, since the box is already visible.
            If Not chkAI7.Visible Then chkAI7.Checked = m_flgAI7
            chkAI7.Visible = True
        End If
    End Sub

    Private Sub cboStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStatus.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStatus.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSettings.Click
        ' The text shown at the moment of the click is kept in f_sPreSettings.
        f_sPreSettings = cboSettings.Text
    End Sub

    Private Sub cboSettings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSettings.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboSettings_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSettings.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboSettings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSettings.SelectedIndexChanged
        If m_flgInitializing Then Exit Sub
        If m_flgJustLoaded Then Exit Sub

        ' Only the "Others" entry does anything: it tags the request as "HistTrend" and starts
        ' Timer1, leaving the follow-up work to the timer instead of doing it inside this event.
        If cboSettings.Text = "Others" Then
            g_strForSettings = "HistTrend"
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub cboProtocol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboProtocol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub txtInterval_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInterval.KeyPress
        ' Character 8 is Backspace and 48 to 57 are the digits 0 to 9; minus signs, decimal points
        ' and letters are nulled, so typed input is a whole number without a sign.
        If Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then
            Exit Sub
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtInterval_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterval.Leave
        ' An empty box and any text whose Val is 0 (such as "0" or "000") both become 1.
        If txtInterval.Text = "" Then
            txtInterval.Text = 1
        ElseIf Val(txtInterval.Text) = 0 Then
            txtInterval.Text = 1
        End If
        ' Passing the text through Val drops leading zeros, for example "007" becomes "7".
        txtInterval.Text = Val(txtInterval.Text)
        ' The 3 floor applies only when the unit is "sec"; other units keep 1 or 2. Example: "0"
        ' with "sec" becomes 1 and then 3, while "2" with "min" stays 2.
        If cboInterval.Text = "sec" AndAlso Val(txtInterval.Text) < 3 Then
            txtInterval.Text = 3
        End If
    End Sub

    Private Sub cboInterval_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboInterval.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboInterval_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboInterval.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub opt30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt30.Click
        ' Acts only when the option is now checked; the flag below is cleared on both paths.
        If opt30.Checked = True Then
            m_iHistTrendLength = 30
            ' The flag is held True while the scrollbar's Maximum and Value are reset and
            ' PaintHistTrend runs, and is set False at the end of the handler.
            m_flgExitDisplayValueChanged = True
            ' Scroll range is the query count plus 9 minus the window length. Example: 100 rows
            ' with a 30 window gives Maximum 79; 10 rows gives 10+9-30 = -11, so Maximum falls
            ' back to 10.
            If m_iQueryCount + 9 - m_iHistTrendLength > 0 Then
                hscDisplay.Maximum = m_iQueryCount + 9 - m_iHistTrendLength
            Else
                hscDisplay.Maximum = m_iQueryCount
            End If
            ' Value goes back to 0 so the chart redraws from the start of the data at the new
            ' width.
            hscDisplay.Value = 0
            PaintHistTrend()
        End If
        m_flgExitDisplayValueChanged = False
    End Sub

    Private Sub opt60_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt60.Click
        If opt60.Checked = True Then
            m_iHistTrendLength = 60
            m_flgExitDisplayValueChanged = True
            ' Same rule with a 60 window: 50 rows gives 50+9-60 = -1, so Maximum becomes 50.
            If m_iQueryCount + 9 - m_iHistTrendLength > 0 Then
                hscDisplay.Maximum = m_iQueryCount + 9 - m_iHistTrendLength
            Else
                hscDisplay.Maximum = m_iQueryCount
            End If
            hscDisplay.Value = 0
            PaintHistTrend()
        End If
        m_flgExitDisplayValueChanged = False
    End Sub

    Private Sub opt90_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt90.Click
        If opt90.Checked = True Then
            m_iHistTrendLength = 90
            m_flgExitDisplayValueChanged = True
            ' Same rule with a 90 window: 200 rows gives Maximum 119.
            If m_iQueryCount + 9 - m_iHistTrendLength > 0 Then
                hscDisplay.Maximum = m_iQueryCount + 9 - m_iHistTrendLength
            Else
                hscDisplay.Maximum = m_iQueryCount
            End If
            hscDisplay.Value = 0
            PaintHistTrend()
        End If
        m_flgExitDisplayValueChanged = False
    End Sub

    Private Sub opt120_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt120.Click
        If opt120.Checked = True Then
            m_iHistTrendLength = 120
            m_flgExitDisplayValueChanged = True
            ' Same rule with a 120 window: 120 rows gives 120+9-120 = 9.
            If m_iQueryCount + 9 - m_iHistTrendLength > 0 Then
                hscDisplay.Maximum = m_iQueryCount + 9 - m_iHistTrendLength
            Else
                hscDisplay.Maximum = m_iQueryCount
            End If
            hscDisplay.Value = 0
            PaintHistTrend()
        End If
        m_flgExitDisplayValueChanged = False
    End Sub

    Private Sub SetRTTrendLayout()
        Dim lEndX, lEndY, i, j, k As Integer
        Dim arrTemp() As String

        ' Light bars sit at x 94 inside each pen's panel; lEndY is the top of the lowest bar.
        lEndX = 94
        lEndY = 68

        ' Locking the form's window suspends its redrawing while dozens of controls move; the
        ' Finally block unlocks with 0 even if a later step throws.
        LockWindowUpdate(CLng(Me.Handle))
        ' Pen groups form two columns (x 6 and 451) and five rows (y 4, 132, 260, 388, 516), each
        ' 439 by 125, so rows step by 128 and leave a 3-pixel gap.
        Try

        ' ==========  Real-Time ============
        grpPen1.SetBounds(6, 4, 439, 125)
        grpPen1.Font = g_fFontA8
        grpPen1.Text = " " & LoadLangString("0270") & " 1 "

        ' The 133-wide panel holds the labels and light bars; its 1-pixel white line at x 108 sits
        ' right of the bars, which span 94 to 123.
        Panel1.SetBounds(6, 15, 133, 105)
        PenVPanel1.SetBounds(108, 2, 1, 73)
        PenVPanel1.BackColor = Color.White

        grpPen2.SetBounds(451, 4, 439, 125)
        grpPen2.Font = g_fFontA8
        grpPen2.Text = " " & LoadLangString("0270") & " 2 "

        Panel2.SetBounds(6, 15, 133, 105)
        PenVPanel2.SetBounds(108, 2, 1, 73)
        PenVPanel2.BackColor = Color.White

        grpPen3.SetBounds(6, 132, 439, 125)
        grpPen3.Font = g_fFontA8
        grpPen3.Text = " " & LoadLangString("0270") & " 3 "

        Panel3.SetBounds(6, 15, 133, 105)
        PenV3.SetBounds(108, 2, 1, 73)
        PenV3.BackColor = Color.White

        grpPen4.SetBounds(451, 132, 439, 125)
        grpPen4.Font = g_fFontA8
        grpPen4.Text = " " & LoadLangString("0270") & " 4 "

        Panel4.SetBounds(6, 15, 133, 105)
        PenVPanel4.SetBounds(108, 2, 1, 73)
        PenVPanel4.BackColor = Color.White

        grpPen5.SetBounds(6, 260, 439, 125)
        grpPen5.Font = g_fFontA8
        grpPen5.Text = " " & LoadLangString("0270") & " 5 "

        Panel5.SetBounds(6, 15, 133, 105)
        PenVPanel5.SetBounds(108, 2, 1, 73)
        PenVPanel5.BackColor = Color.White

        grpPen6.SetBounds(451, 260, 439, 125)
        grpPen6.Font = g_fFontA8
        grpPen6.Text = " " & LoadLangString("0270") & " 6 "

        Panel6.SetBounds(6, 15, 133, 105)
        PenVPanel6.SetBounds(108, 2, 1, 73)
        PenVPanel6.BackColor = Color.White

        grpPen7.SetBounds(6, 388, 439, 125)
        grpPen7.Font = g_fFontA8
        grpPen7.Text = " " & LoadLangString("0270") & " 7 "

        Panel7.SetBounds(6, 15, 133, 105)
        PenVPanel7.SetBounds(108, 2, 1, 73)
        PenVPanel7.BackColor = Color.White

        grpPen8.SetBounds(451, 388, 439, 125)
        grpPen8.Font = g_fFontA8
        grpPen8.Text = " " & LoadLangString("0270") & " 8 "

        Panel8.SetBounds(6, 15, 133, 105)
        PenVPanel8.SetBounds(108, 2, 1, 73)
        PenVPanel8.BackColor = Color.White

        grpPen9.SetBounds(6, 516, 439, 125)
        grpPen9.Font = g_fFontA8
        grpPen9.Text = " " & LoadLangString("0270") & " 9 "

        Panel9.SetBounds(6, 15, 133, 105)
        PenV9.SetBounds(108, 2, 1, 73)
        PenV9.BackColor = Color.White

        grpPen10.SetBounds(451, 516, 439, 125)
        grpPen10.Font = g_fFontA8
        grpPen10.Text = " " & LoadLangString("0270") & " 10 "

        Panel10.SetBounds(6, 15, 133, 105)
        PenV10.SetBounds(108, 2, 1, 73)
        PenV10.BackColor = Color.White

        ' The switch, audio and alarm controls sit at x about 900, just right of the grid's right
        ' edge at 451 + 439 = 890.
        cmdMainSwitch.SetBounds(900, 32, 33, 33)
        SetPos(Label3, 897, 67, 9)
        Label3.Text = LoadLangString("0103")
        SetPos(lblRTStatus, 897, 86, 9)
        lblRTStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0271")
        cmdAudioFile.SetBounds(900, 122, 33, 33)
        SetPos(Label4, 897, 157, 9)
        Label4.Text = LoadLangString("0273")

        cmdMainAlarm.SetBounds(900, 196, 33, 33)
        SetPos(Label5, 897, 232, 9)
        Label5.Text = LoadLangString("0104")

        SetPos(lblRTStatusII, 897, 251, 9)
        lblRTStatusII.Text = LoadLangString("0153") & " : " & LoadLangString("0271")


        ' Must run before the loop: it fills the data, max, high and low labels, pen names and
        ' high/low buffers that the loop then positions and paints.
        SetRealPens()

        ' The label, button, chart and light arrays are used with indexes 1 to 10 here.
        For j = 1 To 10
            SetPosII(lblDataLeft(j), -4, 2, 62, 15, 8)
            lblDataLeft(j).Text = LoadLangString("0274")
            SetPosII(lblMaxLeft(j), -4, 17, 62, 15, 8)
            lblMaxLeft(j).Text = LoadLangString("0275")
            SetPosII(lblValLeft(j), -4, 32, 62, 15, 8)
            lblValLeft(j).Text = LoadLangString("0276")
            SetPosII(lblHighLeft(j), -4, 47, 62, 15, 8)
            lblHighLeft(j).Text = LoadLangString("0277")
            SetPosII(lblLowLeft(j), -4, 62, 62, 15, 8)
            lblLowLeft(j).Text = LoadLangString("0278")

            SetPosII(lblPercentLeft(j), 82, 80, 28, 15, 8)

            SetPosII(lblDataRight(j), 54, 2, 35, 15, 8)
            lblDataRight(j).Font = g_fFontC8
            SetPosII(lblMaxRight(j), 54, 17, 35, 15, 8)

            SetPosII(lblValRight(j), 54, 32, 35, 15, 8)
            lblValRight(j).Text = 0

            SetPosII(lblHighRight(j), 54, 47, 35, 15, 8)

            SetPosII(lblLowRight(j), 54, 62, 35, 15, 8)

            SetPosII(lblPercentRight(j), 109, 80, 15, 15, 8)

            ' English puts the pen number after the phrase; other languages put the pen word and
            ' number before it.
            If frmMainMDI.f_sLanguage = "Eng" Then 'Eng
                ToolTip1.SetToolTip(cmdSwitch(j), LoadLangString("0281") & " " & j)
                ToolTip1.SetToolTip(cmdPen(j), LoadLangString("0282") & " " & j)
                ToolTip1.SetToolTip(cmdAlarm(j), LoadLangString("0283") & " " & j)
            Else
                ToolTip1.SetToolTip(cmdSwitch(j), LoadLangString("0270") & " " & j & " " & LoadLangString("0281"))
                ToolTip1.SetToolTip(cmdPen(j), LoadLangString("0270") & " " & j & " " & LoadLangString("0282"))
                ToolTip1.SetToolTip(cmdAlarm(j), LoadLangString("0270") & " " & j & " " & LoadLangString("0283"))
            End If

            cmdSwitch(j).SetBounds(11, 79, 20, 20)
            cmdPen(j).SetBounds(32, 79, 20, 20)
            cmdAlarm(j).SetBounds(53, 79, 20, 20)

            ' The chart starts at x 143 (panel's 6 + 133 plus a 4-pixel gap) and ends at 431,
            ' inside the 439-wide group.
            AxChartPens(j).SetBounds(143, 15, 288, 105)

            ' ==========  Real-Time ============
            For i = 0 To m_iRealTimeTrendLength - 1
                ' The pen's real-time buffer is zeroed before its first paint, so the trend starts
                ' flat.
                m_arrRealTimeValue(j)(i) = 0
            Next

            PaintRealTimeTrends(j)

            For i = 0 To 9
                ' Bars stack upward from lEndY: i = 0 gives y 68 and i = 9 gives 68 - 63 = 5; each
                ' is 6 high, leaving a 1-pixel gap.
                k = lEndY - (i * 7)
                arrLight(j)(i).SetBounds(lEndX, k, 29, 6)
                ' Light grey marks every bar as unlit when the layout is set.
                arrLight(j)(i).BackColor = Color.FromArgb(230, 230, 230)
            Next
        Next

        'Set Alerm
        Dim strAlarm As String = ""
        ' flgReaded records whether Alarm.txt could be read; flgHaveData whether it had any text.
        Dim flgReaded As Boolean = False
        Dim flgHaveData As Boolean = False
        Try
            strAlarm = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\Alarm.txt", System.Text.Encoding.Default)
            flgReaded = True
            If strAlarm = "" Then
            Else
                flgHaveData = True
            End If
        Catch ex As Exception
            ' Read errors are ignored; flgReaded stays False, which triggers creating the file
            ' below.
            strAlarm = strAlarm
        End Try

        If flgReaded = False Then
            Try
                ' Creating and closing the file first, then writing the default path (Alarm.wav in
                ' the startup folder) with append False, leaves only that path in it.
                Dim sFs As IO.FileStream = IO.File.Create(Application.StartupPath & "\Alarm.txt")
                sFs.Close()

                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\Alarm.txt", Application.StartupPath & "\Alarm.wav", False, System.Text.Encoding.Default)
            Catch ex As Exception
                strAlarm = strAlarm
            End Try
        End If

        ' Runs when the file was missing or empty. The re-read is trimmed; blank text is replaced
        ' by the default path both in the file and in strAlarm, and a failed read falls back to
        ' the default without writing.
        If flgHaveData = False Then
            Try
            strAlarm = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\Alarm.txt", System.Text.Encoding.Default)
            strAlarm = Trim(strAlarm)
            If strAlarm = "" Then
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\Alarm.txt", Application.StartupPath & "\Alarm.wav", False, System.Text.Encoding.Default)
                strAlarm = Application.StartupPath & "\Alarm.wav"
            End If
            Catch ex As Exception
                strAlarm = Application.StartupPath & "\Alarm.wav"
            End Try
        End If

        ' Only the text after the last backslash is kept, so the default path yields "Alarm.wav";
        ' text with no backslash is kept whole. A non-empty first read is used as is, without
        ' trimming.
        arrTemp = Split(strAlarm, "\")
        m_sAudioFile = arrTemp(UBound(arrTemp))
        OpenAudioFile.FileName = m_sAudioFile

        ' The file dialog always opens in the startup folder, not the folder named in Alarm.txt.
        OpenAudioFile.InitialDirectory = Application.StartupPath

        Finally
            LockWindowUpdate(0&)
        End Try

    End Sub

    Private Sub SetRealPens()
        Dim i, a As Integer
        Dim strSQL As String
        Dim cmd As OleDb.OleDbCommand
        Dim reader As OleDb.OleDbDataReader

        a = 0
        ' Rows for the current serial number, ordered by Pen, so the first row fills pen 1, the
        ' second pen 2, and so on.
        strSQL = "Select * From TrendRealTime Where SNum=? Order By Pen"

        cmd = New OleDb.OleDbCommand(strSQL, g_cnAnalog)
        ' Concatenating with "" turns Nothing into an empty string, so the parameter always gets a
        ' string value.
        cmd.Parameters.AddWithValue("@SNum", m_sSNum & "")
        reader = cmd.ExecuteReader
        Do While reader.Read
            ' a counts rows from 1: pen name and index arrays use a - 1 (0-based), while labels
            ' and high/low buffers use a.
            a = a + 1
            ' "None" marks an unused pen; its index is set to -1 in place of a parsed number.
            If reader("sData").ToString = "None" Then
                m_sPenName(a - 1) = "None"
                m_iPenIndex(a - 1) = -1
            Else
                ' sData is split into a two-character name and the remaining text as the index.
                ' Example: "AB12" gives name "AB" and index 12 through implicit conversion.
                m_sPenName(a - 1) = Strings.Left(reader("sData").ToString, 2)
                m_iPenIndex(a - 1) = Strings.Right(reader("sData").ToString, Len(reader("sData").ToString) - 2)
            End If
            lblDataRight(a).Text = reader("sData").ToString
            lblMaxRight(a).Text = reader("iMax").ToString
            lblHighRight(a).Text = reader("iHigh").ToString
            lblLowRight(a).Text = reader("iLow").ToString
            ' High and low limits are copied into every slot of the pen's buffers, giving flat
            ' limit lines across the whole real-time window.
            For i = 0 To m_iRealTimeTrendLength - 1
                m_arrHighValue(a)(i) = reader("iHigh").ToString
                m_arrLowValue(a)(i) = reader("iLow").ToString
            Next
        Loop
        ' The reader is closed after the last row.
        reader.Close()
    End Sub

End Class
