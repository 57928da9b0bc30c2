' Keeps the form's drop-down boxes selection-only by discarding typed characters and swallowing
' the Delete key. It limits the interval box to whole numbers with a floor that depends on the
' chosen unit, and reacts to serial-number, settings and database-format changes unless the form
' is still initializing. The 30/60/90/120 option buttons share m_iHistTrendLength and
' m_iQueryCount to size the hscDisplay scrollbar, reset it to 0 and repaint the trend. They raise
' m_flgExitDisplayValueChanged while doing so.
Imports Microsoft.Office.Interop

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raised by each window-length handler before it changes hscDisplay's range and value, and
    ''' lowered as the last step of every one of them, even when the button ends up unchecked.
    ''' </summary>
    Dim m_flgExitDisplayValueChanged As Boolean
    ''' <summary>
    ''' Read here only to size the scrollbar range; nothing in this file assigns it.
    ''' </summary>
    Dim m_iQueryCount As Integer
    ''' <summary>
    ''' Number of points the trend window shows, set to 30, 60, 90 or 120 by the option buttons and
    ''' used in the scrollbar range formula.
    ''' </summary>
    Dim m_iHistTrendLength As Integer

    Private Sub cboHourFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboHourFrom.KeyPress
        ' Assigning an empty string to a Char gives the null character, which cancels the
        ' keystroke, so text can only come from the list; each KeyPress handler below that does
        ' this works the same way.
        e.KeyChar = ""
    End Sub

    Private Sub cboMinFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMinFrom.KeyDown
        ' Delete raises no KeyPress, so it has to be caught at KeyDown; marking it handled stops
        ' it from erasing the selected text.
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMinFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMinFrom.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboHourTo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboHourTo.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboHourTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboHourTo.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboMinTo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMinTo.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMinTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMinTo.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboCOM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCOM.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboCOM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCOM.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboMode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMode.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboMode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMode.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboIP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboIP.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboIP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboIP.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboSNum_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSNum.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboSNum_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSNum.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboSNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSNum.TextChanged
        ' Skipped while the form is filling its controls, so loading a serial number does not
        ' trigger pen setup.
        If (m_flgInitializing = True) Then
            Exit Sub
        End If
        SetHistPens()
    End Sub

    Private Sub cboFirmware_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFirmware.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboFirmware_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFirmware.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboID.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboID.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStatus.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboStatus_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStatus.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSettings.Click
        ' Records the text shown at the moment the box is clicked, before any new selection
        ' replaces it.
        f_sPreSettings = cboSettings.Text
    End Sub

    Private Sub cboSettings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSettings.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboSettings_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSettings.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboSettings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSettings.SelectedIndexChanged
        ' Both guards keep programmatic selections made during initialization or right after
        ' loading from acting as user choices.
        If (m_flgInitializing = True) Then
            Exit Sub
        End If
        If (m_flgJustLoaded = True) Then
            Exit Sub
        End If
        ' Only the "Others" entry does anything: it tags the request as coming from the historical
        ' trend and enables Timer1, leaving the follow-up to the timer instead of doing it inside
        ' this event.
        If (cboSettings.Text = "Others") Then
            g_strForSettings = "HistTrend"
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub cboProtocol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboProtocol_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub txtInterval_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInterval.KeyPress
        ' Lets through only backspace (code 8) and the digits 0 to 9 (codes 48 to 57); any other
        ' key is replaced with the null character and dropped.
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtInterval_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterval.Leave
        ' Val reads the leading number and yields 0 for an empty box, so the CInt calls below
        ' always get digits.
        txtInterval.Text = Val(txtInterval.Text)
        ' Seconds have a floor of 5 while any other unit only rules out zero: "3" with "sec"
        ' becomes 5, and "0" with another unit becomes 1.
        If (cboInterval.Text = "sec") Then
            If (CInt(txtInterval.Text) < 5) Then
                txtInterval.Text = 5
            End If
        Else
            If (CInt(txtInterval.Text) = 0) Then
                txtInterval.Text = 1
            End If
        End If
    End Sub

    Private Sub cboInterval_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboInterval.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboInterval_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboInterval.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboFormatDB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFormatDB.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboFormatDB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFormatDB.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboFormatDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFormatDB.TextChanged
        ' Ignored during initialization so that setting the initial format does not trigger a
        ' conversion.
        If (m_flgInitializing = True) Then
            Exit Sub
        End If
        ConvertHexDec()
    End Sub


    ''' <summary>
    ''' The scrollbar maximum is m_iQueryCount + 9 - window length when that is positive, otherwise
    ''' m_iQueryCount. With 100 queries and a 30-point window the maximum is 79. With 20 queries, 20
    ''' + 9 - 30 = -1, so the maximum falls back to 20. The position then returns to 0 before the
    ''' trend is repainted.
    ''' </summary>
    Private Sub opt30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt30.Click
        If (opt30.Checked = True) Then
            m_iHistTrendLength = 30
            m_flgExitDisplayValueChanged = True
            ' Keeps the maximum from going to zero or below when there are fewer queries than the
            ' window holds, less nine.
            If (m_iQueryCount + 9 - m_iHistTrendLength > 0) Then
                hscDisplay.Maximum = m_iQueryCount + 9 - m_iHistTrendLength
            Else
                hscDisplay.Maximum = m_iQueryCount
            End If
            ' Resetting to 0 after changing Maximum means the redrawn trend starts from the first
            ' scroll position whichever window was shown before.
            hscDisplay.Value = 0
            PaintHistTrend()
        End If
        ' Cleared outside the If, so the flag never stays raised even when the click leaves the
        ' button unchecked.
        m_flgExitDisplayValueChanged = False
    End Sub

    ''' <summary>
    ''' Same steps as the 30-point handler with a 60-point window; 100 queries give a maximum of 49.
    ''' </summary>
    Private Sub opt60_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt60.Click
        If (opt60.Checked = True) Then
            m_iHistTrendLength = 60
            m_flgExitDisplayValueChanged = True
            If (m_iQueryCount + 9 - m_iHistTrendLength > 0) Then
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
    ''' Same steps with a 90-point window; 100 queries give a maximum of 19, and 80 queries fall
    ''' back to a maximum of 80.
    ''' </summary>
    Private Sub opt90_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt90.Click
        If (opt90.Checked = True) Then
            m_iHistTrendLength = 90
            m_flgExitDisplayValueChanged = True
            If (m_iQueryCount + 9 - m_iHistTrendLength > 0) Then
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
    ''' Same steps with a 120-point window; 200 queries give a maximum of 89, and 100 queries give
    ''' -11, so the maximum falls back to 100.
    ''' </summary>
    Private Sub opt120_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt120.Click
        If (opt120.Checked = True) Then
            m_iHistTrendLength = 120
            m_flgExitDisplayValueChanged = True
            If (m_iQueryCount + 9 - m_iHistTrendLength > 0) Then
                hscDisplay.Maximum = m_iQueryCount + 9 - m_iHistTrendLength
            Else
                hscDisplay.Maximum = m_iQueryCount
            End If
            hscDisplay.Value = 0
            PaintHistTrend()
        End If
        m_flgExitDisplayValueChanged = False
    End Sub

    Private Sub cmdSetPens_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetPens.Click
        ' The pen dialog receives this form's name and the current serial number before it opens.
        ' ShowDialog blocks until it closes, so both values are set before the dialog can read
        ' them.
        My.Forms.frmSetPens.f_sFormName = Me.Name
        My.Forms.frmSetPens.f_sSNum = cboSNum.Text
        My.Forms.frmSetPens.ShowDialog()
    End Sub
End Class
