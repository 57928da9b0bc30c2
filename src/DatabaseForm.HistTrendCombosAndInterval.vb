' Handles keyboard and click events for the form's combo boxes, the interval text box, the
' trend-length radio buttons and the pens button. Most combo boxes are made keyboard read-only:
' KeyDown swallows Delete and KeyPress replaces every typed character with Chr(0). The four length
' handlers share m_iHistTrendLength and m_iQueryCount to size the scroll bar hscDisplay. While
' resizing it they hold m_flgExitDisplayValueChanged True, then repaint. The text-change handlers
' do nothing while m_flgInitializing is set, so filling controls during setup triggers no repaint
' or conversion.
Option Strict Off
Option Explicit On

Partial Public Class DatabaseForm
	Inherits System.Windows.Forms.Form
	
	Private m_flgExitDisplayValueChanged As Boolean
	'this flag is to bypass the click event in radio button while
	' changing the scroll value
	
	Private m_iQueryCount As Integer
	''' <summary>
	''' Holds the visible trend length, set to 30, 60, 90 or 120 by the length radio handlers and
	''' combined with m_iQueryCount to compute the scroll bar maximum.
	''' </summary>
	Private m_iHistTrendLength As Integer
	
	''' <summary>
	''' Marking Delete as handled stops the combo from acting on it; together with the KeyPress
	''' handler below, the combo text cannot be edited from the keyboard, only chosen from the list.
	''' </summary>
	Private Sub cboMinTo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboMinTo.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
	End Sub
	
	''' <summary>
	''' Replacing the key with the null character means nothing is inserted, and this applies to
	''' every key, backspace included.
	''' </summary>
	Private Sub cboMinTo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboMinTo.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboCOM_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboCOM.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
	End Sub
	
	Private Sub cboCOM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCOM.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboSNum_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboSNum.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
	End Sub
	
	Private Sub cboSNum_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboSNum.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	''' <summary>
	''' A new selection rebuilds the pen setup through SetHistPens, except during initialization.
	''' </summary>
	Private Sub cboSNum_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSNum.TextChanged
		If m_flgInitializing Then Exit Sub
		SetHistPens()
	End Sub
	
	Private Sub cboFirmware_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboFirmware.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
	End Sub
	
	Private Sub cboFirmware_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboFirmware.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboID_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboID.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
	End Sub
	
	Private Sub cboID_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboID.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboStatus_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStatus.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
	End Sub
	
	Private Sub cboStatus_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboStatus.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub

	''' <summary>
	''' Keeps the text shown at click time in f_sPreSettings.
	''' </summary>
	Private Sub cboSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSettings.Click
		f_sPreSettings = cboSettings.Text
	End Sub
	
	Private Sub cboSettings_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboSettings.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
	End Sub
	
	Private Sub cboSettings_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboSettings.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	''' <summary>
	''' Ignored during initialization and right after loading; of all the items, only "Others" acts,
	''' and it does so indirectly by tagging g_strForSettings and enabling Timer1 instead of doing
	''' the work inside this event.
	''' </summary>
	Private Sub cboSettings_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSettings.SelectedIndexChanged
		If m_flgInitializing Then Exit Sub
		If m_flgJustLoaded Then
			Exit Sub
		Else
			If cboSettings.Text = "Others" Then
				g_strForSettings = "HistTrend"
				Timer1.Enabled = True
			End If
		End If
	End Sub
	
	Private Sub cboProtocol_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
	End Sub
	
	Private Sub cboProtocol_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub txtInterval_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInterval.KeyPress
		' AndAlso binds tighter than OrElse, so this keeps backspace (8) or a digit 0-9 (48-57)
		' and blanks any other character.
		If Not (Asc(eventArgs.KeyChar) = 8 OrElse Asc(eventArgs.KeyChar) >= 48 AndAlso Asc(eventArgs.KeyChar) <= 57) Then
			eventArgs.KeyChar = Chr(0)
		End If
	End Sub
	
	Private Sub txtInterval_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInterval.Leave
		Dim iMinInterval As Integer
		
		' Val normalizes the text so CInt below cannot fail on it: "007" becomes "7" and an empty
		' box becomes "0".
		txtInterval.Text = CStr(Val(txtInterval.Text))
		
		' Seconds have a floor of 5, so "3" with "sec" becomes "5"; any other unit only rejects
		' zero, turning "0" into "1".
		If cboInterval.Text = "sec" Then
			'get the minimum interval in terms of seconds
			iMinInterval = 5
			If CInt(txtInterval.Text) < iMinInterval Then
				txtInterval.Text = CStr(iMinInterval)
			End If
		Else
			If CInt(txtInterval.Text) = 0 Then
				txtInterval.Text = CStr(1)
			End If
		End If
		
	End Sub
	
	Private Sub cboInterval_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboInterval.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
	End Sub
	
	Private Sub cboInterval_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboInterval.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboFormatDB_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboFormatDB.KeyDown
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then eventArgs.Handled = True
	End Sub
	
	Private Sub cboFormatDB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboFormatDB.KeyPress
		eventArgs.KeyChar = Chr(0)
	End Sub
	
	''' <summary>
	''' Reformats the displayed values through ConvertHexDec whenever the format choice changes,
	''' except during initialization.
	''' </summary>
	Private Sub cboFormatDB_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFormatDB.TextChanged
		If m_flgInitializing Then Exit Sub
		ConvertHexDec()
	End Sub
	
	' EventSender : Length30Option
	' EventType : Click
	Private Sub opt30_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Length30Option.Click
		
		' If the radio button is selected
		
		If Length30Option.Checked = True Then
			' Example: with m_iQueryCount 100 the maximum is 100 + 9 - 30 = 79; with 10 the sum is
			' -11, not positive, so the maximum falls back to 10.
			m_iHistTrendLength = 30
			' Raised before Maximum and Value are changed, so the scroll changes made here are
			' marked as coming from this handler.
			m_flgExitDisplayValueChanged = True
			If (m_iQueryCount + 9 - m_iHistTrendLength) > 0 Then
				hscDisplay.Maximum = m_iQueryCount + 9 - m_iHistTrendLength
			Else
				hscDisplay.Maximum = m_iQueryCount
			End If
			' Returning the scroll bar to 0 starts the new length at the beginning before
			' PaintHistTrend redraws it.
			hscDisplay.Value = 0
			PaintHistTrend()
		End If
		' Cleared outside the If, so it is reset even when the click leaves the option unchecked.
		m_flgExitDisplayValueChanged = False
	End Sub
	
	' EventSender : Length60Option
	' EventType : Click
	Private Sub opt60_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Length60Option.Click
		
		' If the radio button is selected
		
		If Length60Option.Checked = True Then
			
			m_iHistTrendLength = 60
			m_flgExitDisplayValueChanged = True
			' Same sizing as the 30 handler with length 60: m_iQueryCount 100 gives a maximum of
			' 49.
			If (m_iQueryCount + 9 - m_iHistTrendLength) > 0 Then
				hscDisplay.Maximum = m_iQueryCount + 9 - m_iHistTrendLength
			Else
				hscDisplay.Maximum = m_iQueryCount
			End If
			hscDisplay.Value = 0
			PaintHistTrend()
		End If
		' Reset even if the option is not checked.
		m_flgExitDisplayValueChanged = False
	End Sub
	
	' EventSender : Length90Option
	' EventType : Click
	Private Sub opt90_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Length90Option.Click
		
		' If the radio button is selected
		
		If Length90Option.Checked = True Then
			
			m_iHistTrendLength = 90
			m_flgExitDisplayValueChanged = True
			' With length 90, m_iQueryCount 100 gives a maximum of 19.
			If (m_iQueryCount + 9 - m_iHistTrendLength) > 0 Then
				hscDisplay.Maximum = m_iQueryCount + 9 - m_iHistTrendLength
			Else
				hscDisplay.Maximum = m_iQueryCount
			End If
			hscDisplay.Value = 0
			PaintHistTrend()
		End If
		' Reset even if the option is not checked.
		m_flgExitDisplayValueChanged = False
	End Sub
	
	' EventSender : Length120Option
	' EventType : Click
	Private Sub opt120_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Length120Option.Click
		
		' If the radio button is selected
		
		If Length120Option.Checked = True Then
			
			m_iHistTrendLength = 120
			m_flgExitDisplayValueChanged = True
			' With length 120, m_iQueryCount 100 gives 100 + 9 - 120 = -11, so the maximum becomes
			' 100.
			If (m_iQueryCount + 9 - m_iHistTrendLength) > 0 Then
				hscDisplay.Maximum = m_iQueryCount + 9 - m_iHistTrendLength
			Else
				hscDisplay.Maximum = m_iQueryCount
			End If
			hscDisplay.Value = 0
			PaintHistTrend()
		End If
		' Reset even if the option is not checked.
		m_flgExitDisplayValueChanged = False
	End Sub
	
	' EventSender : cmdSetPens
	' EventType : Click
	Private Sub cmdSetPens_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetPens.Click
		' The form name and serial number are set on the default frmSetPens instance before
		' ShowDialog, which opens it modally and returns only when it closes.
		My.Forms.frmSetPens.f_sFormName = Me.Name
		My.Forms.frmSetPens.f_sSNum = cboSNum.Text
		My.Forms.frmSetPens.ShowDialog()
	End Sub
End Class
