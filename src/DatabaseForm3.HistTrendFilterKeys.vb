' Makes the historical-trend filter drop-down lists read-only from the keyboard, so values can
' only be picked from their lists, and keeps the interval box to digits with a minimum applied
' when focus leaves it. Each list pairs a KeyDown handler, which swallows Delete, with a KeyPress
' handler, which discards typed characters. Selection changes call SetHistPens, ConvertHexDec or
' start Timer1, but the m_flgInitializing guard skips them while the form is being set up. The
' 30/60/90/120 options set the trend window length, resize the scrollbar range, rewind it to 0 and
' repaint, with m_flgExitDisplayValueChanged raised around that update.
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

#Region " Member Variables "
#End Region
#Region " 1_Hidden "
    ''' <summary>
    ''' Delete arrives only as a KeyDown, not as a KeyPress character, so it needs its own handler;
    ''' marking it handled keeps it from removing the list text.
    ''' </summary>
    Private Sub cboDayTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDayTo.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDayTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDayTo.KeyPress
        ' Setting KeyChar to Chr(0) discards every typed character, Backspace included, so the
        ' text changes only through list selection.
        e.KeyChar = Chr(0)
    End Sub
    Private Sub cboHourFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboHourFrom.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboHourFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboHourFrom.KeyPress
        e.KeyChar = Chr(0)
    End Sub
    Private Sub cboMinFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMinFrom.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboMinFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMinFrom.KeyPress
        e.KeyChar = Chr(0)
    End Sub
    Private Sub cboHourTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboHourTo.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboHourTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboHourTo.KeyPress
        e.KeyChar = Chr(0)
    End Sub
    Private Sub cboMinTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMinTo.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboMinTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMinTo.KeyPress
        e.KeyChar = Chr(0)
    End Sub
    Private Sub cboCOM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCOM.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboCOM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCOM.KeyPress
        e.KeyChar = Chr(0)
    End Sub
    Private Sub cboSNum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSNum.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboSNum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSNum.KeyPress
        e.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' The pen setup follows the selected serial number, so it is rebuilt on each text change once
    ''' initialization has finished.
    ''' </summary>
    Private Sub cboSNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSNum.TextChanged
        If m_flgInitializing Then Exit Sub
        SetHistPens()
    End Sub
    Private Sub cboFirmware_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFirmware.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboFirmware_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFirmware.KeyPress
        e.KeyChar = Chr(0)
    End Sub
    Private Sub cboID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboID.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboID.KeyPress
        e.KeyChar = Chr(0)
    End Sub
    Private Sub cboStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStatus.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStatus.KeyPress
        e.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' Captures the settings text at click time, before a new selection replaces it, so
    ''' f_sPreSettings holds the earlier choice.
    ''' </summary>
    Private Sub cboSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSettings.Click
        f_sPreSettings = cboSettings.Text
    End Sub
    Private Sub cboSettings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSettings.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboSettings_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSettings.KeyPress
        e.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' Skipped during initialization and right after loading. Only "Others" does anything: it
    ''' stores "HistTrend" in g_strForSettings and enables Timer1, so the follow-up work runs from
    ''' the timer rather than inside this selection event.
    ''' </summary>
    Private Sub cboSettings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSettings.SelectedIndexChanged
        If m_flgInitializing Then Exit Sub
        If m_flgJustLoaded Then Exit Sub
        If cboSettings.Text = "Others" Then
            g_strForSettings = "HistTrend"
            Timer1.Enabled = True
            Exit Sub
        End If
    End Sub
    Private Sub cboProtocol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboProtocol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        e.KeyChar = Chr(0)
    End Sub
    Private Sub txtInterval_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInterval.KeyPress
        ' Accepts only Backspace (8) and the digits '0' to '9' (48 to 57); any other key is zeroed
        ' out.
        If Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtInterval_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInterval.Leave
        ' Val reads the leading numeric part and yields 0 for empty text, so "" becomes "0" and
        ' "007" becomes "7", which keeps the CInt calls below from failing.
        txtInterval.Text = CStr(Val(txtInterval.Text))
        ' The minimum depends on the unit: with "sec", 3 is raised to 5; with any other unit only
        ' 0 is raised, to 1.
        If cboInterval.Text = "sec" Then
            If CInt(txtInterval.Text) < 5 Then txtInterval.Text = CStr(5)
        Else
            If CInt(txtInterval.Text) = 0 Then txtInterval.Text = CStr(1)
        End If
    End Sub
    Private Sub cboInterval_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboInterval.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboInterval_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboInterval.KeyPress
        e.KeyChar = Chr(0)
    End Sub
    Private Sub cboFormatDB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFormatDB.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboFormatDB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFormatDB.KeyPress
        e.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' Switching the display format reconverts the shown values through ConvertHexDec, except while
    ''' initializing.
    ''' </summary>
    Private Sub cboFormatDB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFormatDB.TextChanged
        If m_flgInitializing Then Exit Sub
        ConvertHexDec()
    End Sub

    ''' <summary>
    ''' Worked example for a 30-point window: with 100 queries the maximum is 100 + 9 - 30 = 79;
    ''' with 15 queries 15 + 9 - 30 = -6 is not positive, so the maximum falls back to 15. The value
    ''' is reset to 0 so the view restarts at the first position, and then the chart is repainted.
    ''' </summary>
    Private Sub opt30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt30.Click
        If opt30.Checked = True Then
            m_iHistTrendLength = 30
            m_flgExitDisplayValueChanged = True
            If m_iQueryCount + 9 - m_iHistTrendLength > 0 Then
                hscDisplay.Maximum = m_iQueryCount + 9 - m_iHistTrendLength
            Else
                hscDisplay.Maximum = m_iQueryCount
            End If
            hscDisplay.Value = 0
            PaintHistTrend()
        End If
        ' Cleared on every click, even when the option ended up unchecked and the flag was never
        ' raised.
        m_flgExitDisplayValueChanged = False
    End Sub
    ''' <summary>
    ''' Same steps as the 30 option with a 60-point window, e.g. 100 queries gives a maximum of 100
    ''' + 9 - 60 = 49.
    ''' </summary>
    Private Sub opt60_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt60.Click
        If opt60.Checked = True Then
            m_iHistTrendLength = 60
            m_flgExitDisplayValueChanged = True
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
    ''' <summary>
    ''' Same steps with a 90-point window; 100 queries gives a maximum of 19, and 50 queries (50 + 9
    ''' - 90 = -31) falls back to 50.
    ''' </summary>
    Private Sub opt90_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt90.Click
        If opt90.Checked = True Then
            m_iHistTrendLength = 90
            m_flgExitDisplayValueChanged = True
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
    ''' <summary>
    ''' Same steps with a 120-point window; 100 queries gives 100 + 9 - 120 = -11, so the maximum
    ''' becomes 100.
    ''' </summary>
    Private Sub opt120_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt120.Click
        If opt120.Checked = True Then
            m_iHistTrendLength = 120
            m_flgExitDisplayValueChanged = True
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
    ''' <summary>
    ''' The calling form's Name and the current serial number are written into frmSetPens before it
    ''' opens as a modal dialog, so that form knows which form and serial number its pens belong to;
    ''' ShowDialog blocks here until it closes.
    ''' </summary>
    Private Sub cmdSetPens_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetPens.Click
        My.Forms.frmSetPens.f_sFormName = Me.Name
        My.Forms.frmSetPens.f_sSNum = cboSNum.Text
        My.Forms.frmSetPens.ShowDialog()
    End Sub
#End Region

End Class
