' Turns the CFS tab pages of this settings form into Modbus writes on SerialPort1, and stops at
' the first entry or device reply that fails. Option Strict Off lets text box strings be assigned
' straight to Integer variables and numbers straight back to Text, and the conversion steps below
' depend on that. The shared g_strErrMessage is read after every serial call before the next step
' runs. The steps therefore run strictly in sequence, and a later block is sent only after the
' earlier one came back good. A successful run ends with the timeout value read from the device
' shown in its box.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class ModuleSettingsForm4
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Validates every field before anything is sent, in this order: timeout, AQ, PA, PF, PR,
	''' ABA, ABF. The first field that fails selects its tab, focuses the field, shows the range and
	''' exits. Every early exit restores the cursor and re-enables TimerSearch itself. Only when all
	''' fields pass does it write six register blocks, three coils and the timeout, then read the
	''' timeout back.
	''' </summary>
	Private Sub cmdUpdateCFS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateCFS.Click
		' AO0 holds each entry after it has been turned into a whole number; assigning the text
		' rounds it to the nearest integer, e.g. "12.7" becomes 13.
		Dim AO0 As Integer
		Dim strReportFG(2) As String
		' sWordH accumulates the hex payload at four hex digits per register, so a six-register
		' block is 24 characters and a three-register block is 12.
		Dim sBitReportFG, sWordH, sWordL, sData, sReportFG As String
		' iCount indexes the three coil radio pairs, 0 to 2.
		Dim iCount As Integer
		
		' When CommandButtonPreHandle returns False the click ends here, before any validation or
		' serial traffic.
		If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
		
		' Val keeps only the leading numeric part, and writing it back normalizes the box, e.g. "
		' 0300abc" shows as "300"; the final readback is compared as text against this normalized
		' value.
		txtTimeoutCFS.Text = Val(txtTimeoutCFS.Text)
		' Each rejection selects the owning tab before calling Focus, because a box on a hidden
		' tab page cannot take focus.
		If Trim(txtTimeoutCFS.Text) = "" Then
			TabSubCFS.SelectedTab = TabAQCFS
			txtTimeoutCFS.Focus()
			MsgBox(LoadLangString(9032) & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		ElseIf Not IsNumeric(txtTimeoutCFS.Text) Then 
			TabSubCFS.SelectedTab = TabAQCFS
			txtTimeoutCFS.Focus()
			MsgBox(LoadLangString(9033) & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		ElseIf Val(txtTimeoutCFS.Text) < 0 Or Val(txtTimeoutCFS.Text) > 32767 Then 
			TabSubCFS.SelectedTab = TabAQCFS
			txtTimeoutCFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 32767" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		
		' All six AQ boxes are normalized before any of them is checked, so boxes after the first
		' failing one already show their Val form when the warning appears.
		txtAQ0CFS.Text = Val(txtAQ0CFS.Text)
		txtAQ1CFS.Text = Val(txtAQ1CFS.Text)
		txtAQ2CFS.Text = Val(txtAQ2CFS.Text)
		txtAQ3CFS.Text = Val(txtAQ3CFS.Text)
		txtAQ4CFS.Text = Val(txtAQ4CFS.Text)
		txtAQ5CFS.Text = Val(txtAQ5CFS.Text)
		' Allowed range is 0 to 4000; the top value 4000 is FA0 in hex and is later padded to
		' "0FA0".
		If Val(txtAQ0CFS.Text) < 0 Or Val(txtAQ0CFS.Text) > 4000 Then 
			TabSubCFS.SelectedTab = TabAQCFS
			txtAQ0CFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ1CFS.Text) < 0 Or Val(txtAQ1CFS.Text) > 4000 Then 
			TabSubCFS.SelectedTab = TabAQCFS
			txtAQ1CFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ2CFS.Text) < 0 Or Val(txtAQ2CFS.Text) > 4000 Then 
			TabSubCFS.SelectedTab = TabAQCFS
			txtAQ2CFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ3CFS.Text) < 0 Or Val(txtAQ3CFS.Text) > 4000 Then 
			TabSubCFS.SelectedTab = TabAQCFS
			txtAQ3CFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ4CFS.Text) < 0 Or Val(txtAQ4CFS.Text) > 4000 Then 
			TabSubCFS.SelectedTab = TabAQCFS
			txtAQ4CFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		' This is the last AQ check; PA normalization only starts after all six pass, so PA boxes
		' keep their typed text while an AQ warning is shown.
		If Val(txtAQ5CFS.Text) < 0 Or Val(txtAQ5CFS.Text) > 4000 Then 
			TabSubCFS.SelectedTab = TabAQCFS
			txtAQ5CFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		
		' The PA tab repeats the six-box pattern with the same 0 to 4000 limits.
		txtAQ0PACFS.Text = Val(txtAQ0PACFS.Text)
		txtAQ1PACFS.Text = Val(txtAQ1PACFS.Text)
		txtAQ2PACFS.Text = Val(txtAQ2PACFS.Text)
		txtAQ3PACFS.Text = Val(txtAQ3PACFS.Text)
		txtAQ4PACFS.Text = Val(txtAQ4PACFS.Text)
		txtAQ5PACFS.Text = Val(txtAQ5PACFS.Text)
		If Val(txtAQ0PACFS.Text) < 0 Or Val(txtAQ0PACFS.Text) > 4000 Then 
			TabSubCFS.SelectedTab = TabPACFS
			txtAQ0PACFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ1PACFS.Text) < 0 Or Val(txtAQ1PACFS.Text) > 4000 Then 
			TabSubCFS.SelectedTab = TabPACFS
			txtAQ1PACFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ2PACFS.Text) < 0 Or Val(txtAQ2PACFS.Text) > 4000 Then 
			TabSubCFS.SelectedTab = TabPACFS
			txtAQ2PACFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ3PACFS.Text) < 0 Or Val(txtAQ3PACFS.Text) > 4000 Then 
			TabSubCFS.SelectedTab = TabPACFS
			txtAQ3PACFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ4PACFS.Text) < 0 Or Val(txtAQ4PACFS.Text) > 4000 Then 
			TabSubCFS.SelectedTab = TabPACFS
			txtAQ4PACFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ5PACFS.Text) < 0 Or Val(txtAQ5PACFS.Text) > 4000 Then 
			TabSubCFS.SelectedTab = TabPACFS
			txtAQ5PACFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		
		txtAQ0PFCFS.Text = Val(txtAQ0PFCFS.Text)
		txtAQ1PFCFS.Text = Val(txtAQ1PFCFS.Text)
		txtAQ2PFCFS.Text = Val(txtAQ2PFCFS.Text)
		txtAQ3PFCFS.Text = Val(txtAQ3PFCFS.Text)
		txtAQ4PFCFS.Text = Val(txtAQ4PFCFS.Text)
		txtAQ5PFCFS.Text = Val(txtAQ5PFCFS.Text)
		
		' PF has a lower bound of 10, so blank or non-numeric entries, which Val turns into 0, are
		' rejected here, unlike the 0-based ranges; the upper bound 10000 is 2710 in hex, exactly
		' four digits.
		If Val(txtAQ0PFCFS.Text) < 10 Or Val(txtAQ0PFCFS.Text) > 10000 Then 
			TabSubCFS.SelectedTab = TabPFCFS
			txtAQ0PFCFS.Focus()
			MsgBox(LoadLangString(9034) & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ1PFCFS.Text) < 10 Or Val(txtAQ1PFCFS.Text) > 10000 Then 
			TabSubCFS.SelectedTab = TabPFCFS
			txtAQ1PFCFS.Focus()
			MsgBox(LoadLangString(9034) & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ2PFCFS.Text) < 10 Or Val(txtAQ2PFCFS.Text) > 10000 Then 
			TabSubCFS.SelectedTab = TabPFCFS
			txtAQ2PFCFS.Focus()
			MsgBox(LoadLangString(9034) & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ3PFCFS.Text) < 10 Or Val(txtAQ3PFCFS.Text) > 10000 Then 
			TabSubCFS.SelectedTab = TabPFCFS
			txtAQ3PFCFS.Focus()
			MsgBox(LoadLangString(9034) & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ4PFCFS.Text) < 10 Or Val(txtAQ4PFCFS.Text) > 10000 Then 
			TabSubCFS.SelectedTab = TabPFCFS
			txtAQ4PFCFS.Focus()
			MsgBox(LoadLangString(9034) & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ5PFCFS.Text) < 10 Or Val(txtAQ5PFCFS.Text) > 10000 Then 
			TabSubCFS.SelectedTab = TabPFCFS
			txtAQ5PFCFS.Focus()
			MsgBox(LoadLangString(9034) & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		
		txtAQ0PRCFS.Text = Val(txtAQ0PRCFS.Text)
		txtAQ1PRCFS.Text = Val(txtAQ1PRCFS.Text)
		txtAQ2PRCFS.Text = Val(txtAQ2PRCFS.Text)
		txtAQ3PRCFS.Text = Val(txtAQ3PRCFS.Text)
		txtAQ4PRCFS.Text = Val(txtAQ4PRCFS.Text)
		txtAQ5PRCFS.Text = Val(txtAQ5PRCFS.Text)
		' PR entries are limited to 0 to 100, which is at most "0064" once encoded.
		If Val(txtAQ0PRCFS.Text) < 0 Or Val(txtAQ0PRCFS.Text) > 100 Then 
			TabSubCFS.SelectedTab = TabPRCFS
			txtAQ0PRCFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 100" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ1PRCFS.Text) < 0 Or Val(txtAQ1PRCFS.Text) > 100 Then 
			TabSubCFS.SelectedTab = TabPRCFS
			txtAQ1PRCFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 100" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ2PRCFS.Text) < 0 Or Val(txtAQ2PRCFS.Text) > 100 Then 
			TabSubCFS.SelectedTab = TabPRCFS
			txtAQ2PRCFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 100" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ3PRCFS.Text) < 0 Or Val(txtAQ3PRCFS.Text) > 100 Then 
			TabSubCFS.SelectedTab = TabPRCFS
			txtAQ3PRCFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 100" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ4PRCFS.Text) < 0 Or Val(txtAQ4PRCFS.Text) > 100 Then 
			TabSubCFS.SelectedTab = TabPRCFS
			txtAQ4PRCFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 100" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ5PRCFS.Text) < 0 Or Val(txtAQ5PRCFS.Text) > 100 Then 
			TabSubCFS.SelectedTab = TabPRCFS
			txtAQ5PRCFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 100" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		
		' ABA and ABF have three boxes each, which matches the three coil radio pairs written
		' later and the register count 3 passed for their blocks.
		txtAQ0ABACFS.Text = Val(txtAQ0ABACFS.Text)
		txtAQ1ABACFS.Text = Val(txtAQ1ABACFS.Text)
		txtAQ2ABACFS.Text = Val(txtAQ2ABACFS.Text)
		If Val(txtAQ0ABACFS.Text) < 0 Or Val(txtAQ0ABACFS.Text) > 4000 Then 
			TabSubCFS.SelectedTab = TabABACFS
			txtAQ0ABACFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ1ABACFS.Text) < 0 Or Val(txtAQ1ABACFS.Text) > 4000 Then 
			TabSubCFS.SelectedTab = TabABACFS
			txtAQ1ABACFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ2ABACFS.Text) < 0 Or Val(txtAQ2ABACFS.Text) > 4000 Then 
			TabSubCFS.SelectedTab = TabABACFS
			txtAQ2ABACFS.Focus()
			MsgBox(LoadLangString(9034) & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		
		txtAQ0ABFCFS.Text = Val(txtAQ0ABFCFS.Text)
		txtAQ1ABFCFS.Text = Val(txtAQ1ABFCFS.Text)
		txtAQ2ABFCFS.Text = Val(txtAQ2ABFCFS.Text)
		' ABF uses the same 10 to 10000 limits as PF.
		If Val(txtAQ0ABFCFS.Text) < 10 Or Val(txtAQ0ABFCFS.Text) > 10000 Then 
			TabSubCFS.SelectedTab = TabABFCFS
			txtAQ0ABFCFS.Focus()
			MsgBox(LoadLangString(9034) & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ1ABFCFS.Text) < 10 Or Val(txtAQ1ABFCFS.Text) > 10000 Then 
			TabSubCFS.SelectedTab = TabABFCFS
			txtAQ1ABFCFS.Focus()
			MsgBox(LoadLangString(9034) & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		If Val(txtAQ2ABFCFS.Text) < 10 Or Val(txtAQ2ABFCFS.Text) > 10000 Then 
			TabSubCFS.SelectedTab = TabABFCFS
			txtAQ2ABFCFS.Focus()
			MsgBox(LoadLangString(9034) & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
			Me.Cursor = System.Windows.Forms.Cursors.Default
			TimerSearch.Enabled = True
			Exit Sub
		End If
		
		sWordL = ""
		sWordH = ""
		ReDim strReportFG(2)
        ' ''Disable serial buffer
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
		SerialPort1.DiscardOutBuffer()
        ' A failing discard is treated as a lost port. The message is built in exactly the form
        ' the later disconnect checks compare against, and ComIsDisconnected then handles it.
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
		' Each value goes text, then Integer, then decimal string, then Hex, which accepts the
		' numeric string. Prefixing "000" and taking the right four characters left-pads it, e.g.
		' 25 becomes "19", then "00019", then "0019".
		AO0 = txtAQ0CFS.Text
		sData = CStr(AO0)
		sWordH = VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ1CFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ2CFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ3CFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ4CFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ5CFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		' Function 10H writes multiple registers: six registers from address 48 carry the 24-digit
		' payload in box order, AQ0 first. The blocks start at 48, 1568, 1584, 1600, 1616 and
		' 1632, and the last five are 16 apart.
		sReportFG = Modbus10H_RTU(0, 48, 6, sWordH)
		' Disconnect is tested before the "OK" test because the disconnect message also differs
		' from "OK" and must reach RemoveModuleNodes; an empty reply counts as failure even when
		' the message is "OK".
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		ElseIf g_strErrMessage <> "OK" Or sReportFG = "" Then 
			ClearFormForTimeout("Disconnected")
			SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
			Exit Sub
		End If
		
		' sWordH is restarted by plain assignment for each block, so no digits carry over from the
		' previous payload.
		AO0 = txtAQ0PACFS.Text
		sData = CStr(AO0)
		sWordH = VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ1PACFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ2PACFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ3PACFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ4PACFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ5PACFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		' The PA block is six registers starting at 1568.
		sReportFG = Modbus10H_RTU(0, 1568, 6, sWordH)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		ElseIf g_strErrMessage <> "OK" Or sReportFG = "" Then 
			ClearFormForTimeout("Disconnected")
			SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
			Exit Sub
		End If
		
		AO0 = txtAQ0PFCFS.Text
		sData = CStr(AO0)
		sWordH = VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ1PFCFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ2PFCFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ3PFCFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ4PFCFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ5PFCFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		' The PF block is written at 1584; its values are at least 10, and 10000 encodes as
		' "2710".
		sReportFG = Modbus10H_RTU(0, 1584, 6, sWordH)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		ElseIf g_strErrMessage <> "OK" Or sReportFG = "" Then 
			ClearFormForTimeout("Disconnected")
			SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
			Exit Sub
		End If
		
		AO0 = txtAQ0PRCFS.Text
		sData = CStr(AO0)
		sWordH = VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ1PRCFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ2PRCFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ3PRCFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ4PRCFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ5PRCFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		' The PR block is written at 1600.
		sReportFG = Modbus10H_RTU(0, 1600, 6, sWordH)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		ElseIf g_strErrMessage <> "OK" Or sReportFG = "" Then 
			ClearFormForTimeout("Disconnected")
			SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
			Exit Sub
		End If
		
		AO0 = txtAQ0ABACFS.Text
		sData = CStr(AO0)
		sWordH = VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ1ABACFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ2ABACFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		' The ABA block carries count 3, so its payload is 12 hex digits.
		sReportFG = Modbus10H_RTU(0, 1616, 3, sWordH)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		ElseIf g_strErrMessage <> "OK" Or sReportFG = "" Then 
			ClearFormForTimeout("Disconnected")
			SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
			Exit Sub
		End If
		
		AO0 = txtAQ0ABFCFS.Text
		sData = CStr(AO0)
		sWordH = VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ1ABFCFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		AO0 = txtAQ2ABFCFS.Text
		sData = CStr(AO0)
		sWordH = sWordH & VB.Right("000" & Hex(sData), 4)
		' The ABF block at 1632 is the last register block, and it is written before any coil.
		sReportFG = Modbus10H_RTU(0, 1632, 3, sWordH)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		ElseIf g_strErrMessage <> "OK" Or sReportFG = "" Then 
			ClearFormForTimeout("Disconnected")
			SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
			Exit Sub
		End If
		
		' Coils are written one request each, at addresses 144, 145 and 146 for index 0, 1 and 2.
		' Unlike the register blocks, they address g_iStation.
		For iCount = 0 To 2
			' In Modbus a coil write sends FF00 for on and 0000 for off; only the high byte is
			' passed to the helper. If neither radio in a pair is checked, sBitReportFG keeps the
			' value from the previous pass.
			If ZeroStateRadios(iCount).Checked = True Then
				sBitReportFG = "00"
			ElseIf optAQn1ABDCFS(iCount).Checked = True Then 
				sBitReportFG = "FF"
			End If
			sWordH = sBitReportFG & "00"
			' Coil writes follow g_sProtocol and pick RTU or ASCII framing, while the register
			' writes above and the timeout write and readback below use the RTU helpers.
			If g_sProtocol = "RTU" Then
				sReportFG = Modbus05H_RTU(g_iStation, 144 + iCount, sBitReportFG)
			ElseIf g_sProtocol = "ASCII" Then 
				sReportFG = Modbus05H_ASCII(g_iStation, 144 + iCount, sBitReportFG)
			End If
			' Inside this loop a disconnect goes to ComIsDisconnected rather than
			' RemoveModuleNodes, and a failure passes False as the last argument of
			' SettingForTimeout, where the other steps pass True.
			If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
				ComIsDisconnected()
				Exit Sub
			ElseIf g_strErrMessage = "OK" And sReportFG <> "" Then 
				' The pause sized by Delay(g_iBaudRate) spaces out successive coil writes; it runs
				' only after a good reply, including after the third coil.
				Threading.Thread.Sleep(Delay(g_iBaudRate))
			Else
				ClearFormForTimeout("Disconnected")
				SettingForTimeout(g_strErrMessage, 48, TimerSearch, False)
				Exit Sub
			End If
		Next iCount
		
		
		' The timeout goes out by function 06H as the decimal string sData, while sWordH holds its
		' four-digit hex form for checking the reply.
		AO0 = txtTimeoutCFS.Text
		sData = CStr(AO0)
		sWordH = VB.Right("000" & Hex(sData), 4)
		sReportFG = Modbus06H_RTU(0, 176, sData, False)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		ElseIf sReportFG <> sWordH Then 
			ClearFormForTimeout("Disconnected")
			SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
			Exit Sub
		End If
		
		g_iSignalFrom = 2
		' Function 03H reads back one register at 176, the same address just written, from
		' g_iStation.
		sReportFG = Modbus03H_RTU(g_iStation, 176, 1, False)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			RemoveModuleNodes(g_SelectedNode)
			Exit Sub
		ElseIf g_strErrMessage <> "OK" Or sReportFG = "" Then 
			ClearFormForTimeout("Disconnected")
			SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
			Exit Sub
		ElseIf CStr(CDbl("&H" & sReportFG)) <> txtTimeoutCFS.Text Then 
			ClearFormForTimeout("Disconnected")
			SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
			Exit Sub
		End If
		' On success the box shows the value read from the device rather than what was typed, and
		' then SettingForUpdateOK reports g_strUpdateSuccess.
		sReportFG = CStr(CDbl("&H" & sReportFG))
		txtTimeoutCFS.Text = sReportFG
		SettingForUpdateOK(g_strUpdateSuccess & Space(6), 64, TimerSearch, True)
	End Sub
End Class
