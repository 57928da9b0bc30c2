' Polls a Modbus module over the serial port and shows the state of its digital outputs on the
' form. DisplayDIDO clears the port buffers, then, whenever m_iMonitorCount is outside 0 to 1,
' re-reads the module identity at address 210 and, if it matches, compares parity and stop bits
' read from address 302 with g_sSettings to set m_flgPass. Other calls keep the m_flgPass left by
' an earlier call. Once passed, it reads _doCount coils from address 16 and shows the value as
' hex, as button images and as mapping grid rows. A double-click handler drives outputs 7 down to
' 0 when a test flag is set.
Partial Public Class DigitalOutputForm3
    Inherits System.Windows.Forms.Form

    ' 元件宣告
    ' 欄位變數宣告

    Private Sub DisplayDIDO()
        Dim i As Integer
        Dim arrDO() As String
        Dim iDONo As Integer
        Dim strTemp As String
        Dim strLo As String
        Dim strHi As String
        Dim iRow As Integer

        ' 若執行離線模式則不執行
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        iRow = -1

        ' Error trapping stays in effect for the rest of the procedure, so any later runtime error
        ' is skipped silently; only this check looks at Err.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then ' COM Disconnected
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' 檢查通訊協定,鮑率等是否相同
        Dim strResultSetting As String
        Dim strSettings As String
        Dim strDO As String
        g_iSignalFrom = 1

        iRow = -1
        ' The counter forces a full check on alternate calls: after a reset to 1 the next call
        ' raises it to 2, and the call after that resets it and queries again.
        If m_iMonitorCount > -1 AndAlso m_iMonitorCount < 2 Then
            m_iMonitorCount = m_iMonitorCount + 1
        Else
            m_iMonitorCount = 1
            If g_sProtocol = "RTU" Then
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
            End If
            If g_flgStopQuerying Then Exit Sub

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
            ' A pending command press abandons this pass, clears the flag and restarts TimerSearch
            ' so the command can run before polling resumes.
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            If IsModuleMatched(g_sModule) Then
                ' Without changing the ID, module will be 0 to query
                If g_iStation = 0 Then
                    m_flgPass = True
                    GoTo PASSED
                End If
                ' 比對通訊協定與 baud
                If g_sProtocol = "RTU" Then
                    strSettings = Modbus03H_RTU(g_iStation, 302, 2, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strSettings = Modbus03H_ASCII(g_iStation, 302, 2, False)
                End If
                If g_flgStopQuerying Then Exit Sub
                ' Characters 3 to 4 of the reply hold the parity code, mapped to the letter
                ' expected as the first character of g_sSettings. A code other than 00, 01 or 02
                ' stays two characters long, can never equal one character, and so fails.
                strResultSetting = Mid(strSettings, 3, 2)
                If strResultSetting = "00" Then
                    strResultSetting = "n"
                ElseIf strResultSetting = "01" Then
                    strResultSetting = "o"
                ElseIf strResultSetting = "02" Then
                    strResultSetting = "e"
                End If
                If strResultSetting <> Mid(g_sSettings, 1, 1) Then GoTo NO_PASS
                ' Characters 7 to 8 hold the stop-bit code, 00 for one and 01 for two, compared
                ' with the fifth character of g_sSettings.
                strResultSetting = Mid(strSettings, 7, 2)
                If strResultSetting = "00" Then
                    strResultSetting = "1"
                ElseIf strResultSetting = "01" Then
                    strResultSetting = "2"
                End If
                If strResultSetting <> Mid(g_sSettings, 5, 1) Then GoTo NO_PASS
                m_flgPass = True
                GoTo PASSED

            End If 'End of IsModuleMatched(g_sModule)

' This is also reached when IsModuleMatched returns False.
NO_PASS:
            ' An identity mismatch falls through to here as well, so the display is cleared
            ' whenever the module is not confirmed.
            m_flgPass = False
            g_strErrMessage = "Disconnected"
            ClearDIDOForTimeout(g_strErrMessage)
            Exit Sub
        End If

PASSED:
        ' Calls that skipped the check arrive here directly and depend on m_flgPass from the last
        ' full check.
        If Not m_flgPass Then Exit Sub

        '開始顯示 DO ch value
        ReDim arrDO(_doCount - 1)
        If g_sProtocol = "RTU" Then
            strDO = Modbus01H_RTU(g_iStation, 16, _doCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            strDO = Modbus01H_ASCII(g_iStation, 16, _doCount, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If
        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        'Change line DO to real number: 8 DO or 16 DO
        If _doCount <= 8 Then
            ' An empty reply is treated as all outputs off, so the bit string still has eight
            ' characters.
            If strDO = "" Then strDO = "00"
            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & strDO
            Else
                txtDO.Text = ""
            End If
            'Test the convert from hex string to byte (ie b'10000000') or binary string ?
            strDO = HexToBin(strDO)
            'Reverse the binary string i.e. from 00000001 to '10000000'
            strDO = Reverse(strDO)
        Else
            If strDO = "" Then strDO = "0000"
            ' The first reply byte is shown second: a reply of 12AB displays as 0xAB12. The bit
            ' string is built from the first byte, then the second.
            strHi = Mid(strDO, 1, 2)                'High 8 bits
            strLo = Mid(strDO, 3, 2)                'Low  8 bits
            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & strLo & strHi
            Else
                txtDO.Text = ""
            End If

            'Test the convert from hex string to byte (ie b'10000000') or binary string ?
            strHi = HexToBin(strHi)
            'Reverse the binary string i.e. from 00000001 to '10000000'
            strHi = Reverse(strHi)

            strLo = HexToBin(strLo)
            'Reverse the binary string i.e. from 00000001 to '10000000'
            strLo = Reverse(strLo)

            strDO = strHi & strLo
        End If
        '-------------------------------------------------

        For i = 0 To _doCount - 1
            ' Character i+1 of the bit string drives channel i. Any character other than 0 or 1
            ' leaves the button as it was.
            arrDO(i) = Mid(strDO, i + 1, 1)
            If g_flgStopQuerying Then Exit Sub
            If arrDO(i) = "0" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(5)
                cmdDO(i).Tag = "0"
            ElseIf arrDO(i) = "1" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(4)
                cmdDO(i).Tag = "1"
            End If

            ' End stops the whole application immediately, not just this poll.
            If g_flgEnd Then End
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            '顯示 yes or no 於 channel name
            iDONo = 16 + (i + 1)
            strTemp = CStr(i)
            strTemp = IIf(Len(strTemp) = 2, strTemp, "0" & strTemp)
            With Me.GridMapping
                ' iRow starts at -1, so channel i fills grid row i.
                iRow = iRow + 1
                .Rows(iRow).Cells(0).Value = "000" & iDONo
                .Rows(iRow).Cells(1).Value = "Bit"
                .Rows(iRow).Cells(2).Value = arrDO(i)
                .Rows(iRow).Cells(3).Value = "DO CH:" & strTemp
            End With
        Next

        ' 顯示 CS Enable Flag
        txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
        txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag

    End Sub

    Private Sub grpARModules_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpARModules.DoubleClick
        Dim i As Integer

        If g_flgYcTest Then
            ' Each channel from 7 down to 0 gets cmdDO_Click twice, 300 ms apart, which blocks the
            ' UI thread for about 2.4 seconds in total.
            For i = 7 To 0 Step -1
                cmdDO_Click(i)
                Threading.Thread.Sleep(300)
                cmdDO_Click(i)
            Next
        End If
    End Sub
End Class
