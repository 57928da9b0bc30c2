Option Strict Off
Option Explicit On

Partial Public Class ModuleSettingsForm7
	Inherits System.Windows.Forms.Form
	
	'---------- for CalculateIP ----------
	'-------------------------------------
	
	Private Function GetIEEE(ByVal sPass As String) As String
		' Converts a 32-character IEEE-754 single-precision bit string into decimal text with at
		' most three decimals. Example: "01000000010010000000000000000000" has exponent field 128,
		' so the exponent is 1. Its fraction bits 1001 give 0.5 + 0.0625, so the result is (1 +
		' 0.5625) * 2 = "3.125".
		Dim nSignBit, nExpBit, nFracBit As String
		Dim nExp As Integer
		Dim nFrac As Single
		Dim nDecIEEE As Single
		Dim i As Integer
		Dim sHexHigh, sHexLow, sTmpSplit() As String
		Dim sReturn As String
		
		' Fields are cut by position only. Character 1 is the sign, characters 2-9 are the
		' exponent, and everything from character 10 on is read as fraction bits.
		nSignBit = Mid(sPass, 1, 1)
		nExpBit = Mid(sPass, 2, 8)
		nFracBit = Mid(sPass, 10)
		
		' The 8 exponent bits are converted as two 4-bit halves whose hex digits are joined. For
		' example, 10000000 gives "8" and "0", which are read together as hex 80 = 128.
		sHexHigh = BinToHex(Mid(nExpBit, 1, 4))
		sHexLow = BinToHex(Mid(nExpBit, 5, 4))
		
		' Removing the bias of 127 leaves the signed power of two. Field 128 gives 1, field 127
		' gives 0 and field 1 gives -126.
		nExp = GetHexValue(sHexHigh & sHexLow) - 127
		
		' An all-zero exponent field returns "0" at once, so zero and the denormal values all come
		' back as "0". The sign bit and the decimal handling are skipped. The Integer 0 becomes
		' the String result.
		If nExp = -127 Then
			GetIEEE = 0
			Exit Function
		End If
		
		For i = 1 To Len(nFracBit)
			' With Option Strict Off the one-character string is converted to a number for this
			' comparison, so only "1" adds a weight. A non-numeric character raises a cast error
			' instead of being skipped.
			If Mid(nFracBit, i, 1) = 1 Then
				' Fraction bit i is worth 2^-i, so the first bit adds 0.5, the second 0.25, and so
				' on.
				nFrac = nFrac + 1 / GetPow(2, i)
			End If
		Next i
		
		' The implicit leading 1 is restored here, so exponent 0 with no fraction bits set gives
		' exactly 1. An all-ones exponent field is not special-cased: exponent 128 overflows
		' Single in GetPow, and the value becomes infinity.
		nDecIEEE = (1 + nFrac) * GetPow(2, nExp)
		
		' This uses the same numeric comparison as the fraction bits, so only "1" makes the value
		' negative.
		If nSignBit = 1 Then
			nDecIEEE = nDecIEEE * -1
		End If
		
		'UPGRADE_WARNING: Couldn't resolve default property of object GetIEEE. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		sReturn = CStr(nDecIEEE)
		
		' The split relies on g_sDecimalSeparator matching the separator CStr produced. A whole
		' number such as "3" contains no separator and is returned unchanged.
		If InStr(sReturn, g_sDecimalSeparator) > 0 AndAlso InStr(sReturn, "E") = 0 Then
			sTmpSplit = Split(sReturn, g_sDecimalSeparator)
			' Extra digits are cut, not rounded. For example, 1.23456 becomes "1.234" and -0.9999
			' becomes "-0.999".
			If Len(sTmpSplit(1)) > 3 Then
				'UPGRADE_WARNING: Couldn't resolve default property of object GetIEEE. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				sReturn = sTmpSplit(0) & g_sDecimalSeparator & Mid(sTmpSplit(1), 1, 3)
			Else
				'UPGRADE_WARNING: Couldn't resolve default property of object GetIEEE. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				sReturn = sTmpSplit(0) & g_sDecimalSeparator & sTmpSplit(1)
			End If
		End If
		'UPGRADE_WARNING: Couldn't resolve default property of object GetIEEE. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		GetIEEE = sReturn
	End Function
	
	''' <summary>
	''' Raises nBase to a whole power by repeated multiplication and returns a Single, so negative
	''' powers give fractions. For example, GetPow(2, 3) = 8 and GetPow(2, -3) = 0.125.
	''' </summary>
	Private Function GetPow(ByVal nBase As Long, ByVal nPower As Long) As Single
		Dim i As Long
		
		' Powers 0 and 1 return early because the loops below treat the starting value as one
		' factor already.
		If nPower = 0 Then
			GetPow = 1
			Exit Function
		ElseIf nPower = 1 Then 
			GetPow = nBase
			Exit Function
		End If
		
		GetPow = nBase
		
		If nPower > 0 Then
			' The result already holds one factor of nBase, so the loop adds nPower - 1 more. For
			' nPower 3 it runs twice, giving 2 * 2 * 2 = 8.
			For i = 1 To nPower - 1
				GetPow = GetPow * nBase
			Next i
		Else
			' Counts down from -1 to nPower + 1, building the positive power first and inverting
			' it below. For nPower -3 it runs for -1 and -2, giving 8, then 1 / 8 = 0.125. For
			' nPower -1 it runs zero times, giving 1 / 2.
			For i = -1 To nPower + 1 Step -1
				GetPow = GetPow * nBase
			Next i
			' This is Single division, so a base of 0 with a negative power gives infinity instead
			' of an error.
			GetPow = 1 / GetPow
		End If
	End Function
	
	'UPGRADE_WARNING: Event cboMode.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cboMode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMode.KeyPress
		' Replacing the character with Chr(0) discards every typed key, so the user can only
		' change the mode by picking from the list. cboChannel, cboPower and cboProtocolWiFi
		' follow the same rule.
		e.KeyChar = Chr(0)
	End Sub
	
	'UPGRADE_WARNING: Event cboMode.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cboMode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMode.TextChanged
		' Text changes made before m_flgLoaded is set, such as those while the form is being
		' filled, do not reach SetLayout. SetLayout receives the displayed item text, not an
		' index.
		If Not m_flgLoaded Then Exit Sub
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Call SetLayout(sender.Text)
	End Sub
	
	Private Sub chkEncryption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEncryption.Click
		' Click fires after the box has toggled, so Checked already holds the new state. Setting
		' Checked from code does not raise Click, so the tooltip only follows the user toggling
		' the box.
		If chkEncryption.Checked = False Then
			' An empty string removes the tooltip from txtPassword instead of showing an empty
			' one.
			ToolTip1.SetToolTip(txtPassword, "")
		ElseIf chkEncryption.Checked = True Then 
			ToolTip1.SetToolTip(txtPassword, "Enter 8 numerics or characters at least")
		End If
	End Sub
	
	'******************************* for CalculateIP *******************************
	'UPGRADE_WARNING: Event txtIP1.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtIP1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP1.TextChanged
		' Every edit of an address or mask octet sets m_flgBypassScanIP, whether it was typed or
		' assigned in code. None of these handlers clears it. At three characters focus moves to
		' the next octet. This also happens when Text is set from code and when a Leave handler
		' clamps an octet to "255".
		m_flgBypassScanIP = True
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Len(sender.Text) = 3 Then txtIP2.Focus()
	End Sub
	
	'UPGRADE_WARNING: Event txtIP2.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtIP2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP2.TextChanged
		m_flgBypassScanIP = True
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Len(sender.Text) = 3 Then txtIP3.Focus()
	End Sub
	
	'UPGRADE_WARNING: Event txtIP3.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtIP3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP3.TextChanged
		m_flgBypassScanIP = True
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Len(sender.Text) = 3 Then txtIP4.Focus()
	End Sub
	
	'UPGRADE_WARNING: Event txtIP4.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtIP4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP4.TextChanged
		' The last address octet hands focus to txtMask1, so auto-advance runs through both groups
		' without a stop.
		m_flgBypassScanIP = True
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Len(sender.Text) = 3 Then txtMask1.Focus()
	End Sub
	
	''' <summary>
	''' Only typed spaces are dropped here. Text placed by paste or by code is not filtered.
	''' </summary>
	Private Sub txtSSID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSSID.KeyPress
		'UPGRADE_WARNING: Couldn't resolve default property of object e.KeyChar. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If e.KeyChar = " " Then e.KeyChar = Chr(0)
	End Sub
	
	''' <summary>
	''' The password follows the same rule as txtSSID: typed spaces are dropped and every other
	''' character passes.
	''' </summary>
	Private Sub txtPassword_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
		'UPGRADE_WARNING: Couldn't resolve default property of object e.KeyChar. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If e.KeyChar = " " Then e.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboChannel_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboChannel.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboPower_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPower.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	Private Sub cboProtocolWiFi_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocolWiFi.KeyPress
		e.KeyChar = Chr(0)
	End Sub
	
	'UPGRADE_WARNING: Event txtIP1.KeyDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtIP1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown
		' Right moves on only when the caret is at the end of the text. SelectionStart is the left
		' edge of any selection, so with text selected the key stays in this box. The first octet
		' has no Left handling, so arrows never cross into the previous group.
		If e.KeyCode = System.Windows.Forms.Keys.Right Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If Len(sender.Text) = sender.SelectionStart Then
				txtIP2.Focus()
				txtIP2.SelectionStart = 0
			End If
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtIP2.KeyDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtIP2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyDown
		' In an empty octet either arrow leaves at once, because position 0 is both its start and
		' its end.
		If e.KeyCode = System.Windows.Forms.Keys.Left Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If sender.SelectionStart = 0 Then
				txtIP1.Focus()
				' The caret lands at the end of the previous octet, so pressing Left again walks
				' back through its digits.
				txtIP1.SelectionStart = Len(txtIP1.Text)
			End If
		ElseIf e.KeyCode = System.Windows.Forms.Keys.Right Then 
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If Len(sender.Text) = sender.SelectionStart Then
				txtIP3.Focus()
				txtIP3.SelectionStart = 0
			End If
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtIP3.KeyDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtIP3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP3.KeyDown
		If e.KeyCode = System.Windows.Forms.Keys.Left Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If sender.SelectionStart = 0 Then
				txtIP2.Focus()
				txtIP2.SelectionStart = Len(txtIP2.Text)
			End If
		ElseIf e.KeyCode = System.Windows.Forms.Keys.Right Then 
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If Len(sender.Text) = sender.SelectionStart Then
				txtIP4.Focus()
				txtIP4.SelectionStart = 0
			End If
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtIP4.KeyDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtIP4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP4.KeyDown
		' The last octet handles only Left, so Right never leaves the address group. txtMask4 and
		' txtGway4 follow the same rule.
		If e.KeyCode = System.Windows.Forms.Keys.Left Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If sender.SelectionStart = 0 Then
				txtIP3.Focus()
				txtIP3.SelectionStart = Len(txtIP3.Text)
			End If
		End If
	End Sub
	
	''' <summary>
	''' Only Backspace (8) and the digits 0-9 (48 to 57) pass. Every other character, including
	''' Ctrl-key characters, is replaced by Chr(0) and discarded. Delete and the arrow keys raise no
	''' KeyPress and are not affected. Digits alone allow values up to 999, so the Leave handlers
	''' cap anything over 255 at "255". Empty text stays empty there because Val gives 0 for it.
	''' </summary>
	Private Sub txtIP1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP1.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 ' BackSpace
			Case 48 To 57
			Case Else
				e.KeyChar = Chr(0)
		End Select
	End Sub
	
	Private Sub txtIP2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP2.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 ' BackSpace
			Case 48 To 57
			Case Else
				e.KeyChar = Chr(0)
		End Select
	End Sub
	
	Private Sub txtIP3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP3.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 ' BackSpace
			Case 48 To 57
			Case Else
				e.KeyChar = Chr(0)
		End Select
	End Sub
	
	Private Sub txtIP4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP4.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 ' BackSpace
			Case 48 To 57
			Case Else
				e.KeyChar = Chr(0)
		End Select
	End Sub
	
	'UPGRADE_WARNING: Event txtIP1.Leave may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtIP1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP1.Leave
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Val(sender.Text) > 255 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			sender.Text = "255"
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtIP2.Leave may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtIP2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP2.Leave
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Val(sender.Text) > 255 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			sender.Text = "255"
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtIP3.Leave may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtIP3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP3.Leave
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Val(sender.Text) > 255 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			sender.Text = "255"
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtIP4.Leave may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtIP4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP4.Leave
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Val(sender.Text) > 255 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			sender.Text = "255"
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtMask1.KeyDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtMask1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask1.KeyDown
		' Mask and gateway octets use the same arrow rules as the address octets, and each group
		' is navigated on its own.
		If e.KeyCode = System.Windows.Forms.Keys.Right Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If Len(sender.Text) = sender.SelectionStart Then
				txtMask2.Focus()
				txtMask2.SelectionStart = 0
			End If
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtMask2.KeyDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtMask2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask2.KeyDown
		If e.KeyCode = System.Windows.Forms.Keys.Left Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If sender.SelectionStart = 0 Then
				txtMask1.Focus()
				txtMask1.SelectionStart = Len(txtMask1.Text)
			End If
		ElseIf e.KeyCode = System.Windows.Forms.Keys.Right Then 
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If Len(sender.Text) = sender.SelectionStart Then
				txtMask3.Focus()
				txtMask3.SelectionStart = 0
			End If
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtMask3.KeyDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtMask3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask3.KeyDown
		If e.KeyCode = System.Windows.Forms.Keys.Left Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If sender.SelectionStart = 0 Then
				txtMask2.Focus()
				txtMask2.SelectionStart = Len(txtMask2.Text)
			End If
		ElseIf e.KeyCode = System.Windows.Forms.Keys.Right Then 
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If Len(sender.Text) = sender.SelectionStart Then
				txtMask4.Focus()
				txtMask4.SelectionStart = 0
			End If
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtMask4.KeyDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtMask4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask4.KeyDown
		If e.KeyCode = System.Windows.Forms.Keys.Left Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If sender.SelectionStart = 0 Then
				txtMask3.Focus()
				txtMask3.SelectionStart = Len(txtMask3.Text)
			End If
		End If
	End Sub
	
	''' <summary>
	''' Mask octets use the same filter as the address octets: only Backspace and 0-9.
	''' </summary>
	Private Sub txtMask1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask1.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 ' BackSpace
			Case 48 To 57
			Case Else
				e.KeyChar = Chr(0)
		End Select
	End Sub
	
	Private Sub txtMask2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask2.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8
			Case 48 To 57
			Case Else
				e.KeyChar = Chr(0)
		End Select
	End Sub
	
	Private Sub txtMask3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask3.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8
			Case 48 To 57
			Case Else
				e.KeyChar = Chr(0)
		End Select
	End Sub
	
	Private Sub txtMask4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask4.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8
			Case 48 To 57
			Case Else
				e.KeyChar = Chr(0)
		End Select
	End Sub
	
	'UPGRADE_WARNING: Event txtMask1.Leave may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtMask1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMask1.Leave
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Val(sender.Text) > 255 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			sender.Text = "255"
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtMask2.Leave may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtMask2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMask2.Leave
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Val(sender.Text) > 255 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			sender.Text = "255"
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtMask3.Leave may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtMask3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMask3.Leave
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Val(sender.Text) > 255 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			sender.Text = "255"
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtMask4.Leave may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtMask4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMask4.Leave
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Val(sender.Text) > 255 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			sender.Text = "255"
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtMask1.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtMask1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMask1.TextChanged
		m_flgBypassScanIP = True
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Len(sender.Text) = 3 Then txtMask2.Focus()
	End Sub
	
	'UPGRADE_WARNING: Event txtMask2.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtMask2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMask2.TextChanged
		m_flgBypassScanIP = True
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Len(sender.Text) = 3 Then txtMask3.Focus()
	End Sub
	
	'UPGRADE_WARNING: Event txtMask3.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtMask3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMask3.TextChanged
		m_flgBypassScanIP = True
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Len(sender.Text) = 3 Then txtMask4.Focus()
	End Sub
	
	'UPGRADE_WARNING: Event txtMask4.TextChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtMask4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMask4.TextChanged
		' The last mask octet hands focus to txtGway1.
		m_flgBypassScanIP = True
		'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Len(sender.Text) = 3 Then txtGway1.Focus()
	End Sub
	
	'UPGRADE_WARNING: Event txtGway1.KeyDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtGway1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway1.KeyDown
		If e.KeyCode = System.Windows.Forms.Keys.Right Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If Len(sender.Text) = sender.SelectionStart Then
				txtGway2.Focus()
				txtGway2.SelectionStart = 0
			End If
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtGway2.KeyDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtGway2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway2.KeyDown
		If e.KeyCode = System.Windows.Forms.Keys.Left Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If sender.SelectionStart = 0 Then
				txtGway1.Focus()
				txtGway1.SelectionStart = Len(txtGway1.Text)
			End If
		ElseIf e.KeyCode = System.Windows.Forms.Keys.Right Then 
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If Len(sender.Text) = sender.SelectionStart Then
				txtGway3.Focus()
				txtGway3.SelectionStart = 0
			End If
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtGway3.KeyDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtGway3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway3.KeyDown
		If e.KeyCode = System.Windows.Forms.Keys.Left Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If sender.SelectionStart = 0 Then
				txtGway2.Focus()
				txtGway2.SelectionStart = Len(txtGway2.Text)
			End If
		ElseIf e.KeyCode = System.Windows.Forms.Keys.Right Then 
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If Len(sender.Text) = sender.SelectionStart Then
				txtGway4.Focus()
				txtGway4.SelectionStart = 0
			End If
		End If
	End Sub
	
	'UPGRADE_WARNING: Event txtGway4.KeyDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub txtGway4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway4.KeyDown
		If e.KeyCode = System.Windows.Forms.Keys.Left Then
			'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionStart. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If sender.SelectionStart = 0 Then
				txtGway3.Focus()
				txtGway3.SelectionStart = Len(txtGway3.Text)
			End If
		End If
	End Sub
End Class
