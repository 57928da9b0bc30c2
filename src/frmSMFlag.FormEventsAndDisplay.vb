' Reads and edits 128 device coils starting at address 200 and 128 registers starting at 499,
' using the Modbus 01H, 03H and 05H helpers for the protocol named in f_sProtocol. On load the 128
' buttons are laid out as 16 rows of 8, and the grid is pre-filled with labels 0 to 127 and zero
' values; both views are then read once. Each button keeps its coil state in Tag. A click writes
' the opposite value to one coil and then rereads all the flags. Timer1 refreshes the grid only
' while its tab is selected. A double-click opens frmForceAMData for one register, with polling
' paused while it is open.
Partial Public Class frmSMFlag
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every close path ends here, so the form is disposed after Escape, after the deferred Close
    ''' in DisplaySMFlag, and after the Close in btn_Click, which then calls Dispose once more.
    ''' </summary>
    Private Sub frmSMFlag_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmSMFlag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmSMFlag_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The array must be complete before DisplaySMFlag runs further down, because both
        ' DisplaySMFlag and btn_Click reach the buttons only through btn, by index.
        btn(0) = btn0
        btn(1) = btn1
        btn(2) = btn2
        btn(3) = btn3
        btn(4) = btn4
        btn(5) = btn5
        btn(6) = btn6
        btn(7) = btn7
        btn(8) = btn8
        btn(9) = btn9
        btn(10) = btn10
        btn(11) = btn11
        btn(12) = btn12
        btn(13) = btn13
        btn(14) = btn14
        btn(15) = btn15
        btn(16) = btn16
        btn(17) = btn17
        btn(18) = btn18
        btn(19) = btn19
        btn(20) = btn20
        btn(21) = btn21
        btn(22) = btn22
        btn(23) = btn23
        btn(24) = btn24
        btn(25) = btn25
        btn(26) = btn26
        btn(27) = btn27
        btn(28) = btn28
        btn(29) = btn29
        btn(30) = btn30
        btn(31) = btn31
        btn(32) = btn32
        btn(33) = btn33
        btn(34) = btn34
        btn(35) = btn35
        btn(36) = btn36
        btn(37) = btn37
        btn(38) = btn38
        btn(39) = btn39
        btn(40) = btn40
        btn(41) = btn41
        btn(42) = btn42
        btn(43) = btn43
        btn(44) = btn44
        btn(45) = btn45
        btn(46) = btn46
        btn(47) = btn47
        btn(48) = btn48
        btn(49) = btn49
        btn(50) = btn50
        btn(51) = btn51
        btn(52) = btn52
        btn(53) = btn53
        btn(54) = btn54
        btn(55) = btn55
        btn(56) = btn56
        btn(57) = btn57
        btn(58) = btn58
        btn(59) = btn59
        btn(60) = btn60
        btn(61) = btn61
        btn(62) = btn62
        btn(63) = btn63
        btn(64) = btn64
        btn(65) = btn65
        btn(66) = btn66
        btn(67) = btn67
        btn(68) = btn68
        btn(69) = btn69
        btn(70) = btn70
        btn(71) = btn71
        btn(72) = btn72
        btn(73) = btn73
        btn(74) = btn74
        btn(75) = btn75
        btn(76) = btn76
        btn(77) = btn77
        btn(78) = btn78
        btn(79) = btn79
        btn(80) = btn80
        btn(81) = btn81
        btn(82) = btn82
        btn(83) = btn83
        btn(84) = btn84
        btn(85) = btn85
        btn(86) = btn86
        btn(87) = btn87
        btn(88) = btn88
        btn(89) = btn89

        btn(90) = btn90
        btn(91) = btn91
        btn(92) = btn92
        btn(93) = btn93
        btn(94) = btn94
        btn(95) = btn95
        btn(96) = btn96
        btn(97) = btn97
        btn(98) = btn98
        btn(99) = btn99

        btn(100) = btn100
        btn(101) = btn101

        btn(102) = btn102
        btn(103) = btn103
        btn(104) = btn104
        btn(105) = btn105
        btn(106) = btn106
        btn(107) = btn107
        btn(108) = btn108
        btn(109) = btn109

        btn(110) = btn110
        btn(111) = btn111
        btn(112) = btn112
        btn(113) = btn113
        btn(114) = btn114
        btn(115) = btn115
        btn(116) = btn116
        btn(117) = btn117
        btn(118) = btn118
        btn(119) = btn119

        btn(120) = btn120
        btn(121) = btn121
        btn(122) = btn122
        btn(123) = btn123
        btn(124) = btn124
        btn(125) = btn125
        btn(126) = btn126
        btn(127) = btn127


        Dim i As Integer
        Dim iY0 As Integer = 305
        Dim iX As Integer
        Dim iY As Integer = 55
        Dim iLeft As Integer
        Dim iCol() As Integer
        Dim j, k, i2 As Integer
        Dim iGridDataIndex As Integer

        Me.Size = New Size(813, 706)

        Me.TabMoreInfo.SetBounds(8, 8, 791, 658)

        ' Row i sits at top 55 + 35i and bit j at left 305 - 35j, so j 0 is the rightmost button
        ' and j 7 the leftmost. For example, btn(10) is row 1, j 2, at left 235 and top 90. The
        ' 36-pixel buttons on a 35-pixel pitch overlap by one pixel.
        For i = 0 To 15
            iX = iY + i * 35
            For j = 7 To 0 Step -1
                i2 = i * 8 + j
                iLeft = iY0 - j * 35
                btn(i2).SetBounds(iLeft, iX, 36, 36)
                btn(i2).Text = i2
                btn(i2).Font = g_fFontA675
            Next
        Next

        ' The column labels reuse the x values that the loop gives j 0 to 7, and the row labels
        ' reuse the y values of rows 0 to 15.
        Call Me.SetPos(lblCol0, 305, 17)
        Call Me.SetPos(lblCol1, 270, 17)
        Call Me.SetPos(lblCol2, 235, 17)
        Call Me.SetPos(lblCol3, 200, 17)
        Call Me.SetPos(lblCol4, 165, 17)
        Call Me.SetPos(lblCol5, 130, 17)
        Call Me.SetPos(lblCol6, 95, 17)
        Call Me.SetPos(lblCol7, 60, 17)

        Call Me.SetPos(lblRow0, 22, 55)
        Call Me.SetPos(lblRow1, 22, 90)
        Call Me.SetPos(lblRow2, 22, 125)
        Call Me.SetPos(lblRow3, 22, 160)
        Call Me.SetPos(lblRow4, 22, 195)
        Call Me.SetPos(lblRow5, 22, 230)
        Call Me.SetPos(lblRow6, 22, 265)
        Call Me.SetPos(lblRow7, 22, 300)
        Call Me.SetPos(lblRow8, 22, 335)
        Call Me.SetPos(lblRow9, 22, 370)

        Call Me.SetPos(lblRow10, 22, 405)
        Call Me.SetPos(lblRow11, 22, 440)
        Call Me.SetPos(lblRow12, 22, 475)
        Call Me.SetPos(lblRow13, 22, 510)
        Call Me.SetPos(lblRow14, 22, 545)
        Call Me.SetPos(lblRow15, 22, 580)

        Call Me.SetPos(lblPrompt, 10, 12)

        Me.GridAMData.SetBounds(10, 40, 763, 583)

        ' Flags are not polled. They are read only here and after each button click.
        Call Me.DisplaySMFlag()

        ' Every element of iCol is set to 0, so each value cell starts at 0 until DisplayAMData
        ' overwrites it.
        ReDim iCol(127)
        iGridDataIndex = -1

        Me.GridAMData.RowCount = 16
        ' Each pass of i2 writes 16 labels across two grid rows of 8 label/value pairs. The row
        ' index advances at j 0 and at j 8, and the label is (i2-1)*16 + j. For example, i2 2 and
        ' j 9 go to row 3, cells 2 and 3, label 25.
        For i2 = 1 To 8
            For j = 0 To 15
                iCol(j) = 0
                If j = 0 Or j = 8 Then
                    iGridDataIndex = iGridDataIndex + 1
                End If

                If j <= 7 Then
                    k = j * 2
                Else
                    k = (j - 8) * 2
                End If
                Me.GridAMData.Rows(iGridDataIndex).Cells(k).Value = (i2 - 1) * 16 + j
                Me.GridAMData.Rows(iGridDataIndex).Cells(k + 1).Value = iCol(j)
                Me.GridAMData.Rows(iGridDataIndex).Cells(k + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next j
        Next i2

        Call Me.DisplayAMData()
    End Sub


    Private Sub TabMoreInfo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabMoreInfo.SelectedIndexChanged
        ' Polling stays off on the flags tab. Any tab other than these two leaves the timer as it
        ' was.
        If sender.TabPages(sender.SelectedIndex).Name = "TabSMFlag" Then
            Me.Timer1.Enabled = False
            Exit Sub
        End If
        If sender.TabPages(sender.SelectedIndex).Name = "TabAMData" Then
            Me.Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Timer1 only runs while it is enabled by the AM tab selection, and it is paused while the
    ''' force dialog is open.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Call DisplayAMData()
    End Sub

    Private Sub DisplayAMData()
        Dim strReceived As String
        Dim strData As String
        ' The loop makes 16 requests of 8 registers, advancing the start each time, so it covers
        ' 499 to 626 in the same order as labels 0 to 127.
        Dim iStartAddr As Integer = 499
        Dim iCount As Integer = 8
        Dim i, j, k As Integer

        Dim strRange As String
        Dim m As Integer
        Dim n As Double


        strData = ""
        For i = 1 To 16
            strReceived = ""
            ' The baud-dependent Delay is waited before every request, including the first.
            System.Threading.Thread.Sleep(Delay(f_iBaudRate))
            If f_sProtocol = "RTU" Then
                strReceived = Modbus03H_RTU(f_iStation, iStartAddr, iCount, False)
            ElseIf f_sProtocol = "ASCII" Then
                strReceived = Modbus03H_ASCII(f_iStation, iStartAddr, iCount, False)
            End If

            ' If a read reports an error, the check after the loop skips the whole grid update. An
            ' empty reply while the status is OK only ends the loop, and the data gathered before
            ' it is still shown.
            If g_strErrMessage <> "OK" Or strReceived = "" Then
                Exit For
            End If

            iStartAddr = iStartAddr + iCount

            strData = strData & strReceived
        Next
        If g_strErrMessage <> "OK" Or strData = "" Then
            Exit Sub
        End If

        ' RowCount is reset so that row indexes 0 to 15 exist for the loop below.
        Me.GridAMData.RowCount = 16

        j = -1

        ' Each register is four hex characters. Register n, counting from 1, goes to row (n-1)\8
        ' and value cell 2*((n-1) Mod 8)+1, beside the label written in Load. For example, for n
        ' 10: j became 1 at n 9, k is (10-8-1)*2 = 2, so the value goes to row 1, cell 3, next to
        ' label 9.
        For n = 1 To Len(strData) / 4
            strRange = Mid(strData, (n - 1) * 4 + 1, 4)

            If n Mod 8 = 1 Then
                j = j + 1
            End If

            With Me.GridAMData
                k = ((n - j * 8) - 1) * 2
                m = n - 1
                .Rows(j).Cells(k + 1).Value = GetHexValue(strRange)
                .Rows(j).Cells(k + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
        Next
    End Sub

    Private Sub DisplaySMFlag()
        Dim strReceived As String
        Dim strRange As String
        Dim strFirstByte, strSecondByte As String
        Dim j, k As Integer
        Dim i As Integer = -1
        Dim iCount As Integer = 128
        Dim m, n As Double

        strReceived = ""
        If f_sProtocol = "RTU" Then
            ' All 128 coils from address 200 are read in one request. The reply is consumed below
            ' four hex characters, or two bytes, at a time.
            strReceived = Modbus01H_RTU(f_iStation, 200, iCount, False)
        ElseIf f_sProtocol = "ASCII" Then
            strReceived = Modbus01H_ASCII(f_iStation, 200, iCount, False)
        End If

        ' A lost COM port closes the form instead of showing stale flags, once the dialog's loop runs:
        ' FormClosing disposes the form, and a form disposed in Load makes ShowDialog throw.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If

        ' Each byte's binary string is reversed before the two are joined, so the 16 characters
        ' map in order onto 16 consecutive buttons. Because i carries on across groups, each group
        ' advances it by 16.
        For m = 1 To Len(strReceived) / 4
            strRange = Mid(strReceived, (m - 1) * 4 + 1, 4)

            strFirstByte = Mid(strRange, 1, 2)
            strSecondByte = Mid(strRange, 3, 2)

            strFirstByte = HexToBin(strFirstByte)
            strFirstByte = Reverse(strFirstByte)

            strSecondByte = HexToBin(strSecondByte)
            strSecondByte = Reverse(strSecondByte)

            strRange = strFirstByte & strSecondByte

            For k = 0 To 15
                i = i + 1
                ' Tag mirrors the image and is what btn_Click reads to choose the value it writes.
                ' Any character other than 0 or 1 leaves the button unchanged.
                If Mid(strRange, k + 1, 1) = "0" Then
                    btn(i).Image = Image16.Images(0)
                    btn(i).Tag = "0"
                ElseIf Mid(strRange, k + 1, 1) = "1" Then
                    btn(i).Image = Image16.Images(1)
                    btn(i).Tag = "1"
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' obj is late bound, so any control that has Font, Left and Top works here. Labels get
    ''' g_fFontA9, while the buttons use g_fFontA675.
    ''' </summary>
    Private Sub SetPos(ByRef obj As Object, ByVal x As Integer, ByVal y As Integer)
        obj.Font = g_fFontA9
        obj.Left = x
        obj.Top = y
    End Sub

    Private Sub GridAMData_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAMData.CellDoubleClick
        Dim i1, i As Integer
        Dim iStation As Integer = 499

        ' Header cells report an index of -1 and are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If

        i1 = e.ColumnIndex
        i = e.RowIndex
        ' Even columns hold labels and odd columns hold values, so either cell of a pair resolves
        ' to the same register: 499 + pair + row*8. For example, row 2, column 5 gives 499 + 2 +
        ' 16 = 517, the register labelled 18.
        If i1 Mod 2 = 0 Then
            frmForceAMData.f_sItem = "AM" & sender.Item(i1, i).Value
            frmForceAMData.f_ulngValue = sender.Item(i1 + 1, i).Value
            frmForceAMData.f_iAddr = iStation + (i1 / 2) + (i * 8)
        Else
            frmForceAMData.f_sItem = "AM" & sender.Item(i1 - 1, i).Value
            frmForceAMData.f_ulngValue = sender.Item(i1, i).Value
            frmForceAMData.f_iAddr = iStation + ((i1 - 1) / 2) + (i * 8)
        End If
        frmForceAMData.f_sTitle = "AM Data"
        frmForceAMData.f_ulngRangeLo = 0
        frmForceAMData.f_ulngRangeHi = 65535
        frmForceAMData.f_iStation = f_iStation
        frmForceAMData.f_sProtocol = f_sProtocol
        frmForceAMData.f_iUpdateLen = 4

        ' Polling is stopped while the dialog is open. The grid is reread once after it returns,
        ' and then the timer restarts.
        Me.Timer1.Enabled = False
        frmForceAMData.ShowDialog()
        Call DisplayAMData()
        Me.Timer1.Enabled = True
    End Sub

    Private Sub btn_Click(ByVal Index As Integer)
        Dim iLength As Integer = 128
        Dim strReceived As String = ""
        Dim strValueForce As String = ""
        ' The value written is the opposite of the current Tag, so each click toggles the one coil
        ' at 200 + Index.
        If btn(Index).Tag = "0" Then
            strValueForce = "FF"
        ElseIf btn(Index).Tag = "1" Then
            strValueForce = "00"
        End If

        ' Station 0 always uses the RTU writer, whatever f_sProtocol holds.
        If f_sProtocol = "RTU" Or f_iStation = 0 Then
            strReceived = Modbus05H_RTU(f_iStation, 200 + Index, strValueForce)
        ElseIf f_sProtocol = "ASCII" Then
            strReceived = Modbus05H_ASCII(f_iStation, 200 + Index, strValueForce)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            MsgBox(LoadLangString("0914") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Utility")
            Me.Close()
            Me.Dispose()

            Exit Sub
        End If

        ' On a failed write the button keeps its old image and Tag.
        If g_strErrMessage = "OK" And strReceived <> "" Then
            System.Threading.Thread.Sleep(Delay(f_iBaudRate))
        Else
            MsgBox(LoadLangString("9036") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Utility")
            Exit Sub
        End If

        ' This local flip is followed by the DisplaySMFlag reread at the end, which redraws every
        ' button from the device reply.
        If btn(Index).Tag = "0" Then
            btn(Index).Image = Image16.Images(1)
            btn(Index).Tag = "1"
        ElseIf btn(Index).Tag = "1" Then
            btn(Index).Image = Image16.Images(0)
            btn(Index).Tag = "0"
        End If
        Me.Cursor = Cursors.Default

        Call Me.DisplaySMFlag()
    End Sub

    ''' <summary>
    ''' Each handler passes its fixed index, which is both the number shown on the button and the
    ''' coil offset from address 200.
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

End Class
