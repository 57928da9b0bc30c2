Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Threading

''' <summary>
''' Resize/scroll, comm-parameter update, DO toggle and comm-fail-safe handlers of the 1055 screen,
''' for its 8 output channels.
''' </summary>
Partial Public Class DiDoMonitorForm
    Inherits System.Windows.Forms.Form

	Private Sub frm1055_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		' Resize can fire before Load has set up the controls.
		If m_flgLoaded = False Then Exit Sub
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
		VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
		VScrollBar1.Top = 0
		VScrollBar1.Height = picModule.Height - 3
	End Sub
	
	Private Sub VScrollBar1_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles VScrollBar1.ValueChanged
		grpARModules.Top = iTop1 - VScrollBar1.Value
		SSTabModule.Top = iTop2 - VScrollBar1.Value
		grpDO.Top = iTop3 - VScrollBar1.Value
		grpDI.Top = iTop4 - VScrollBar1.Value
	End Sub
	
	
	Private Sub cmdUpdateModuleCommParameter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
		Dim StationHex As String
        Dim RespondData As String
        Dim StationDec As String = Nothing
        Dim BaudRate As String = Nothing

		
		If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
		
		On Error Resume Next
		
		
		' Guards against a second update starting while one is running. Every exit below must
		' clear m_flgExitUpdate again, as ErrHandle and DisconnectedHandle do.
		If m_flgExitUpdate Then Exit Sub
		m_flgExitUpdate = True
		
		
		' With On Error Resume Next in effect, only this check catches a port that is closed or
		' gone. Errors after it are passed over silently.
		SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
		If Err.Number > 0 Then
			g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
			ComIsDisconnected()
			m_flgExitUpdate = False
			Exit Sub
		End If
		
		StationDec = ""
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		StationDec = txtDec.Text
		' Four-digit hex form of the station to compare against the echoed value: 26 gives "1A",
		' then "0001A", then "001A".
		StationHex = Microsoft.VisualBasic.Right("000" & Hex(StationDec), 4)
		' Registers 299 to 303 are written in order: station, protocol, baud rate, parity, stop
		' bits. The first failure stops the sequence, and registers written before it stay changed
		' on the module.
		RespondData = Modbus06H_RTU(0, 299, StationDec, False)
        ' Short pause between register writes, so each reply is read before the next frame is
        ' sent.
        Thread.Sleep(10)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If
        If RespondData <> StationHex Then
            ErrHandle()
            Exit Sub
        End If

		' The hex box shows only the low two digits, with "*" in front.
		txtHex.Text = "*" & Microsoft.VisualBasic.Right(RespondData, 2)
		
		If cboProtocol.Text = "Modbus-RTU" Then
			BaudRate = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then 
            BaudRate = "0001"
        Else
            BaudRate = "0002"
        End If
		
		
		RespondData = Modbus06H_RTU(0, 300, BaudRate, False)
		
		System.Threading.Thread.Sleep(10)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If
        If RespondData <> BaudRate Then
            ErrHandle()
            Exit Sub
        End If
		
		
		' BaudRate is reused for each code. If the text matches none of these, it keeps the
		' protocol code from the step before.
		If cboBaudRate.Text = "1200" Then
			BaudRate = "0000"
        ElseIf cboBaudRate.Text = "2400" Then 
            BaudRate = "0001"
        ElseIf cboBaudRate.Text = "4800" Then 
            BaudRate = "0002"
        ElseIf cboBaudRate.Text = "9600" Then 
            BaudRate = "0003"
        ElseIf cboBaudRate.Text = "14400" Then 
            BaudRate = "0004"
        ElseIf cboBaudRate.Text = "19200" Then 
            BaudRate = "0005"
        ElseIf cboBaudRate.Text = "28800" Then 
            BaudRate = "0006"
        ElseIf cboBaudRate.Text = "38400" Then 
            BaudRate = "0007"
        ElseIf cboBaudRate.Text = "57600" Then 
            BaudRate = "0008"
        ElseIf cboBaudRate.Text = "115200" Then 
            BaudRate = "0009"
        ElseIf cboBaudRate.Text = "230400" Then 
            BaudRate = "0010"
        ElseIf cboBaudRate.Text = "460800" Then 
            BaudRate = "0011"
        ElseIf cboBaudRate.Text = "921600" Then 
            BaudRate = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then 
            BaudRate = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then 
            BaudRate = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then 
            BaudRate = "0015"
        End If
		
		RespondData = Modbus06H_RTU(0, 301, BaudRate, False)
		
		System.Threading.Thread.Sleep(10)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If
        ' The response is read as hex but the code as decimal: "000A" gives 10, which equals
        ' Val("0010") = 10, so the codes from 10 up still match. The other steps compare the
        ' strings as they are.
        If RespondData = "" Or Val("&H" & RespondData) <> Val(BaudRate) Then
            ErrHandle()
            Exit Sub
        End If
		
		' The parity and stop bit lists also fall through to the previous value on any unmatched
		' text.
		If cboParity.Text = "None" Then
			BaudRate = "0000"
        ElseIf cboParity.Text = "Odd" Then 
            BaudRate = "0001"
        ElseIf cboParity.Text = "Even" Then 
            BaudRate = "0002"
        End If
		
		RespondData = Modbus06H_RTU(0, 302, BaudRate, False)
		
		System.Threading.Thread.Sleep(10)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If
        If RespondData <> BaudRate Then
            ErrHandle()
            Exit Sub
        End If

		If cboStopBits.Text = "1" Then
			BaudRate = "0000"
        ElseIf cboStopBits.Text = "2" Then 
            BaudRate = "0001"
        End If
		
		RespondData = Modbus06H_RTU(0, 303, BaudRate, False)
		
		System.Threading.Thread.Sleep(10)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If
        If RespondData <> BaudRate Then
            ErrHandle()
            Exit Sub
        End If
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		m_flgExitUpdate = False
        SettingForUpdateOK(g_strUpdateSuccess, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, TimerSearch, True)
    End Sub

	
	Private Sub ErrHandle()
		g_strErrMessage = g_strTimeout
		ClearDIDOForTimeout("Disconnected")
		
        SettingForTimeout(g_strErrMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, TimerSearch, True)
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		m_flgExitUpdate = False
	End Sub
	
	Private Sub DisconnectedHandle()
        RemoveModuleNodes(g_SelectedNode)

		Me.Cursor = System.Windows.Forms.Cursors.Default
		MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "IO Module Utility")
		Me.Cursor = System.Windows.Forms.Cursors.Default

		m_flgExitUpdate = False
	End Sub

    Private Sub cmdDO_Click(ByVal Index As Integer)
        Dim DOMask As String
        Dim ListIndex As Integer
        Dim iCurrent As String
        Dim strCurrent As String
        Dim strFirst As String
        Dim strSecond As String
        Dim RespondData As String
        Dim Cmd As String
        Dim k As Integer


        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        RespondData = ""
        Cmd = ""

        ' Tag "0" means the output is off, so the command turns it on. Modbus function 05 uses
        ' FF00 for on and 0000 for off.
        If cmdDO(Index).Tag = "0" Then
            Cmd = "FF"
        ElseIf cmdDO(Index).Tag = "1" Then
            Cmd = "00"
        End If

        If g_flgUpdate = True Then
            g_iStation = 0
        End If

        DOMask = Cmd & "00"

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If

        ' Station 0 is always sent as RTU, whatever the protocol is. In update mode the station
        ' was just forced to 0.
        If g_sProtocol = "RTU" Or g_iStation = 0 Then
            ' The output coils start at address 16, so output Index is coil 16 + Index.
            RespondData = Modbus05H_RTU(g_iStation, 16 + Index, Cmd)
        ElseIf g_sProtocol = "ASCII" Then
            RespondData = Modbus05H_ASCII(g_iStation, 16 + Index, Cmd)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub
        End If
        If g_strErrMessage = "OK" And RespondData <> "" Then

            ' The wait after a good reply depends on the baud rate, so slower lines wait longer
            ' before polling starts again.
            System.Threading.Thread.Sleep(Delay(g_iBaudRate))
        Else
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, TimerSearch, False)
            Exit Sub
        End If

        ' The button's tag, image and grid value flip only after the module has answered. After a
        ' failure they keep the old state.
        If cmdDO(Index).Tag = "0" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdDO(Index).Tag = "1"
            ' Output rows follow the DI rows in the grid, so output Index is row _diCount + Index.
            GridMapping.Rows(_diCount + Index).Cells(2).Value = 1
            GridMapping.Text = CStr(11)

        ElseIf cmdDO(Index).Tag = "1" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdDO(Index).Tag = "0"
            GridMapping.Rows(_diCount + Index).Cells(2).Value = 0
            GridMapping.Text = CStr(0)

        End If

        strFirst = ""
        strSecond = ""
        strCurrent = ""
        If _digitalOutputCount <= 8 Then
            ' A 7-output module is shown as 8 with the top bit at 0. This changes
            ' _digitalOutputCount for the rest of the form's life, including row lookups.
            If (_digitalOutputCount = 7) Then
                _digitalOutputCount = 8
                cmdDO(7).Tag = 0
            End If

            ' Tags are read from the highest output down, four at a time, into one hex digit. With
            ' 8 outputs and outputs 5 and 0 on, "0010" and "0001" give "21".
            For ListIndex = _digitalOutputCount - 1 To 0 Step -1
                k = k + 1
                strCurrent = strCurrent & cmdDO(ListIndex).Tag

                If (k = 4) Then
                    iCurrent = (BinToHex(strCurrent))
                    strSecond = strSecond & CStr(iCurrent)
                    strCurrent = ""
                    k = 0
                End If
            Next

            ' A single hex digit is padded to two.
            If (Len(strSecond) = 1) Then
                strSecond = "0" & strSecond
            End If
        Else

            ' k is not reset after the first nibble. With the 12 outputs cmdDO holds, outputs
            ' 11..8 give strFirst at k=4, and 7..4 and 3..0 give the digits at k=8 and k=12.
            ' Outputs 8 and 0 on give "01" & "0" & "1" = "0x0101".
            For ListIndex = _digitalOutputCount - 1 To 0 Step -1
                k = k + 1
                strCurrent = strCurrent & cmdDO(ListIndex).Tag

                If (k = 4) Then
                    iCurrent = (BinToHex(strCurrent))
                    strFirst = ("0" & CStr(iCurrent))
                    strCurrent = ""
                Else
                    Select Case (k)
                        Case 8, 12
                            iCurrent = (BinToHex(strCurrent))
                            strSecond = strSecond & CStr(iCurrent)
                            strCurrent = ""

                    End Select
                End If
            Next
            strSecond = strFirst & strSecond
        End If

        txtDO.Text = "0x" & strSecond


        Me.Cursor = System.Windows.Forms.Cursors.Default

        g_iSignalFrom = 1
        g_flgCmdPressing = False
        ' Polling starts again only after the button state and hex value are up to date.
        TimerSearch.Enabled = True
    End Sub

    Private Sub cmdDO0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO0.Click
        cmdDO_Click(0)
    End Sub

    Private Sub cmdDO1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO1.Click
        cmdDO_Click(1)
    End Sub

    Private Sub cmdDO2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO2.Click
        cmdDO_Click(2)
    End Sub
    Private Sub cmdDO3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO3.Click
        cmdDO_Click(3)
    End Sub
    Private Sub cmdDO4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO4.Click
        cmdDO_Click(4)
    End Sub
    Private Sub cmdDO5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO5.Click
        cmdDO_Click(5)
    End Sub
    Private Sub cmdDO6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO6.Click
        cmdDO_Click(6)
    End Sub
    Private Sub cmdDO7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO7.Click
        cmdDO_Click(7)
    End Sub
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)
        If g_isTreeProcessing Then
            Exit Sub
        End If
        If Not g_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Module Utility")
            Exit Sub
        End If
        If g_strErrMessage <> "OK" Then Exit Sub

        ' Only Tags of "0" or "1" are toggled. Any other Tag leaves the button as it is.
        If cmdCommFailSafe(Index).Tag = "0" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images.Item(4)
            cmdCommFailSafe(Index).Tag = "1"
        ElseIf cmdCommFailSafe(Index).Tag = "1" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images.Item(5)
            cmdCommFailSafe(Index).Tag = "0"
        End If
    End Sub
    Private Sub cmdCommFailSafe0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe0.Click
        cmdCommFailSafe_Click(0)
    End Sub
    Private Sub cmdCommFailSafe1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe1.Click
        cmdCommFailSafe_Click(1)
    End Sub
    Private Sub cmdCommFailSafe2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe2.Click
        cmdCommFailSafe_Click(2)
    End Sub
    Private Sub cmdCommFailSafe3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe3.Click
        cmdCommFailSafe_Click(3)
    End Sub
    Private Sub cmdCommFailSafe4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe4.Click
        cmdCommFailSafe_Click(4)
    End Sub
    Private Sub cmdCommFailSafe5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe5.Click
        cmdCommFailSafe_Click(5)
    End Sub
    Private Sub cmdCommFailSafe6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe6.Click
        cmdCommFailSafe_Click(6)
    End Sub
    Private Sub cmdCommFailSafe7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe7.Click
        cmdCommFailSafe_Click(7)
    End Sub
    Private Sub txtTimeoutCFS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
        ' Only digits, backspace (8) and the decimal separator get through. Chr(0) cancels any
        ' other key. Several separators can still be typed, which is why cmdUpdateCFS_Click checks
        ' IsNumeric.
        If Asc(eventArgs.KeyChar) = Asc(g_sDecimalSeparator) Then  'Allow the input of the decimal point.
        Else
            If Asc(eventArgs.KeyChar) = 8 Then
            ElseIf Asc(eventArgs.KeyChar) < Asc("0") OrElse Asc(eventArgs.KeyChar) > Asc("9") Then
                eventArgs.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtTimeoutCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave
        ' A number in the current locale is kept whole. Otherwise Val keeps only the leading
        ' numeric part, and an empty entry becomes 0.
        If IsNumeric(sender.Text) Then
            sender.Text = CDbl(sender.Text)
        Else
            sender.Text = Val(sender.Text)
        End If
    End Sub
    Private Sub cmdRestoreCFS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreCFS.Click
        Dim flgIsOK As Boolean
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' A failure to clear the buffers is taken to mean the port is gone. On Error Resume Next
        ' stays in effect for the rest of this method.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        flgIsOK = ReadCFS(True)

        ' SettingParams runs before flgIsOK is tested, so the form is restored even after a failed
        ' read.
        SettingParams(TimerSearch)

        If Not flgIsOK Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Module Utility")
    End Sub
    Private Sub cmdUpdateCFS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateCFS.Click
        Dim sAoValue, sSendString, sReceive, sData() As String
        Dim iTempInteger As Integer
        Dim sTemp, sValue As String, i As Integer

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' Each early exit here resets the cursor and re-enables TimerSearch itself, because
        ' SettingForTimeout and SettingForUpdateOK are not reached on these paths.
        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Module Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Not IsNumeric(txtTimeoutCFS.Text) Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Module Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If CSng(txtTimeoutCFS.Text) < 0 OrElse CSng(txtTimeoutCFS.Text) > 6553.5 Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 6553" & g_sDecimalSeparator & "5" & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Module Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        sSendString = ""
        sAoValue = ""
        ReDim sData(10)

        ' From here on, errors no longer raise, so later failures show up only through
        ' g_strErrMessage and the reply checks.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        iTempInteger = 0
        ' Every group of four states becomes one BinToHex digit in sData(1), sData(2) and so on.
        ' Each state is prepended, so the lowest-numbered output of a group ends up as its last
        ' character. sData(1) to sData(10) hold at most 10 groups, which limits this to 40
        ' outputs.
        For i = 0 To _digitalOutputCount - 1
            If cmdCommFailSafe(i).Tag = "0" Then
                sAoValue = "0" & sAoValue
            ElseIf cmdCommFailSafe(i).Tag = "1" Then
                sAoValue = "1" & sAoValue
            End If

            If (i + 1) Mod 4 = 0 Then
                iTempInteger = iTempInteger + 1
                sData(iTempInteger) = BinToHex(sAoValue)
                sAoValue = ""
            ElseIf i = _digitalOutputCount - 1 Then
                iTempInteger = iTempInteger + 1
                sData(iTempInteger) = BinToHex(sAoValue)
            End If
        Next
        ' An odd number of groups leaves the last byte half filled, so a "0" fills the missing
        ' high nibble. Unused sData slots stay Nothing and add nothing when concatenated.
        If iTempInteger Mod 2 = 1 Then sData(iTempInteger + 1) = "0"

        ' Each byte is sent with its higher group first, so the string reads outputs 7-0, then
        ' 15-8, and so on. With 12 outputs where only outputs 0 and 5 are on, the groups are "1",
        ' "2" and "0", the pad is "0", and the data is "21" & "00".
        sSendString = sData(2) & sData(1) & sData(4) & sData(3) & sData(6) & sData(5) & sData(8) & sData(7) & sData(10) & sData(9)
        sReceive = Modbus0FH_RTU(0, &H30, _digitalOutputCount, sSendString)

        Threading.Thread.Sleep(10)
        ' The multiple-coil write reply carries the start address and count as 4 hex digits each,
        ' so 12 outputs must come back as "0030000C".
        sTemp = VB.Right("000" & Hex(&H30), 4) & VB.Right("000" & Hex(_digitalOutputCount), 4)
        ' A lost port removes the module's nodes. Any other mismatched reply counts as a timeout.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf sReceive <> sTemp Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If

        ' The register holds the timeout in tenths: 2.5 is written as 25, and the limit of 6553.5
        ' becomes 65535, the largest 16-bit value. CInt rounds away any digits past the first
        ' decimal.
        iTempInteger = CInt(CSng(txtTimeoutCFS.Text) * 10)
        sValue = iTempInteger
        ' The write reply must echo the value as 4 hex digits, so 25 is expected back as "0019".
        sTemp = VB.Right("000" & Hex(sValue), 4)

        sReceive = Modbus06H_RTU(0, 64, sValue, False)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf sReceive <> sTemp Then
            If g_strErrMessage = "OK" Then g_strErrMessage = g_strTimeout
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If

        ' The reply is converted from hex to decimal text and split into whole part and tenths.
        ' "0019" becomes "25" and shows as 2.5. A value under 10, such as "5", shows as 0.5.
        sReceive = CInt("&H" & sReceive)
        iTempInteger = CInt(sReceive) \ 10
        txtTimeoutCFS.Text = iTempInteger & g_sDecimalSeparator & VB.Right(sReceive, 1)
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TimerSearch, True)
    End Sub
End Class
