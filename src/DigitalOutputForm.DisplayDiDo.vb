' Polls a Modbus device over the serial port and shows its digital output states on this form.
' Each call clears the port buffers and then, in steady state on every second call, reads
' registers 210 and 302 to confirm that the module matches and that its parity and stop-bit
' settings agree with g_sSettings, storing the outcome in m_flgPass. Only while m_flgPass is True
' does it read the coils starting at address 16 and set each output button's image and Tag. It
' also fills a GridMapping row for each output. The shared flags g_flgStopQuerying and
' g_flgCmdPressing end a pass early, and the latter re-enables TimerSearch.
Partial Public Class DigitalOutputForm
    Inherits System.Windows.Forms.Form

#Region "Display DI & DO"
    Private Sub DisplayDIDO()
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim sDO() As String
        Dim iDO_No As Integer
        Dim i As Integer = -1
        Dim strModuleName As String = ""
        Dim strCheckOp As String
        Dim strCheckSS As String
        Dim strResultHi As String
        Dim strResultLo As String

        ' Errors from here on set Err instead of throwing, so failures must be checked by hand, as
        ' the buffer-discard step below does.
        On Error Resume Next

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        g_iSignalFrom = 1

        i = -1

        ' When the counter is 1, it becomes 2 and the module check is skipped. On the next call, 2
        ' fails the range test, so it resets to 1 and the check runs, which means the check runs
        ' on every second call.
        If m_iMonitorCount > -1 And m_iMonitorCount < 2 Then
            m_iMonitorCount = m_iMonitorCount + 1
        Else
            m_iMonitorCount = 1

            If g_sProtocol = "RTU" Then
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
            End If

            If g_flgStopQuerying = True Then Exit Sub
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If

            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            ' Station 0 passes without the parity and stop-bit comparison.
            If IsModuleMatched(g_sModule) = True Then
                If g_iStation = 0 Then
                    m_flgPass = True
                    GoTo EndCheckSum
                End If

                If g_sProtocol = "RTU" Then
                    strModuleName = Modbus03H_RTU(g_iStation, 302, 2, False)
                Else
                    If g_sProtocol = "ASCII" Then
                        strModuleName = Modbus03H_ASCII(g_iStation, 302, 2, False)
                    End If
                End If

                If g_flgStopQuerying = True Then Exit Sub

                ' Characters 3–4 of the hex reply hold the parity code. The codes 00, 01 and 02
                ' map to n, o and e, and any other code stays as digits, so it fails the
                ' comparison with the first character of g_sSettings.
                strCheckOp = Mid(strModuleName, 3, 2)
                If strCheckOp = "00" Then
                    strCheckOp = "n"
                ElseIf strCheckOp = "01" Then
                    strCheckOp = "o"
                ElseIf strCheckOp = "02" Then
                    strCheckOp = "e"
                End If
                If strCheckOp <> Mid(g_sSettings, 1, 1) Then GoTo NotMcthed
                ' Characters 7–8 of the reply hold the stop-bit code. The codes 00 and 01 map to 1
                ' and 2, and the result is compared with the fifth character of g_sSettings.
                strCheckSS = Mid(strModuleName, 7, 2)
                If strCheckSS = "00" Then
                    strCheckSS = "1"
                ElseIf strCheckSS = "01" Then
                    strCheckSS = "2"
                End If
                If strCheckSS <> Mid(g_sSettings, 5, 1) Then GoTo NotMcthed
                m_flgPass = True
                GoTo EndCheckSum
NotMcthed:
            End If

            ' Reached on a settings mismatch or when IsModuleMatched fails. Outputs stay
            ' hidden until a later check passes.
            m_flgPass = False
            g_strErrMessage = "Disconnected"
            ClearDIDOForTimeout(g_strErrMessage)
            Exit Sub
        End If
EndCheckSum:

        ' On calls that skip the check, the m_flgPass result from the last check decides whether
        ' outputs are read.
        If m_flgPass = False Then Exit Sub

        ReDim sDO(_digitalOutputCount - 1)

        If g_sProtocol = "RTU" Then
            strModuleName = Modbus01H_RTU(g_iStation, 16, _digitalOutputCount, False)
        Else
            If g_sProtocol = "ASCII" Then
                strModuleName = Modbus01H_ASCII(g_iStation, 16, _digitalOutputCount, False)
            End If
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If
        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' With eight or fewer outputs, the reply is one byte. An empty reply counts as all zeros,
        ' and the reversed bit string is indexed from its first character for DO 0.
        If _digitalOutputCount <= 8 Then
            If strModuleName = "" Then strModuleName = "00"
            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & strModuleName
            Else
                txtDO.Text = ""
            End If
            strModuleName = HexToBin(strModuleName)
            strModuleName = Reverse(strModuleName)
        Else
            ' Here the reply is two bytes that are shown swapped, so a reply of A501 displays as
            ' 0x01A5. Only the first four characters of the second byte's reversed bits are kept.
            If strModuleName = "" Then strModuleName = "0000"
            strResultHi = Mid(strModuleName, 1, 2)
            strResultLo = Mid(strModuleName, 3, 2)
            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & strResultLo & strResultHi
            Else
                txtDO.Text = ""
            End If
            strResultHi = HexToBin(strResultHi)
            strResultHi = Reverse(strResultHi)
            strResultLo = HexToBin(strResultLo)

            strResultLo = Strings.Left(Reverse(strResultLo), 4)
            strModuleName = strResultHi & strResultLo
        End If

        For iDO_No = 0 To _digitalOutputCount - 1
            sDO(iDO_No) = Mid(strModuleName, iDO_No + 1, 1)
            If g_flgStopQuerying = True Then Exit Sub

            ' A character other than 0 or 1 leaves that button unchanged.
            If sDO(iDO_No) = "0" Then
                cmdDO(iDO_No).Image = frmMainMDI.Image16.Images(5)
                cmdDO(iDO_No).Tag = "0"
            ElseIf sDO(iDO_No) = "1" Then
                cmdDO(iDO_No).Image = frmMainMDI.Image16.Images(4)
                cmdDO(iDO_No).Tag = "1"
            End If

            ' End terminates the whole process, not just this method.
            If g_flgEnd = True Then End

            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            ' For example, output 0 gives the address 00017 and channel 00, and output 10 gives
            ' 00027 and channel 10.
            Dim iDONoDisplay As Integer = 16 + iDO_No + 1
            Dim strChannelName As String = iDO_No
            strChannelName = IIf(Len(strChannelName) = 2, strChannelName, "0" & strChannelName)

            With GridMapping
                ' Because i starts at -1, rows are filled from 0, so GridMapping must already hold
                ' at least _digitalOutputCount rows.
                i = i + 1
                .Rows(i).Cells(0).Value = "000" & iDONoDisplay
                .Rows(i).Cells(1).Value = "Bit"
                .Rows(i).Cells(2).Value = sDO(iDO_No)
                .Rows(i).Cells(3).Value = "DO CH:" & strChannelName
            End With
        Next
        txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
        txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag

    End Sub

#End Region

End Class
