' Event handlers for the Ethernet settings form: keystroke filters for the ID, port and alias
' boxes, enabling or graying the static address fields, a TCP connect guarded by a timeout thread,
' and the alias write and read commands. m_flgWritingIP lets code fill the gateway boxes without
' its writes counting as user edits, which are recorded in m_flgBypassScanIP. ConnectTcpClient and
' CheckConnect share g_TcpClient and g_iConnectTimeout across two threads. The alias commands run
' in a fixed order: check the text (update only), CommandButtonPreHandle, IsInitMode, two block
' transfers 10 ms apart, then a report chosen by g_strErrMessage.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Microsoft.VisualBasic.FileIO.FileSystem
Partial Public Class EthernetSettingsForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Moves focus on as soon as the third gateway part holds exactly three characters, so typing
	''' "192" jumps to txtGway4. Shorter entries stay put, and Len is applied late-bound to sender's
	''' Text.
	''' </summary>
	Private Sub txtGway3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGway3.TextChanged
		' While m_flgWritingIP is set, code is filling the box, so neither the flag nor the focus
		' jump happens.
		If m_flgWritingIP Then Exit Sub
		' Set on every edit of this box but the DHCP readback's, even a partial one.
		m_flgBypassScanIP = True
		If Len(sender.Text) = 3 Then
			txtGway4.Focus()
		End If
	End Sub

	''' <summary>
	''' Last gateway part, so there is no focus jump, only the edit flag.
	''' </summary>
	Private Sub txtGway4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGway4.TextChanged
		If m_flgWritingIP Then Exit Sub
		m_flgBypassScanIP = True
	End Sub

	''' <summary>
	''' Both option buttons call SetIP, which reads the current Checked state rather than which
	''' button fired, so either click gives the same layout for that state.
	''' </summary>
	Private Sub optDHCP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDHCP.Click
		SetIP()
	End Sub
	Private Sub optUseIP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optUseIP.Click
		SetIP()
	End Sub
	''' <summary>
	''' Backspace (8) and the digits '0' to '9' (48 to 57) pass through unchanged; every other key
	''' has its character replaced with ChrW(0), which keeps it out of the box.
	''' </summary>
	Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 'Backspace
			Case 48 To 57
			Case Else
				e.KeyChar = ChrW(0)
		End Select
	End Sub
	''' <summary>
	''' Same digit-only rule for the local port; the port range is not checked while typing.
	''' </summary>
	Private Sub txtLPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLPort.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 'Backspace
			Case 48 To 57
			Case Else
				e.KeyChar = ChrW(0)
		End Select
	End Sub
	''' <summary>
	''' Same digit-only rule for the remote port.
	''' </summary>
	Private Sub txtRPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRPort.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 'Backspace
			Case 48 To 57
			Case Else
				e.KeyChar = ChrW(0)
		End Select
	End Sub

	''' <summary>
	''' The twelve address, mask and gateway boxes are editable, with black labels, only when DHCP
	''' is off and g_flgUpdate is True. Both other cases disable them and gray the labels, so DHCP
	''' on, or static with g_flgUpdate False, look the same.
	''' </summary>
	Private Sub SetIP()
		If optDHCP.Checked Then
			txtIP1.Enabled = False
			txtIP2.Enabled = False
			txtIP3.Enabled = False
			txtIP4.Enabled = False
			txtMask1.Enabled = False
			txtMask2.Enabled = False
			txtMask3.Enabled = False
			txtMask4.Enabled = False
			txtGway1.Enabled = False
			txtGway2.Enabled = False
			txtGway3.Enabled = False
			txtGway4.Enabled = False
			lblP1.ForeColor = Color.Gray
			lblP2.ForeColor = Color.Gray
			lblP3.ForeColor = Color.Gray
			MaskOneLabel.ForeColor = Color.Gray
			lblM2.ForeColor = Color.Gray
			lblM3.ForeColor = Color.Gray
			lblG1.ForeColor = Color.Gray
			lblG2.ForeColor = Color.Gray
			lblG3.ForeColor = Color.Gray
		Else
			' g_flgUpdate gates editing even when a fixed address is chosen.
			If g_flgUpdate Then
				txtIP1.Enabled = True
				txtIP2.Enabled = True
				txtIP3.Enabled = True
				txtIP4.Enabled = True
				txtMask1.Enabled = True
				txtMask2.Enabled = True
				txtMask3.Enabled = True
				txtMask4.Enabled = True
				txtGway1.Enabled = True
				txtGway2.Enabled = True
				txtGway3.Enabled = True
				txtGway4.Enabled = True
				lblP1.ForeColor = Color.Black
				lblP2.ForeColor = Color.Black
				lblP3.ForeColor = Color.Black
				MaskOneLabel.ForeColor = Color.Black
				lblM2.ForeColor = Color.Black
				lblM3.ForeColor = Color.Black
				lblG1.ForeColor = Color.Black
				lblG2.ForeColor = Color.Black
				lblG3.ForeColor = Color.Black
			Else
				txtIP1.Enabled = False
				txtIP2.Enabled = False
				txtIP3.Enabled = False
				txtIP4.Enabled = False
				txtMask1.Enabled = False
				txtMask2.Enabled = False
				txtMask3.Enabled = False
				txtMask4.Enabled = False
				txtGway1.Enabled = False
				txtGway2.Enabled = False
				txtGway3.Enabled = False
				txtGway4.Enabled = False
				lblP1.ForeColor = Color.Gray
				lblP2.ForeColor = Color.Gray
				lblP3.ForeColor = Color.Gray
				MaskOneLabel.ForeColor = Color.Gray
				lblM2.ForeColor = Color.Gray
				lblM3.ForeColor = Color.Gray
				lblG1.ForeColor = Color.Gray
				lblG2.ForeColor = Color.Gray
				lblG3.ForeColor = Color.Gray
			End If
		End If
	End Sub
	''' <summary>
	''' Runs on its own thread as a connect timeout: it sleeps g_iConnectTimeout milliseconds and
	''' then closes the client if it has not connected. Closing it ends a Connect still waiting in
	''' ConnectTcpClient, and the exception that follows is caught there.
	''' </summary>
	Private Sub CheckConnect()
		' Copied at thread start so the close acts on the client this connect attempt created,
		' even if g_TcpClient is replaced later.
		Dim client As TcpClient = g_TcpClient
		Call Thread.Sleep(g_iConnectTimeout)
		' The client may already be Nothing or closed when the sleep ends, so errors from here
		' on are ignored.
		On Error Resume Next
		If client.Connected = False Then
			client.Close()
		End If
	End Sub

	''' <summary>
	''' Binds the local side to sIP with port 0, so the system picks the local port, and connects to
	''' sServerIP on the port parsed from m_sPortTx. Returns "OK" on success and the exception text
	''' otherwise. The two Parse calls sit outside the Try, so a malformed port string or local
	''' address throws to the caller instead of coming back as a message.
	''' </summary>
	Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String
		Dim iServerPort As Integer = Integer.Parse(m_sPortTx)
		Dim myIPEnd As IPEndPoint

		myIPEnd = New IPEndPoint(IPAddress.Parse(sIP), 0)
		Try
			' Cleared first, so if creating the client fails, for example because sIP is not an
			' address of this machine, g_TcpClient is left as Nothing.
			g_TcpClient = Nothing
			' Read from the timeout box of frmEthernet and used by CheckConnect as milliseconds.
			g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
			g_TcpClient = New TcpClient(myIPEnd)
			' The timeout must be read before the watchdog starts, because the thread reads
			' g_iConnectTimeout only after its sleep. A non-numeric timeout box throws before the
			' client is created, inside the Try, and comes back as a message.
			Dim t As Thread = New Thread(AddressOf CheckConnect)
			t.Start()
			' Blocks until the connection is made, fails, or the timeout thread closes the client.
			g_TcpClient.Connect(sServerIP, iServerPort)
			' False leaves Nagle batching of small sends switched on.
			g_TcpClient.NoDelay = False
		Catch ex As ThreadAbortException
			' Each catch does the same thing: it sets g_iDisconnectedCount to 10 and returns the
			' message. A refused connection, for instance, gives the SocketException text with the
			' count at 10.
			g_iDisconnectedCount = 10
			Return ex.Message
		Catch ex As ArgumentOutOfRangeException
			g_iDisconnectedCount = 10
			Return ex.Message
		Catch ex As SocketException
			g_iDisconnectedCount = 10
			Return ex.Message
		Catch ex As Exception
			g_iDisconnectedCount = 10
			Return ex.Message
		End Try
		' Callers compare against this exact "OK" string.
		Return "OK"
	End Function

	''' <summary>
	''' Reads one register at 223 from g_iStation, over TCP or RTU as m_flgTCP selects. An empty
	''' reply is a failed read and shows g_strErrMessage. A reply of "0001" shows language string
	''' 0922. Both are passed to SettingForUpdateOK and return False. Any other reply, such as
	''' "0000", returns True.
	''' </summary>
	Private Function IsInitMode() As Boolean
		Dim strRead As String
		If m_flgTCP Then
			strRead = Modbus03H_TCP(g_iStation, 223, 1, False)
		Else
			strRead = Modbus03H_RTU(g_iStation, 223, 1, False)
		End If

		If strRead = "" Then
			SettingForUpdateOK(g_strErrMessage & Space(6), MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Exclamation, TimerSearch, True)
			Return False
		End If

		If strRead = "0001" Then
			SettingForUpdateOK(LoadLangString("0922") & Space(6), MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Exclamation, TimerSearch, True)
			Return False
		End If

		Return True
	End Function
	''' <summary>
	''' Passes the link label's text to the shell, so that text must be something the shell can
	''' open.
	''' </summary>
	Private Sub lnkToIP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkToIP.LinkClicked
		System.Diagnostics.Process.Start(lnkToIP.Text)
	End Sub
	''' <summary>
	''' Alias rule: backspace, digits, space (32), 'A' to 'Z' (65 to 90) and 'a' to 'z' (97 to 122)
	''' pass, the empty branches meaning "accept". Anything else, punctuation included, is replaced
	''' with ChrW(0).
	''' </summary>
	Private Sub txtDQ0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDQ0.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 'Backspace
			Case 48 To 57
			Case Else
				If Asc(e.KeyChar) = 32 Then

				ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then

				ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then

				Else
					e.KeyChar = ChrW(0)
				End If
		End Select
	End Sub
	''' <summary>
	''' Same alias rule as txtDQ0, repeated for each digital-output alias box.
	''' </summary>
	Private Sub txtDQ1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDQ1.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 'Backspace
			Case 48 To 57
			Case Else
				If Asc(e.KeyChar) = 32 Then

				ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then

				ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then

				Else
					e.KeyChar = ChrW(0)
				End If
		End Select
	End Sub
	Private Sub txtDQ2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDQ2.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 'Backspace
			Case 48 To 57
			Case Else
				If Asc(e.KeyChar) = 32 Then

				ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then

				ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then

				Else
					e.KeyChar = ChrW(0)
				End If
		End Select
	End Sub
	Private Sub txtDQ3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDQ3.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 'Backspace
			Case 48 To 57
			Case Else
				If Asc(e.KeyChar) = 32 Then

				ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then

				ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then

				Else
					e.KeyChar = ChrW(0)
				End If
		End Select
	End Sub

	''' <summary>
	''' The digital-input alias boxes, txtDI0 to txtDI7, use the same alias rule as the txtDQ boxes.
	''' </summary>
	Private Sub txtDI0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI0.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 'Backspace
			Case 48 To 57
			Case Else
				If Asc(e.KeyChar) = 32 Then

				ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then

				ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then

				Else
					e.KeyChar = ChrW(0)
				End If
		End Select
	End Sub
	Private Sub txtDI1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI1.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 'Backspace
			Case 48 To 57
			Case Else
				If Asc(e.KeyChar) = 32 Then

				ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then

				ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then

				Else
					e.KeyChar = ChrW(0)
				End If
		End Select
	End Sub
	Private Sub txtDI2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI2.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 'Backspace
			Case 48 To 57
			Case Else
				If Asc(e.KeyChar) = 32 Then

				ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then

				ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then

				Else
					e.KeyChar = ChrW(0)
				End If
		End Select
	End Sub
	Private Sub txtDI3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI3.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 'Backspace
			Case 48 To 57
			Case Else
				If Asc(e.KeyChar) = 32 Then

				ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then

				ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then

				Else
					e.KeyChar = ChrW(0)
				End If
		End Select
	End Sub
	Private Sub txtDI4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI4.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 'Backspace
			Case 48 To 57
			Case Else
				If Asc(e.KeyChar) = 32 Then

				ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then

				ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then

				Else
					e.KeyChar = ChrW(0)
				End If
		End Select
	End Sub
	Private Sub txtDI5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI5.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 'Backspace
			Case 48 To 57
			Case Else
				If Asc(e.KeyChar) = 32 Then

				ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then

				ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then

				Else
					e.KeyChar = ChrW(0)
				End If
		End Select
	End Sub
	Private Sub txtDI6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI6.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 'Backspace
			Case 48 To 57
			Case Else
				If Asc(e.KeyChar) = 32 Then

				ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then

				ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then

				Else
					e.KeyChar = ChrW(0)
				End If
		End Select
	End Sub
	Private Sub txtDI7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI7.KeyPress
		Select Case Asc(e.KeyChar)
			Case 8 'Backspace
			Case 48 To 57
			Case Else
				If Asc(e.KeyChar) = 32 Then

				ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then

				ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then

				Else
					e.KeyChar = ChrW(0)
				End If
		End Select
	End Sub
	''' <summary>
	''' Checks every character of each DO alias box, then each DI alias box, against the same rule
	''' the keystroke filters apply. At the first bad character it focuses that box, selects all of
	''' its text, shows language string 0076 and returns before anything is sent. Empty boxes pass,
	''' since the inner loop runs zero times.
	''' </summary>
	Private Sub cmdUpdateAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateAlias.Click
		For i As Integer = 0 To UBound(txtDOAlias)
			For j As Integer = 1 To Len(txtDOAlias(i).Text)
				Select Case Asc(Mid(txtDOAlias(i).Text, j, 1))
					Case 8 'Backspace
					Case 48 To 57
					Case Else
						If Asc(Mid(txtDOAlias(i).Text, j, 1)) = 32 Then

						ElseIf Asc(Mid(txtDOAlias(i).Text, j, 1)) >= 65 AndAlso Asc(Mid(txtDOAlias(i).Text, j, 1)) <= 90 Then

						ElseIf Asc(Mid(txtDOAlias(i).Text, j, 1)) >= 97 AndAlso Asc(Mid(txtDOAlias(i).Text, j, 1)) <= 122 Then

						Else
							txtDOAlias(i).Focus()
							txtDOAlias(i).SelectionStart = 0
							txtDOAlias(i).SelectionLength = Len(txtDOAlias(i).Text)
							MsgBox(LoadLangString("0076") & Space(6), MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, "Talmaris")
							Exit Sub
						End If
				End Select
			Next
		Next

		' Checked only after every DO alias passes, so a bad DO entry is reported before any DI
		' entry.
		For i As Integer = 0 To UBound(txtDIAlias)
			For j As Integer = 1 To Len(txtDIAlias(i).Text)
				Select Case Asc(Mid(txtDIAlias(i).Text, j, 1))
					Case 8 'Backspace
					Case 48 To 57
					Case Else
						If Asc(Mid(txtDIAlias(i).Text, j, 1)) = 32 Then

						ElseIf Asc(Mid(txtDIAlias(i).Text, j, 1)) >= 65 AndAlso Asc(Mid(txtDIAlias(i).Text, j, 1)) <= 90 Then

						ElseIf Asc(Mid(txtDIAlias(i).Text, j, 1)) >= 97 AndAlso Asc(Mid(txtDIAlias(i).Text, j, 1)) <= 122 Then

						Else
							txtDIAlias(i).Focus()
							txtDIAlias(i).SelectionStart = 0
							txtDIAlias(i).SelectionLength = Len(txtDIAlias(i).Text)
							MsgBox(LoadLangString("0076") & Space(6), MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, "Talmaris")
							Exit Sub
						End If
				End Select
			Next
		Next
		' Either check failing stops the command before anything is written to the device.
		If CommandButtonPreHandle(TimerSearch) = False Then
			Exit Sub
		End If

		If IsInitMode() = False Then
			Exit Sub
		End If
		' The two writes run in this order with a 10 ms pause between them. Only g_strErrMessage
		' as it stands after the second call decides the report.
		WriteData(1095, 8, 1)
		System.Threading.Thread.Sleep(10)
		WriteData(1255, 4, 2)
		' On failure, SettingParams runs before the error box; on success, g_strUpdateSuccess goes
		' to SettingForUpdateOK.
		If g_strErrMessage <> "OK" Then
			SettingParams(TimerSearch)
			MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Information, "Talmaris")
		Else
			SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Information, TimerSearch, True)
		End If
	End Sub
	''' <summary>
	''' Mirrors cmdUpdateAlias, using ReadData with the same arguments, order and 10 ms gap. It has
	''' no alias text check. On success it reports language string 0512.
	''' </summary>
	Private Sub cmdRestoreAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRestoreAlias.Click
		If CommandButtonPreHandle(TimerSearch) = False Then
			Exit Sub
		End If

		If IsInitMode() = False Then
			Exit Sub
		End If
		ReadData(1095, 8, 1)
		System.Threading.Thread.Sleep(10)
		ReadData(1255, 4, 2)
		If g_strErrMessage <> "OK" Then
			SettingParams(TimerSearch)
			MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Information, "Talmaris")
		Else
			SettingForUpdateOK(LoadLangString("0512") & Space(6), MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Information, TimerSearch, True)
		End If
	End Sub
End Class
