' Shows and toggles two separate 128-point banks of bit memory on a Modbus device, one drawn as
' the btn buttons based at address 4096 and one as the AuxKButtons based at 6144. Picking a range
' in cboAuxMemory sets _auxMemBank, relabels the 128 buttons and calls DisplayAuxMem4097, which
' reads the bank with function 01 and shows each bit as an image and a "0"/"1" Tag. A click goes
' through btn_Click or bb_Click, which writes one coil with function 05 and then flips that button
' locally. The read and write paths share g_strErrMessage, m_flgPollingErr, the bank numbers and
' the two timers, which the write paths stop and restart around each request.
Option Strict Off
Option Explicit On
Partial Public Class frmAnalogInfo
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' 按鍵控制 1->0 0->1
	''' </summary>
	Private Sub btn_Click(ByVal Index As Integer)
		' Toggles one coil in the selected bank and relies on the button's Tag as the current
		' state. It builds and sends a single-coil write, checks the shared error message, waits a
		' baud-rate-dependent delay, and only then flips the button. It does not read the coil
		' back, so the shown state comes from the Tag until DisplayAuxMem4097 runs again.
		Dim strCommand As String
		Dim strStatus As String
		Dim lngAddress As Integer
		Dim lngCnt As Integer
		
		lngCnt = 128
		strCommand = ""
		strStatus = ""
		' Each bank spans 128 consecutive coil addresses starting at 4096. For example, bank 2
		' gives (2-1)*128+4096 = 4224, so button 5 of that bank writes coil 4229.
		lngAddress = (_auxMemBank - 1) * 128 + 4096
		
		' Both timers stay off for the whole write. They are switched back on at the normal end
		' and on the error path.
		TimerMonitor.Enabled = False
		TimerDisplay.Enabled = False
		' The new value is the opposite of the Tag: "FF" switches a coil that shows "0" on, and
		' "00" switches a coil that shows "1" off.
		If btn(Index).Tag = "0" Then
			strStatus = "FF"
		ElseIf btn(Index).Tag = "1" Then 
			strStatus = "00"
		End If
					
		' The RTU frame builder is also used whenever the station number is 0, even when the
		' protocol is "ASCII". The ASCII builder is only reached for a non-zero station.
		If f_sProtocol = "RTU" Or f_iStation = 0 Then
            strCommand = modModbusRTU.Modbus05H_RTU(f_iStation, lngAddress + Index, strStatus)
        ElseIf f_sProtocol = "ASCII" Then 
            strCommand = modModbusASCII.Modbus05H_ASCII(f_iStation, lngAddress + Index, strStatus)
		End If
		
		' A lost port is reported through g_strErrMessage in the form "COM<port> " followed by
		' g_strIsDisconnected. This path hands over to USBIsDisconnected and returns before the
		' timers are re-enabled here.
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			Call USBIsDisconnected()
			Me.Cursor = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If
		
        ' A failed or empty write leaves the button unchanged. It also sets m_flgPollingErr, which
        ' from then on makes DisplayAuxMem4097 skip the device read and show every point as 0.
        If g_strErrMessage <> "OK" OrElse strCommand = "" Then
            MsgBox(LoadLangString("9036") & Space(6), MsgBoxStyle.Exclamation, "Utility")
            TimerMonitor.Enabled = True
            TimerDisplay.Enabled = True
            m_flgPollingErr = True
            Exit Sub
        End If
        ' The pause length comes from Delay for the current baud rate. It runs before the UI
        ' change and before the timers restart.
        Threading.Thread.Sleep(Delay(f_iBaudRate))

        ' The local flip uses the same Tag that chose the written value, so the image and Tag
        ' match what was just sent.
        If btn(Index).Tag = "0" Then
            btn(Index).Image = Image16.Images.Item(4)
            btn(Index).Tag = "1"
        ElseIf btn(Index).Tag = "1" Then 
            btn(Index).Image = Image16.Images.Item(5)
            btn(Index).Tag = "0"
        End If
		
		TimerMonitor.Enabled = True
		TimerDisplay.Enabled = True
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub

	''' <summary>
	''' Reads the 128 coils of the current bank and paints btn(0) to btn(127) from the hex reply. It
	''' only works while the digital page of the controller tab is visible. If the read fails, or an
	''' earlier error flag is set, it substitutes all-zero data, so the buttons still get redrawn as
	''' off.
	''' </summary>
	Private Sub DisplayAuxMem4097()
		Dim lngaddr As Integer
		Dim intx As Integer
		Dim lngCnt As Integer
		Dim strLmb As String
		Dim strHmb As String
		Dim strData As String
		Dim strMem As String
		Dim i As Integer
		Dim j As Double
		Dim k As Integer
		Dim sw As Double
		
		' Both tab checks must pass. Otherwise no request is sent and the buttons keep their last
		' images.
		If SSTabMain.SelectedTab.Name <> "TabController" Then Exit Sub
		If SSTabController.SelectedTab.Name <> "TabDigital" Then Exit Sub

		strData = ""
		k = -1
		lngCnt = 128
        ' The start address uses the same formula as btn_Click, so button k is read from the same
        ' coil it writes.
        lngaddr = (_auxMemBank - 1) * 128 + 4096

        ' Once m_flgPollingErr is set, this method does not query the device. Nothing in this
        ' method clears the flag.
        If Not m_flgPollingErr Then

            If f_sProtocol = "RTU" Then
                strData = modModbusRTU.Modbus01H_RTU(f_iStation, lngaddr, lngCnt, False)
            ElseIf f_sProtocol = "ASCII" Then 
                strData = modModbusASCII.Modbus01H_ASCII(f_iStation, lngaddr, lngCnt, False)
            End If

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call USBIsDisconnected()
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If

            ' The empty Then branch keeps the reply as it is. Any error or empty reply is replaced
            ' by 32 hex zeros, which is 4 characters for each of 8 groups and so 128 bits.
            If g_strErrMessage = "OK" AndAlso strData <> "" Then
            Else
                m_flgPollingErr = True
                strData = ""
                For intx = 1 To 32
                    strData = strData & "0"
                Next intx
            End If
        Else
            ' This branch repeats the fallback so that both error routes paint the same all-off
            ' state.
            m_flgPollingErr = True
            strData = ""
            For intx = 1 To 32
                strData = strData & "0"
            Next intx
        End If

        sw = 1
		' The reply is taken in groups of 4 hex characters, that is 16 bits each. The 32-character
		' fallback gives j = 8, so the loop runs for sw = 1 to 8. The variable is a Double because
		' "/" is floating-point division.
		j = Len(strData) / 4
		Do While sw <= j
			' The group for sw starts at character (sw-1)*4+1. For example, sw = 3 takes
			' characters 9 to 12.
			strMem = Mid(strData, ((sw - 1) * 4 + 1), 4)
			strHmb = Mid(strMem, 1, 2)
			strLmb = Mid(strMem, 3, 2)
			' Each 2-character byte is converted to a bit string and reversed separately, then the
			' two are joined high byte first. The character order within the 16 is therefore
			' reversed byte by byte, not across the whole word.
			strHmb = HexToBin(strHmb)
			strHmb = Reverse(strHmb)
			strLmb = HexToBin(strLmb)
			strLmb = Reverse(strLmb)
			strMem = strHmb & strLmb
			
			' k continues across groups, so group sw fills buttons (sw-1)*16 to (sw-1)*16+15. For
			' example, sw = 3 fills btn(32) to btn(47).
			i = 0
			Do While i <= 15
				k = k + 1
				' Only "0" and "1" change a button. Image 5 with Tag "0" is off and image 4 with
				' Tag "1" is on, the same pair btn_Click uses when it flips a button.
				If Mid(strMem, i + 1, 1) = "0" Then
                    btn(k).Image = Image16.Images.Item(5)
                    btn(k).Tag = "0"
                ElseIf Mid(strMem, i + 1, 1) = "1" Then 
                    btn(k).Image = Image16.Images.Item(4)
                    btn(k).Tag = "1"
                End If
				i = i + 1
			Loop 
			sw = sw + 1
        Loop
    End Sub

    ''' <summary>
    ''' Each of the 128 handlers forwards a fixed index. The index is the button's position in its
    ''' bank, not its memory number.
    ''' </summary>
    Private Sub btn0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn0.Click
        btn_Click(0)
    End Sub
    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        btn_Click(1)
    End Sub
    Private Sub btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2.Click
        btn_Click(2)
    End Sub
    Private Sub btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn3.Click
        btn_Click(3)
    End Sub
    Private Sub btn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn4.Click
        btn_Click(4)
    End Sub
    Private Sub btn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn5.Click
        btn_Click(5)
    End Sub
    Private Sub btn6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn6.Click
        btn_Click(6)
    End Sub
    Private Sub btn7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn7.Click
        btn_Click(7)
    End Sub
    Private Sub btn8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn8.Click
        btn_Click(8)
    End Sub
    Private Sub btn9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn9.Click
        btn_Click(9)
    End Sub
    Private Sub btn10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn10.Click
        btn_Click(10)
    End Sub
    Private Sub btn11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn11.Click
        btn_Click(11)
    End Sub
    Private Sub btn12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn12.Click
        btn_Click(12)
    End Sub
    Private Sub btn13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn13.Click
        btn_Click(13)
    End Sub
    Private Sub btn14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn14.Click
        btn_Click(14)
    End Sub
    Private Sub btn15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn15.Click
        btn_Click(15)
    End Sub
    Private Sub btn16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn16.Click
        btn_Click(16)
    End Sub
    Private Sub btn17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn17.Click
        btn_Click(17)
    End Sub
    Private Sub btn18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn18.Click
        btn_Click(18)
    End Sub
    Private Sub btn19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn19.Click
        btn_Click(19)
    End Sub
    Private Sub btn20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn20.Click
        btn_Click(20)
    End Sub
    Private Sub btn21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn21.Click
        btn_Click(21)
    End Sub
    Private Sub btn22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn22.Click
        btn_Click(22)
    End Sub
    Private Sub btn23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn23.Click
        btn_Click(23)
    End Sub
    Private Sub btn24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn24.Click
        btn_Click(24)
    End Sub
    Private Sub btn25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn25.Click
        btn_Click(25)
    End Sub
    Private Sub btn26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn26.Click
        btn_Click(26)
    End Sub
    Private Sub btn27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn27.Click
        btn_Click(27)
    End Sub
    Private Sub btn28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn28.Click
        btn_Click(28)
    End Sub
    Private Sub btn29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn29.Click
        btn_Click(29)
    End Sub
    Private Sub btn30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn30.Click
        btn_Click(30)
    End Sub
    Private Sub btn31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn31.Click
        btn_Click(31)
    End Sub
    Private Sub btn32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn32.Click
        btn_Click(32)
    End Sub
    Private Sub btn33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn33.Click
        btn_Click(33)
    End Sub
    Private Sub btn34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn34.Click
        btn_Click(34)
    End Sub
    Private Sub btn35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn35.Click
        btn_Click(35)
    End Sub
    Private Sub btn36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn36.Click
        btn_Click(36)
    End Sub
    Private Sub btn37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn37.Click
        btn_Click(37)
    End Sub
    Private Sub btn38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn38.Click
        btn_Click(38)
    End Sub
    Private Sub btn39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn39.Click
        btn_Click(39)
    End Sub
    Private Sub btn40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn40.Click
        btn_Click(40)
    End Sub
    Private Sub btn41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn41.Click
        btn_Click(41)
    End Sub
    Private Sub btn42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn42.Click
        btn_Click(42)
    End Sub
    Private Sub btn43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn43.Click
        btn_Click(43)
    End Sub
    Private Sub btn44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn44.Click
        btn_Click(44)
    End Sub
    Private Sub btn45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn45.Click
        btn_Click(45)
    End Sub
    Private Sub btn46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn46.Click
        btn_Click(46)
    End Sub
    Private Sub btn47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn47.Click
        btn_Click(47)
    End Sub
    Private Sub btn48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn48.Click
        btn_Click(48)
    End Sub
    Private Sub btn49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn49.Click
        btn_Click(49)
    End Sub
    Private Sub btn50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn50.Click
        btn_Click(50)
    End Sub
    Private Sub btn51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn51.Click
        btn_Click(51)
    End Sub
    Private Sub btn52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn52.Click
        btn_Click(52)
    End Sub
    Private Sub btn53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn53.Click
        btn_Click(53)
    End Sub
    Private Sub btn54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn54.Click
        btn_Click(54)
    End Sub
    Private Sub btn55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn55.Click
        btn_Click(55)
    End Sub
    Private Sub btn56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn56.Click
        btn_Click(56)
    End Sub
    Private Sub btn57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn57.Click
        btn_Click(57)
    End Sub
    Private Sub btn58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn58.Click
        btn_Click(58)
    End Sub
    Private Sub btn59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn59.Click
        btn_Click(59)
    End Sub
    Private Sub btn60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn60.Click
        btn_Click(60)
    End Sub
    Private Sub btn61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn61.Click
        btn_Click(61)
    End Sub
    Private Sub btn62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn62.Click
        btn_Click(62)
    End Sub
    Private Sub btn63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn63.Click
        btn_Click(63)
    End Sub
    Private Sub btn64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn64.Click
        btn_Click(64)
    End Sub
    Private Sub btn65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn65.Click
        btn_Click(65)
    End Sub
    Private Sub btn66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn66.Click
        btn_Click(66)
    End Sub
    Private Sub btn67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn67.Click
        btn_Click(67)
    End Sub
    Private Sub btn68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn68.Click
        btn_Click(68)
    End Sub
    Private Sub btn69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn69.Click
        btn_Click(69)
    End Sub
    Private Sub btn70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn70.Click
        btn_Click(70)
    End Sub
    Private Sub btn71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn71.Click
        btn_Click(71)
    End Sub
    Private Sub btn72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn72.Click
        btn_Click(72)
    End Sub
    Private Sub btn73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn73.Click
        btn_Click(73)
    End Sub
    Private Sub btn74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn74.Click
        btn_Click(74)
    End Sub
    Private Sub btn75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn75.Click
        btn_Click(75)
    End Sub
    Private Sub btn76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn76.Click
        btn_Click(76)
    End Sub
    Private Sub btn77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn77.Click
        btn_Click(77)
    End Sub
    Private Sub btn78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn78.Click
        btn_Click(78)
    End Sub
    Private Sub btn79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn79.Click
        btn_Click(79)
    End Sub
    Private Sub btn80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn80.Click
        btn_Click(80)
    End Sub
    Private Sub btn81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn81.Click
        btn_Click(81)
    End Sub
    Private Sub btn82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn82.Click
        btn_Click(82)
    End Sub
    Private Sub btn83_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn83.Click
        btn_Click(83)
    End Sub
    Private Sub btn84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn84.Click
        btn_Click(84)
    End Sub
    Private Sub btn85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn85.Click
        btn_Click(85)
    End Sub
    Private Sub btn86_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn86.Click
        btn_Click(86)
    End Sub
    Private Sub btn87_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn87.Click
        btn_Click(87)
    End Sub
    Private Sub btn88_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn88.Click
        btn_Click(88)
    End Sub
    Private Sub btn89_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn89.Click
        btn_Click(89)
    End Sub
    Private Sub btn90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn90.Click
        btn_Click(90)
    End Sub
    Private Sub btn91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn91.Click
        btn_Click(91)
    End Sub
    Private Sub btn92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn92.Click
        btn_Click(92)
    End Sub
    Private Sub btn93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn93.Click
        btn_Click(93)
    End Sub
    Private Sub btn94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn94.Click
        btn_Click(94)
    End Sub
    Private Sub btn95_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn95.Click
        btn_Click(95)
    End Sub
    Private Sub btn96_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn96.Click
        btn_Click(96)
    End Sub
    Private Sub btn97_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn97.Click
        btn_Click(97)
    End Sub
    Private Sub btn98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn98.Click
        btn_Click(98)
    End Sub
    Private Sub btn99_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn99.Click
        btn_Click(99)
    End Sub
    Private Sub btn100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn100.Click
        btn_Click(100)
    End Sub
    Private Sub btn101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn101.Click
        btn_Click(101)
    End Sub
    Private Sub btn102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn102.Click
        btn_Click(102)
    End Sub
    Private Sub btn103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn103.Click
        btn_Click(103)
    End Sub
    Private Sub btn104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn104.Click
        btn_Click(104)
    End Sub
    Private Sub btn105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn105.Click
        btn_Click(105)
    End Sub
    Private Sub btn106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn106.Click
        btn_Click(106)
    End Sub
    Private Sub btn107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn107.Click
        btn_Click(107)
    End Sub
    Private Sub btn108_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn108.Click
        btn_Click(108)
    End Sub
    Private Sub btn109_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn109.Click
        btn_Click(109)
    End Sub
    Private Sub btn110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn110.Click
        btn_Click(110)
    End Sub
    Private Sub btn111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn111.Click
        btn_Click(111)
    End Sub
    Private Sub btn112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn112.Click
        btn_Click(112)
    End Sub
    Private Sub btn113_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn113.Click
        btn_Click(113)
    End Sub
    Private Sub btn114_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn114.Click
        btn_Click(114)
    End Sub
    Private Sub btn115_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn115.Click
        btn_Click(115)
    End Sub
    Private Sub btn116_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn116.Click
        btn_Click(116)
    End Sub
    Private Sub btn117_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn117.Click
        btn_Click(117)
    End Sub
    Private Sub btn118_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn118.Click
        btn_Click(118)
    End Sub
    Private Sub btn119_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn119.Click
        btn_Click(119)
    End Sub
    Private Sub btn120_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn120.Click
        btn_Click(120)
    End Sub
    Private Sub btn121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn121.Click
        btn_Click(121)
    End Sub
    Private Sub btn122_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn122.Click
        btn_Click(122)
    End Sub
    Private Sub btn123_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn123.Click
        btn_Click(123)
    End Sub
    Private Sub btn124_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn124.Click
        btn_Click(124)
    End Sub
    Private Sub btn125_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn125.Click
        btn_Click(125)
    End Sub
    Private Sub btn126_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn126.Click
        btn_Click(126)
    End Sub
    Private Sub btn127_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn127.Click
        btn_Click(127)
    End Sub

    ''' <summary>
    ''' Replacing every typed key with the null character stops typing from editing the text. The
    ''' range can then only change by picking a list item.
    ''' </summary>
    Private Sub cboAuxMemory_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboAuxMemory.KeyPress
        e.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' Switches the visible btn bank to the range named by the combo's text, relabels the buttons
    ''' with absolute memory numbers, and reloads their states from the device.
    ''' </summary>
    Private Sub cboAuxMemory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAuxMemory.TextChanged
        Dim lngaddr As Integer
        Dim intx As Integer
        Dim k As Integer
        Dim strAddr As Object

        ' Text changes made while the form is initializing or just loaded are ignored, so no
        ' relabel or device read happens then.
        If m_flgInitializing Then Exit Sub
        If m_flgJustLoaded Then Exit Sub
        strAddr = sender.Text
        ' Matching is on the exact English item text. Bank n covers M(128*(n-1)) to M(128*n-1).
        ' Any text that matches none of the 16 items leaves _auxMemBank as it was.
        If strAddr = "Auxiliary memory M0 ~ M127" Then
            _auxMemBank = 1
        ElseIf strAddr = "Auxiliary memory M128 ~ M255" Then 
            _auxMemBank = 2
        ElseIf strAddr = "Auxiliary memory M256 ~ M383" Then 
            _auxMemBank = 3
        ElseIf strAddr = "Auxiliary memory M384 ~ M511" Then 
            _auxMemBank = 4
        ElseIf strAddr = "Auxiliary memory M512 ~ M639" Then 
            _auxMemBank = 5
        ElseIf strAddr = "Auxiliary memory M640 ~ M767" Then 
            _auxMemBank = 6
        ElseIf strAddr = "Auxiliary memory M768 ~ M895" Then 
            _auxMemBank = 7
        ElseIf strAddr = "Auxiliary memory M896 ~ M1023" Then 
            _auxMemBank = 8
        ElseIf strAddr = "Auxiliary memory M1024 ~ M1151" Then 
            _auxMemBank = 9
        ElseIf strAddr = "Auxiliary memory M1152 ~ M1279" Then 
            _auxMemBank = 10
        ElseIf strAddr = "Auxiliary memory M1280 ~ M1407" Then 
            _auxMemBank = 11
        ElseIf strAddr = "Auxiliary memory M1408 ~ M1535" Then 
            _auxMemBank = 12
        ElseIf strAddr = "Auxiliary memory M1536 ~ M1663" Then 
            _auxMemBank = 13
        ElseIf strAddr = "Auxiliary memory M1664 ~ M1791" Then 
            _auxMemBank = 14
        ElseIf strAddr = "Auxiliary memory M1792 ~ M1919" Then 
            _auxMemBank = 15
        ElseIf strAddr = "Auxiliary memory M1920 ~ M2047" Then 
            _auxMemBank = 16
        End If

        ' Auxiliary Memory 
        For intx = 0 To 15
            ' Every one of the 128 buttons is visited, since intx*8+k runs through 0 to 127. The
            ' descending k order does not affect the result. Each label is index plus
            ' (bank-1)*128. For example, in bank 3 button 10 shows 266.
            For k = 7 To 0 Step -1
                lngaddr = intx * 8 + k
                btn(lngaddr).Text = lngaddr + (_auxMemBank - 1) * 128
            Next
        Next

        ' The buttons are reloaded from the device right after relabelling, so the labels and
        ' states refer to the same bank.
        DisplayAuxMem4097()
    End Sub

	''' <summary>
	''' Same toggle sequence as btn_Click, but for the AuxKButtons set. It takes its bank from
	''' _auxKMemBank and its base from 6144, and shares the same timers, error message and
	''' polling-error flag.
	''' </summary>
	Private Sub bb_Click(ByVal Index As Integer)
		Dim strCommand As String
		Dim strStatus As String
		Dim lngAddress As Integer
		
		strCommand = ""
		strStatus = ""
		' For example, bank 1 gives base 6144, so AuxKButtons(3) writes coil 6147. Bank 2 would
		' start at 6272.
		lngAddress = (_auxKMemBank - 1) * 128 + 6144
		
		TimerMonitor.Enabled = False
		TimerDisplay.Enabled = False
		
		If AuxKButtons(Index).Tag = "0" Then
			strStatus = "FF"
		ElseIf AuxKButtons(Index).Tag = "1" Then
			strStatus = "00"
		End If
		
		' As in btn_Click, station 0 always uses the RTU frame regardless of the selected
		' protocol.
		If f_sProtocol = "RTU" Or f_iStation = 0 Then
			strCommand = modModbusRTU.Modbus05H_RTU(f_iStation, lngAddress + Index, strStatus)
		ElseIf f_sProtocol = "ASCII" Then 
			strCommand = modModbusASCII.Modbus05H_ASCII(f_iStation, lngAddress + Index, strStatus)
		End If
		
        ' On a lost port this returns right after USBIsDisconnected and the cursor reset.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' Setting m_flgPollingErr here also makes DisplayAuxKMem6145, and DisplayAuxMem4097, show
        ' all zeros instead of reading.
        If g_strErrMessage <> "OK" OrElse strCommand = "" Then
            MsgBox(LoadLangString("9036") & Space(6), MsgBoxStyle.Exclamation, "Utility")
            TimerMonitor.Enabled = True
            TimerDisplay.Enabled = True
            m_flgPollingErr = True
            Exit Sub
        End If
        ' The same baud-rate delay as btn_Click is applied before the button is updated.
        Threading.Thread.Sleep(Delay(f_iBaudRate))

        ' The button flips from its Tag alone, without reading the coil back.
        If AuxKButtons(Index).Tag = "0" Then
            AuxKButtons(Index).Image = Image16.Images.Item(4)
            AuxKButtons(Index).Tag = "1"
        ElseIf AuxKButtons(Index).Tag = "1" Then 
            AuxKButtons(Index).Image = Image16.Images.Item(5)
            AuxKButtons(Index).Tag = "0"
        End If
		
		TimerMonitor.Enabled = True
		TimerDisplay.Enabled = True
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Reads 128 coils starting at the _auxKMemBank base and paints AuxKButtons from the reply. It
	''' uses the same tab guard, error fallback and hex-to-bit decoding as DisplayAuxMem4097.
	''' </summary>
	Private Sub DisplayAuxKMem6145()
		Dim lngaddr As Integer
		Dim intx As Integer
		Dim lngCnt As Integer
		Dim strLmb As String
		Dim strHmb As String
		Dim strData As String
		Dim strMem As String
		Dim i As Integer
		Dim j As Double
		Dim k As Integer
		Dim sw As Double
		
		If SSTabMain.SelectedTab.Name <> "TabController" Then Exit Sub
		If SSTabController.SelectedTab.Name <> "TabDigital" Then Exit Sub
		
		strData = ""
		k = -1
		lngCnt = 128
		' The start address matches the base used by bb_Click, so both paths use the same coil
		' numbers.
		lngaddr = (_auxKMemBank - 1) * 128 + 6144
		
		' The shared m_flgPollingErr flag controls both banks, so an error on either bank turns
		' this read off as well.
		If Not m_flgPollingErr Then
			
			If f_sProtocol = "RTU" Then
				strData = modModbusRTU.Modbus01H_RTU(f_iStation, lngaddr, lngCnt, False)
			ElseIf f_sProtocol = "ASCII" Then 
				strData = modModbusASCII.Modbus01H_ASCII(f_iStation, lngaddr, lngCnt, False)
			End If
			
			If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
				Call USBIsDisconnected()
				Me.Cursor = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
			
			' On failure the 32-zero string stands in for the reply, which paints every point as
			' off.
			If g_strErrMessage = "OK" AndAlso strData <> "" Then
			Else
				m_flgPollingErr = True
				strData = ""
				For intx = 1 To 32
					strData = strData & "0"
				Next intx
			End If
		Else
			m_flgPollingErr = True
			strData = ""
			For intx = 1 To 32
				strData = strData & "0"
			Next intx
		End If
		
		' The decoding steps through 4-character groups as above. k reaches 16*j-1, which is 127
		' for a 32-character string.
		sw = 1
		j = Len(strData) / 4
		Do While sw <= j
			strMem = Mid(strData, ((sw - 1) * 4 + 1), 4)
			strHmb = Mid(strMem, 1, 2)
			strLmb = Mid(strMem, 3, 2)
			strHmb = HexToBin(strHmb)
			strHmb = Reverse(strHmb)
			strLmb = HexToBin(strLmb)
			strLmb = Reverse(strLmb)
			strMem = strHmb & strLmb
			
			i = 0
			Do While i <= 15
				k = k + 1
				' Image 5 with Tag "0" and image 4 with Tag "1" match the flip done in bb_Click.
				If Mid(strMem, i + 1, 1) = "0" Then
					AuxKButtons(k).Image = Image16.Images.Item(5)
					AuxKButtons(k).Tag = "0"
				ElseIf Mid(strMem, i + 1, 1) = "1" Then 	
					AuxKButtons(k).Image = Image16.Images.Item(4)
					AuxKButtons(k).Tag = "1"
				End If
				i = i + 1
			Loop 
			sw = sw + 1
		Loop 
    End Sub

    ''' <summary>
    ''' Each bb handler passes its fixed position to bb_Click, which adds it to the bank's base
    ''' address.
    ''' </summary>
    Private Sub bb0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb0.Click
        bb_Click(0)
    End Sub
    Private Sub bb1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb1.Click
        bb_Click(1)
    End Sub
    Private Sub bb2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb2.Click
        bb_Click(2)
    End Sub
    Private Sub bb3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb3.Click
        bb_Click(3)
    End Sub
    Private Sub bb4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb4.Click
        bb_Click(4)
    End Sub
    Private Sub bb5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb5.Click
        bb_Click(5)
    End Sub
    Private Sub bb6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb6.Click
        bb_Click(6)
    End Sub
    Private Sub bb7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb7.Click
        bb_Click(7)
    End Sub
    Private Sub bb8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb8.Click
        bb_Click(8)
    End Sub
    Private Sub bb9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb9.Click
        bb_Click(9)
    End Sub
    Private Sub bb10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb10.Click
        bb_Click(10)
    End Sub
    Private Sub bb11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb11.Click
        bb_Click(11)
    End Sub
    Private Sub bb12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb12.Click
        bb_Click(12)
    End Sub
    Private Sub bb13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb13.Click
        bb_Click(13)
    End Sub

End Class
