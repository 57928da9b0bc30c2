' Provides the auxiliary K-memory buttons and the analog memory (AM) and KAM grids of this form,
' reading their values from the controller over the serial link. Two combo boxes pick a 128-entry
' bank: one relabels the button array and refreshes it, the other writes address labels into the
' even columns of GridAMData. DisplayAMData and DisplayKAMData read blocks of 8 registers in RTU
' or ASCII mode, join the replies into one string of 4-character hex fields, and write each
' decoded value into the odd column beside its label. Double-clicking an AM cell opens
' frmForceAMData with that cell's register address, then pauses the monitor timer and re-reads the
' grid. The routines share m_iAnalogMem, _auxKMemBank, m_flgPollingErr and the
' initialising/just-loaded flags, and labels and values must keep the same row and column layout.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

#Region "  --- Form Variables"

#End Region

#Region "  --- Local Variables"
#End Region

    ''' <summary>
    ''' Each handler from here to bb127 passes only its own button number to bb_Click, so one
    ''' routine serves every button; when a button is added, the number in the call must match the
    ''' control's number.
    ''' </summary>
    Private Sub bb14_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb14.Click
        Call bb_Click(14)
    End Sub

    Private Sub bb15_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb15.Click
        Call bb_Click(15)
    End Sub

    Private Sub bb16_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb16.Click
        Call bb_Click(16)
    End Sub

    Private Sub bb17_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb17.Click
        Call bb_Click(17)
    End Sub

    Private Sub bb18_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb18.Click
        Call bb_Click(18)
    End Sub

    Private Sub bb19_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb19.Click
        Call bb_Click(19)
    End Sub

    Private Sub bb20_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb20.Click
        Call bb_Click(20)
    End Sub

    Private Sub bb21_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb21.Click
        Call bb_Click(21)
    End Sub

    Private Sub bb22_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb22.Click
        Call bb_Click(22)
    End Sub

    Private Sub bb23_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb23.Click
        Call bb_Click(23)
    End Sub

    Private Sub bb24_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb24.Click
        Call bb_Click(24)
    End Sub

    Private Sub bb25_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb25.Click
        Call bb_Click(25)
    End Sub

    Private Sub bb26_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb26.Click
        Call bb_Click(26)
    End Sub

    Private Sub bb27_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb27.Click
        Call bb_Click(27)
    End Sub

    Private Sub bb28_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb28.Click
        Call bb_Click(28)
    End Sub

    Private Sub bb29_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb29.Click
        Call bb_Click(29)
    End Sub

    Private Sub bb30_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb30.Click
        Call bb_Click(30)
    End Sub

    Private Sub bb31_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb31.Click
        Call bb_Click(31)
    End Sub

    Private Sub bb32_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb32.Click
        Call bb_Click(32)
    End Sub

    Private Sub bb33_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb33.Click
        Call bb_Click(33)
    End Sub

    Private Sub bb34_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb34.Click
        Call bb_Click(34)
    End Sub

    Private Sub bb35_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb35.Click
        Call bb_Click(35)
    End Sub

    Private Sub bb36_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb36.Click
        Call bb_Click(36)
    End Sub

    Private Sub bb37_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb37.Click
        Call bb_Click(37)
    End Sub

    Private Sub bb38_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb38.Click
        Call bb_Click(38)
    End Sub

    Private Sub bb39_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb39.Click
        Call bb_Click(39)
    End Sub

    Private Sub bb40_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb40.Click
        Call bb_Click(40)
    End Sub

    Private Sub bb41_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb41.Click
        Call bb_Click(41)
    End Sub

    Private Sub bb42_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb42.Click
        Call bb_Click(42)
    End Sub

    Private Sub bb43_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb43.Click
        Call bb_Click(43)
    End Sub

    Private Sub bb44_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb44.Click
        Call bb_Click(44)
    End Sub

    Private Sub bb45_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb45.Click
        Call bb_Click(45)
    End Sub

    Private Sub bb46_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb46.Click
        Call bb_Click(46)
    End Sub

    Private Sub bb47_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb47.Click
        Call bb_Click(47)
    End Sub

    Private Sub bb48_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb48.Click
        Call bb_Click(48)
    End Sub

    Private Sub bb49_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb49.Click
        Call bb_Click(49)
    End Sub

    Private Sub bb50_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb50.Click
        Call bb_Click(50)
    End Sub

    Private Sub bb51_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb51.Click
        Call bb_Click(51)
    End Sub

    Private Sub bb52_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb52.Click
        Call bb_Click(52)
    End Sub

    Private Sub bb53_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb53.Click
        Call bb_Click(53)
    End Sub

    Private Sub bb54_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb54.Click
        Call bb_Click(54)
    End Sub

    Private Sub bb55_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb55.Click
        Call bb_Click(55)
    End Sub

    Private Sub bb56_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb56.Click
        Call bb_Click(56)
    End Sub

    Private Sub bb57_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb57.Click
        Call bb_Click(57)
    End Sub

    Private Sub bb58_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb58.Click
        Call bb_Click(58)
    End Sub

    Private Sub bb59_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb59.Click
        Call bb_Click(59)
    End Sub

    Private Sub bb60_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb60.Click
        Call bb_Click(60)
    End Sub

    Private Sub bb61_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb61.Click
        Call bb_Click(61)
    End Sub

    Private Sub bb62_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb62.Click
        Call bb_Click(62)
    End Sub

    Private Sub bb63_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb63.Click
        Call bb_Click(63)
    End Sub

    Private Sub bb64_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb64.Click
        Call bb_Click(64)
    End Sub

    Private Sub bb65_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb65.Click
        Call bb_Click(65)
    End Sub

    Private Sub bb66_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb66.Click
        Call bb_Click(66)
    End Sub

    Private Sub bb67_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb67.Click
        Call bb_Click(67)
    End Sub

    Private Sub bb68_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb68.Click
        Call bb_Click(68)
    End Sub

    Private Sub bb69_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb69.Click
        Call bb_Click(69)
    End Sub

    Private Sub bb70_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb70.Click
        Call bb_Click(70)
    End Sub

    Private Sub bb71_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb71.Click
        Call bb_Click(71)
    End Sub

    Private Sub bb72_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb72.Click
        Call bb_Click(72)
    End Sub

    Private Sub bb73_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb73.Click
        Call bb_Click(73)
    End Sub

    Private Sub bb74_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb74.Click
        Call bb_Click(74)
    End Sub

    Private Sub bb75_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb75.Click
        Call bb_Click(75)
    End Sub

    Private Sub bb76_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb76.Click
        Call bb_Click(76)
    End Sub

    Private Sub bb77_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb77.Click
        Call bb_Click(77)
    End Sub

    Private Sub bb78_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb78.Click
        Call bb_Click(78)
    End Sub

    Private Sub bb79_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb79.Click
        Call bb_Click(79)
    End Sub

    Private Sub bb80_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb80.Click
        Call bb_Click(80)
    End Sub

    Private Sub bb81_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb81.Click
        Call bb_Click(81)
    End Sub

    Private Sub bb82_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb82.Click
        Call bb_Click(82)
    End Sub

    Private Sub bb83_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb83.Click
        Call bb_Click(83)
    End Sub

    Private Sub bb84_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb84.Click
        Call bb_Click(84)
    End Sub

    Private Sub bb85_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb85.Click
        Call bb_Click(85)
    End Sub

    Private Sub bb86_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb86.Click
        Call bb_Click(86)
    End Sub

    Private Sub bb87_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb87.Click
        Call bb_Click(87)
    End Sub

    Private Sub bb88_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb88.Click
        Call bb_Click(88)
    End Sub

    Private Sub bb89_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb89.Click
        Call bb_Click(89)
    End Sub

    Private Sub bb90_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb90.Click
        Call bb_Click(90)
    End Sub

    Private Sub bb91_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb91.Click
        Call bb_Click(91)
    End Sub

    Private Sub bb92_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb92.Click
        Call bb_Click(92)
    End Sub

    Private Sub bb93_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb93.Click
        Call bb_Click(93)
    End Sub

    Private Sub bb94_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb94.Click
        Call bb_Click(94)
    End Sub

    Private Sub bb95_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb95.Click
        Call bb_Click(95)
    End Sub

    Private Sub bb96_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb96.Click
        Call bb_Click(96)
    End Sub

    Private Sub bb97_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb97.Click
        Call bb_Click(97)
    End Sub

    Private Sub bb98_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb98.Click
        Call bb_Click(98)
    End Sub

    Private Sub bb99_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb99.Click
        Call bb_Click(99)
    End Sub

    Private Sub bb100_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb100.Click
        Call bb_Click(100)
    End Sub

    Private Sub bb101_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb101.Click
        Call bb_Click(101)
    End Sub

    Private Sub bb102_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb102.Click
        Call bb_Click(102)
    End Sub

    Private Sub bb103_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb103.Click
        Call bb_Click(103)
    End Sub

    Private Sub bb104_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb104.Click
        Call bb_Click(104)
    End Sub

    Private Sub bb105_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb105.Click
        Call bb_Click(105)
    End Sub

    Private Sub bb106_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb106.Click
        Call bb_Click(106)
    End Sub

    Private Sub bb107_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb107.Click
        Call bb_Click(107)
    End Sub

    Private Sub bb108_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb108.Click
        Call bb_Click(108)
    End Sub

    Private Sub bb109_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb109.Click
        Call bb_Click(109)
    End Sub

    Private Sub bb110_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb110.Click
        Call bb_Click(110)
    End Sub

    Private Sub bb111_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb111.Click
        Call bb_Click(111)
    End Sub

    Private Sub bb112_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb112.Click
        Call bb_Click(112)
    End Sub

    Private Sub bb113_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb113.Click
        Call bb_Click(113)
    End Sub

    Private Sub bb114_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb114.Click
        Call bb_Click(114)
    End Sub

    Private Sub bb115_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb115.Click
        Call bb_Click(115)
    End Sub

    Private Sub bb116_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb116.Click
        Call bb_Click(116)
    End Sub

    Private Sub bb117_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb117.Click
        Call bb_Click(117)
    End Sub

    Private Sub bb118_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb118.Click
        Call bb_Click(118)
    End Sub

    Private Sub bb119_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb119.Click
        Call bb_Click(119)
    End Sub

    Private Sub bb120_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb120.Click
        Call bb_Click(120)
    End Sub

    Private Sub bb121_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb121.Click
        Call bb_Click(121)
    End Sub

    Private Sub bb122_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb122.Click
        Call bb_Click(122)
    End Sub

    Private Sub bb123_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb123.Click
        Call bb_Click(123)
    End Sub

    Private Sub bb124_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb124.Click
        Call bb_Click(124)
    End Sub

    Private Sub bb125_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb125.Click
        Call bb_Click(125)
    End Sub

    Private Sub bb126_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb126.Click
        Call bb_Click(126)
    End Sub

    Private Sub bb127_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bb127.Click
        Call bb_Click(127)
    End Sub


    Private Sub cboAuxMemoryII_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                Handles cboAuxMemoryII.KeyPress
        ' Setting KeyChar from an empty string turns the typed key into a null character, so the
        ' user cannot type text into the box and can only pick a list entry.
        e.KeyChar = ""
    End Sub

    Private Sub cboAuxMemoryII_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles cboAuxMemoryII.TextChanged
        Dim j As Integer
        Dim k As Integer, idx As Integer

        ' Both flags stop the handler early, so text changes made while the form sets up its
        ' controls do not relabel buttons or start a device read.
        If m_flgInitializing = True Then Exit Sub
        If m_flgJustLoaded = True Then Exit Sub

        ' Only these two texts change the bank; any other text leaves _auxKMemBank as it was, and
        ' the labels are rebuilt from that unchanged value.
        Select Case sender.Text
            Case "Auxiliary memory KM0 ~ KM127"
                _auxKMemBank = 1
            Case "Auxiliary memory KM128 ~ KM255"
                _auxKMemBank = 2
        End Select

        ' The loops cover indexes 0 to 127 (16 groups of 8), and each button is labelled
        ' independently, so the downward k order has no effect. With bank 2, button index 5 shows
        ' "133" (5 + 128).
        For j = 0 To 15
            For k = 7 To 0 Step -1
                idx = j * 8 + k
                AuxKButtons(idx).Text = CStr(idx + (_auxKMemBank - 1) * 128)
            Next k
        Next j

        ' The labels change before the refresh call, so the buttons already show the new bank's
        ' numbers when their states are redrawn.
        Call DisplayAuxKMem6145()

    End Sub

    ''' <summary>
    ''' Reads the 128 AM registers of the bank in m_iAnalogMem and fills the value columns of
    ''' GridAMData. It does nothing unless the controller, analog and AM tabs are all selected, so
    ''' only a visible grid triggers serial traffic.
    ''' </summary>
    Private Sub DisplayAMData()
        '======================================================
        'Purpose: Display analog memory in decimal form.
        If SSTabMain.SelectedTab.Name <> "TabController" Then Exit Sub
        If SSTabController.SelectedTab.Name <> "TabAnalog" Then Exit Sub
        If SSTabAnalog.SelectedTab.Name <> "TabAnalogAM" Then Exit Sub


        Dim i As Integer, idx As Integer, wAddr As Integer, wLen As Integer
        Dim strResp As String, strResult As String, strHexValue As String
        Dim dblLen As Double, j As Double

        Dim iClmn As Integer, iRow As Integer

        'Address of AM0-127 is 4000, AM128-255 is 4128...
        wAddr = ((m_iAnalogMem - 1) * 128) + 4000

        ' Each request asks for 8 registers, and the loop below runs 16 times, covering 128
        ' addresses. Bank 3, for example, starts at 4256, and its last request starts at 4376.
        Const nLEN_OF_GROUP As Integer = 8
        wLen = nLEN_OF_GROUP

        ' Appending an empty string turns the unassigned variable into "", so the checks and
        ' concatenations below start from an empty result.
        strResult &= ""

        ' While m_flgPollingErr is set, no request is sent and the grid is filled with zeros. This
        ' routine sets the flag but never clears it.
        If m_flgPollingErr = False Then
            For i = 1 To 16
                strResp = ""
                ' Waits before every request, for a time that Delay computes from the baud rate.
                System.Threading.Thread.Sleep(Delay(f_iBaudRate))
                ' With a protocol other than "RTU" or "ASCII", strResp stays empty and the loop
                ' ends on its first pass, so the zero fill below takes over.
                If f_sProtocol = "RTU" Then
                    strResp = Modbus03H_RTU(f_iStation, wAddr, wLen, False)
                ElseIf f_sProtocol = "ASCII" Then
                    strResp = Modbus03H_ASCII(f_iStation, wAddr, wLen, False)
                End If

                ' A disconnected port leaves at once after calling USBIsDisconnected and restoring
                ' the cursor, and the grid keeps its earlier contents.
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                ' Stops at the first error or empty reply. If the message is still "OK" but a
                ' reply came back empty, the groups already read are shown, and the cells after
                ' them keep their old values.
                If g_strErrMessage <> "OK" Or strResp = "" Then
                    Exit For
                End If
                ' Moves the address on by one group, so successive replies join in address order.
                wAddr += wLen
                strResult &= strResp
            Next i
        End If

        ' On any failure the result becomes 512 zeros, which is 128 fields of "0000", so every
        ' cell of the 16 by 8 layout shows a value.
        If m_flgPollingErr = True OrElse g_strErrMessage <> "OK" OrElse strResult = "" Then
            m_flgPollingErr = True
            strResult = ""
            For i = 1 To 512 '16*32
                strResult &= "0"
            Next
        End If


        GridAMData.RowCount = 16
        iRow = -1
        ' Each register takes 4 hex characters. If the length is not a multiple of 4, the loop
        ' stops at the last whole field.
        dblLen = Len(strResult) / 4
        For j = 1 To dblLen
            strHexValue = Mid(strResult, ((j - 1) * 4) + 1, 4)

            ' A new row starts at j = 1, 9, 17 and so on, which gives 8 values per row.
            If j Mod 8 = 1 Then
                iRow += 1
            End If

            With GridAMData
                ' Gives the even label column for the value's position in its row. For j = 10:
                ' iRow = 1, iClmn = ((10 - 8) - 1) * 2 = 2, and the value goes into cell 3.
                iClmn = ((j - (iRow * 8)) - 1) * 2
                idx = j - 1

                ' Values go only into odd columns; the even columns keep the AM numbers written by
                ' cboAnalogMemory_TextChanged.
                .Rows(iRow).Cells(iClmn + 1).Value = GetHexValue(strHexValue)
                .Rows(iRow).Cells(iClmn + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
        Next j
    End Sub


    Private Sub cboAnalogMemory_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
               Handles cboAnalogMemory.KeyPress
        ' Same as for the K-memory box: the typed key becomes a null character, so the text can
        ' only change by picking a list entry.
        e.KeyChar = ""
    End Sub

    Private Sub cboAnalogMemory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles cboAnalogMemory.TextChanged
        Dim iRowIdx As Integer, iClmn As Integer
        Dim i As Integer, j As Integer

        If m_flgInitializing = True Then Exit Sub
        If m_flgJustLoaded = True Then Exit Sub

        ' Maps the 16 list texts to banks 1 to 16. Any other text leaves m_iAnalogMem unchanged,
        ' and the labels are rebuilt for that bank.
        Select Case sender.Text
            Case "Auxiliary memory AM0 ~ AM127"
                m_iAnalogMem = 1
            Case "Auxiliary memory AM128 ~ AM255"
                m_iAnalogMem = 2
            Case "Auxiliary memory AM256 ~ AM383"
                m_iAnalogMem = 3
            Case "Auxiliary memory AM384 ~ AM511"
                m_iAnalogMem = 4
            Case "Auxiliary memory AM512 ~ AM639"
                m_iAnalogMem = 5
            Case "Auxiliary memory AM640 ~ AM767"
                m_iAnalogMem = 6
            Case "Auxiliary memory AM768 ~ AM895"
                m_iAnalogMem = 7
            Case "Auxiliary memory AM896 ~ AM1023"
                m_iAnalogMem = 8
            Case "Auxiliary memory AM1024 ~ AM1151"
                m_iAnalogMem = 9
            Case "Auxiliary memory AM1152 ~ AM1279"
                m_iAnalogMem = 10
            Case "Auxiliary memory AM1280 ~ AM1407"
                m_iAnalogMem = 11
            Case "Auxiliary memory AM1408 ~ AM1535"
                m_iAnalogMem = 12
            Case "Auxiliary memory AM1536 ~ AM1663"
                m_iAnalogMem = 13
            Case "Auxiliary memory AM1664 ~ AM1791"
                m_iAnalogMem = 14
            Case "Auxiliary memory AM1792 ~ AM1919"
                m_iAnalogMem = 15
            Case "Auxiliary memory AM1920 ~ AM2047"
                m_iAnalogMem = 16
        End Select

        ' Each pass of i fills two rows: j = 0 to 7 fills the first and j = 8 to 15 the second,
        ' which gives 16 rows. Only even columns are written, at (j mod 8) * 2.
        iRowIdx = -1
        GridAMData.RowCount = 16
        For i = 1 To 8
            For j = 0 To 15
                If j = 0 OrElse j = 8 Then
                    iRowIdx += 1
                End If

                If j <= 7 Then
                    iClmn = j * 2
                Else
                    iClmn = (j - 8) * 2
                End If
                ' Example with bank 2, i = 3, j = 9: the row is 5, the column is 2, and the label
                ' is 32 + 9 + 128 = 169. DisplayAMData puts register base + 41 in row 5, column 3,
                ' which matches.
                GridAMData.Rows(iRowIdx).Cells(iClmn).Value = CInt(((i - 1) * 16) + j) + ((m_iAnalogMem - 1) * 128)
            Next j
        Next i
    End Sub

    Private Sub GridAMData_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAMData.CellDoubleClick
        Dim wStartAddr As Integer

        ' This is the same base address that DisplayAMData uses, so the computed address matches
        ' the register shown in the clicked cell.
        wStartAddr = ((m_iAnalogMem - 1) * 128) + 4000

        Dim idx As Integer, idy As Integer

        idx = e.ColumnIndex
        idy = e.RowIndex

        ' Clicks on header cells give negative indexes and are ignored.
        If idx < 0 OrElse idy < 0 Then Exit Sub

        ' An even column is the label cell, with its value one column to the right. An odd column
        ' is the value cell, with its label one column to the left. Both branches find the same
        ' pair.
        If ((idx Mod 2) = 0) Then
            frmForceAMData.f_sItem = "AM" & sender.Item(idx, idy).Value
            frmForceAMData.f_ulngValue = sender.Item(idx + 1, idy).Value
            ' The pair index (column / 2) plus 8 per row gives the offset. Bank 1, row 2, column 4
            ' or 5 gives 4000 + 2 + 16 = 4018.
            frmForceAMData.f_iAddr = wStartAddr + (idx / 2) + (idy * 8)
        Else
            frmForceAMData.f_sItem = "AM" & sender.Item(idx - 1, idy).Value
            frmForceAMData.f_ulngValue = sender.Item(idx, idy).Value
            frmForceAMData.f_iAddr = wStartAddr + ((idx - 1) / 2) + (idy * 8)
        End If

        frmForceAMData.f_sTitle = "Auxiliary memory"
        ' Sets the dialog's allowed range to 0 through 65535.
        frmForceAMData.f_ulngRangeLo = 0
        frmForceAMData.f_ulngRangeHi = 65535
        frmForceAMData.f_iStation = f_iStation
        frmForceAMData.f_sProtocol = f_sProtocol
        frmForceAMData.f_iUpdateLen = 4
        ' Disables the monitor timer so its ticks stop while the modal dialog is open. The grid is
        ' re-read before polling resumes, so it shows any value just written.
        TimerMonitor.Enabled = False
        frmForceAMData.ShowDialog()

        Call DisplayAMData()
        TimerMonitor.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads 64 KAM registers and fills the value columns of GridKAMData. It follows the same steps
    ''' as DisplayAMData, guarded by the KAM tab, and runs only when that tab is selected.
    ''' </summary>
    Private Sub DisplayKAMData()
        '======================================================
        'Purpose: Display KAM memory in decimal form.
        If SSTabMain.SelectedTab.Name <> "TabController" Then Exit Sub
        If SSTabController.SelectedTab.Name <> "TabAnalog" Then Exit Sub
        If SSTabAnalog.SelectedTab.Name <> "TabAnalogKAM" Then Exit Sub


        Dim i As Integer, idx As Integer, wAddr As Integer, wLen As Integer
        Dim strResp As String, strResult As String, strHexValue As String
        Dim dblLen As Double, j As Double

        Dim iClmn As Integer, iRow As Integer

        ' Always starts at register 6048. There is no bank choice, and the 8 requests below cover
        ' 6048 to 6111.
        wAddr = 6048

        Const nLEN_OF_GROUP As Integer = 8
        wLen = nLEN_OF_GROUP

        strResult &= ""

        If m_flgPollingErr = False Then
            ' Runs 8 requests of 8 registers each, which is 64 values, or 256 hex characters on
            ' success.
            For i = 1 To 8
                strResp = ""
                System.Threading.Thread.Sleep(Delay(f_iBaudRate))
                If f_sProtocol = "RTU" Then
                    strResp = Modbus03H_RTU(f_iStation, wAddr, wLen, False)
                ElseIf f_sProtocol = "ASCII" Then
                    strResp = Modbus03H_ASCII(f_iStation, wAddr, wLen, False)
                End If

                ' As in DisplayAMData, a disconnected port leaves the grid untouched after calling
                ' USBIsDisconnected.
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                If g_strErrMessage <> "OK" Or strResp = "" Then
                    Exit For
                End If
                wAddr += wLen
                strResult &= strResp
            Next i
        End If

        ' On any failure the result becomes 256 zeros, which is 64 fields of "0000", filling all 8
        ' rows of 8 values.
        If m_flgPollingErr = True OrElse g_strErrMessage <> "OK" OrElse strResult = "" Then
            m_flgPollingErr = True
            strResult = ""
            For i = 1 To 256 '8*32
                strResult &= "0"
            Next
        End If


        ' Uses 8 rows of 8 values. Labels sit in even columns and values in odd ones, placed by
        ' the same column formula as the AM grid.
        GridKAMData.RowCount = 8
        iRow = -1
        dblLen = Len(strResult) / 4
        For j = 1 To dblLen
            strHexValue = Mid(strResult, ((j - 1) * 4) + 1, 4)

            If j Mod 8 = 1 Then
                iRow += 1
            End If

            With GridKAMData
                ' Example: j = 17 gives iRow = 2 and iClmn = ((17 - 16) - 1) * 2 = 0, so the value
                ' goes into cell 1 of row 2.
                iClmn = ((j - (iRow * 8)) - 1) * 2
                idx = j - 1

                .Rows(iRow).Cells(iClmn + 1).Value = GetHexValue(strHexValue)
                .Rows(iRow).Cells(iClmn + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
        Next j
    End Sub
End Class
