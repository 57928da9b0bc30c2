' Polls a Modbus device over the shared serial port and refreshes this form's input lamps, output
' buttons, motor buttons and two status text boxes from the replies. DisplayDIDO runs one pass. On
' some calls it first re-identifies the module and checks its parity and stop bits against
' g_sSettings, keeping the verdict in m_flgPass. It then reads input coils, output coils, eight
' more coils and two holding registers, turning each hex reply into a bit string. After each
' request it stops on a stop-query flag, a lost COM port or a pending command press, and a command
' press re-enables TimerSearch; cmdMoreInfo_Click pauses that timer while its modal dialog is
' open.
Partial Public Class ModuleSettingsForm14
    Inherits System.Windows.Forms.Form

    Private Sub DisplayDIDO()
        ' The whole pass is skipped when g_sGartatiaKey holds exactly this text; cmdMoreInfo_Click
        ' uses the same guard.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim i As Integer
        Dim j, k As String
        Dim sMsg As String = ""
        Dim arrDI() As String
        Dim arrDO() As String
        Dim arrBitValue() As String

        ' From here on a failing statement just moves to the next one, and Err is checked only
        ' once, after the two discards.
        On Error Resume Next

        modOperationMDI.SerialPort1.DiscardInBuffer()
        modOperationMDI.SerialPort1.DiscardOutBuffer()

        ' A discard that fails, for example on a closed port, is treated as a lost connection.
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ReDim arrBitValue(7)
        g_iSignalFrom = 1
        i = -1
        ' Only the Else branch re-checks the module. With a counter at 2 the check runs and sets
        ' it to 1, the next call raises it to 2, and the call after that checks again, so the
        ' check runs on every other call; a counter starting at 0 skips two calls first.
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

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            If IsModuleMatched(g_sModule) Then
                ' Station 0 skips the parity and stop-bit comparison and passes straight away.
                If g_iStation <> 0 Then

                    If g_sProtocol = "RTU" Then
                        sMsg = Modbus03H_RTU(g_iStation, 302, 2, False)
                    ElseIf g_sProtocol = "ASCII" Then
                        sMsg = Modbus03H_ASCII(g_iStation, 302, 2, False)
                    End If

                    If g_flgStopQuerying Then Exit Sub

                    ' Characters 3–4 of the reply map 00/01/02 to n/o/e for comparison with
                    ' character 1 of g_sSettings. Characters 7–8 map 00/01 to 1/2 for comparison
                    ' with character 5. Any other code stays as hex text and so never matches.
                    j = Mid(sMsg, 3, 2)
                    Select Case j
                        Case "00" : j = "n"
                        Case "01" : j = "o"
                        Case "02" : j = "e"
                    End Select
                    '__如果在线模块的校验与设置的校验不符时，认为不在线
                    If j <> Mid(g_sSettings, 1, 1) Then GoTo CMD1
                    j = Mid(sMsg, 7, 2)
                    Select Case j
                        Case "00" : j = "1"
                        Case "01" : j = "2"
                    End Select
                    '__如果在线模块的停止位与设置的不符时，认为不在线
                    If j <> Mid(g_sSettings, 5, 1) Then GoTo CMD1

                    m_flgPass = True
                    GoTo CMD2
                Else
                    m_flgPass = True
                    GoTo CMD2
                End If
            End If
' Also reached when IsModuleMatched fails, because that branch falls through to here.
CMD1:
            ' m_flgPass stays False, so later calls that skip the check also stop at the m_flgPass
            ' test below.
            m_flgPass = False
            g_strErrMessage = "Disconnected"
            ClearDIDOForTimeout(g_strErrMessage)
            Exit Sub
CMD2:
        End If

        ' On calls that skip the check, the verdict from the last check decides whether polling
        ' goes on.
        If m_flgPass = False Then Exit Sub
        ' picDI needs at least DiIndex entries, because the loop below indexes it up to DiIndex -
        ' 1.
        ReDim arrDI(DiIndex - 1)

        If g_sProtocol = "RTU" Then
            sMsg = Modbus01H_RTU(g_iStation, 0, DiIndex, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus01H_ASCII(g_iStation, 0, DiIndex, False)
        End If

        If g_flgStopQuerying Then Exit Sub

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Up to eight inputs fit in one reply byte. After reversal, character i+1 is input i; for
        ' example a bit string 00000101 becomes 10100000, which lights inputs 0 and 2.
        If DiIndex <= 8 Then
            ' An empty reply is shown as all inputs off. The hex text box is filled only when the
            ' last request reported OK.
            If sMsg = "" Then sMsg = "00"
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sMsg
            Else
                txtDI.Text = ""
            End If
            sMsg = HexToBin(sMsg)
            sMsg = Reverse(sMsg)   '__最前面的高位显示的是后面的值。
        Else
            ' With two bytes, the text box shows them swapped, so a reply "3412" displays as
            ' "0x1234". The bits are laid out as the reversed first byte (inputs 0–7) followed by
            ' the reversed second byte (inputs 8 and up).
            If sMsg = "" Then sMsg = "0000"
            j = Mid(sMsg, 1, 2)
            k = Mid(sMsg, 3, 2)
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & k & j
            Else
                txtDI.Text = ""
            End If

            j = HexToBin(j)
            j = Reverse(j)   '__关键反转函数。最前面的高位显示的是后面的值。
            k = HexToBin(k)
            k = Reverse(k)
            sMsg = j & k
        End If

        For i = 0 To DiIndex - 1
            arrDI(i) = Mid(sMsg, i + 1, 1)
            If g_flgStopQuerying Then Exit Sub
            ' A character other than 0 or 1 leaves that lamp's image and Tag unchanged.
            If arrDI(i) = "0" Then
                picDI(i).Image = ImageBulb.Images(1)
                picDI(i).Tag = "0"
            ElseIf arrDI(i) = "1" Then
                picDI(i).Image = ImageBulb.Images(0)
                picDI(i).Tag = "1"
            End If

            ' End terminates the whole application in the middle of the loop, not just this pass.
            If g_flgEnd Then
                End
            End If

            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next

        ReDim arrDO(DoIndex - 1)

        '__D/O
        If g_sProtocol = "RTU" Then
            sMsg = Modbus01H_RTU(g_iStation, 16, DoIndex, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus01H_ASCII(g_iStation, 16, DoIndex, False)
        End If

        ' Unlike after the input read, there is no stop-query test right after this request; the
        ' loop below tests it instead.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If DoIndex <= 8 Then
            If sMsg = "" Then sMsg = "00"
            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & sMsg
            Else
                txtDO.Text = ""
            End If
            sMsg = HexToBin(sMsg)
            sMsg = Reverse(sMsg)   '__最前面的高位显示的是后面的值。
        Else
            If sMsg = "" Then sMsg = "0000"
            j = Mid(sMsg, 1, 2)
            k = Mid(sMsg, 3, 2)
            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & k & j
            Else
                txtDO.Text = ""
            End If

            j = HexToBin(j)
            j = Reverse(j)   '__关键反转函数。最前面的高位显示的是后面的值。
            k = HexToBin(k)
            ' Only four bits of the second byte are kept, so the string holds 12 characters. For
            ' DoIndex above 12, Mid returns an empty string for the higher indices and those
            ' buttons keep their old image.
            k = Strings.Left(Reverse(k), 4)
            sMsg = j & k
        End If

        For i = 0 To DoIndex - 1
            arrDO(i) = Mid(sMsg, i + 1, 1)
            If g_flgStopQuerying Then Exit Sub
            ' Outputs use image 5 for off and image 4 for on in frmMainMDI.Image16, the same pair
            ' the motor loop uses for most indices.
            If arrDO(i) = "0" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(5)
                cmdDO(i).Tag = "0"
            ElseIf arrDO(i) = "1" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(4)
                cmdDO(i).Tag = "1"
            End If

            If g_flgEnd Then
                End
            End If

            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next

        ' Always eight coils, one per cmdMotor index 0–7, decoded the same way as a one-byte input
        ' reply.
        If g_sProtocol = "RTU" Then
            sMsg = Modbus01H_RTU(g_iStation, 64, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus01H_ASCII(g_iStation, 64, 8, False)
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

        If sMsg = "" Then sMsg = "00"
        sMsg = HexToBin(sMsg)
        sMsg = Reverse(sMsg)   '__最前面的高位显示的是后面的值。

        For i = 0 To 7
            arrBitValue(i) = Mid(sMsg, i + 1, 1)
            If g_flgStopQuerying Then Exit Sub
            ' Buttons 1 and 3 take their images from Image28, with index 0 for off and 1 for on,
            ' instead of the Image16 pair used by the other six.
            If i = 1 Or i = 3 Then
                If arrBitValue(i) = "0" Then
                    cmdMotor(i).Image = Image28.Images(0)
                    cmdMotor(i).Tag = "0"
                ElseIf arrBitValue(i) = "1" Then
                    cmdMotor(i).Image = Image28.Images(1)
                    cmdMotor(i).Tag = "1"
                End If
            Else
                If arrBitValue(i) = "0" Then
                    cmdMotor(i).Image = frmMainMDI.Image16.Images(5)
                    cmdMotor(i).Tag = "0"
                ElseIf arrBitValue(i) = "1" Then
                    cmdMotor(i).Image = frmMainMDI.Image16.Images(4)
                    cmdMotor(i).Tag = "1"
                End If
            End If

            If g_flgEnd Then
                End
            End If

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next

        If g_sProtocol = "RTU" Then
            ' The reply is hex text: characters 1–4 are the first register and characters 5–8 the
            ' second.
            sMsg = Modbus03H_RTU(g_iStation, 214, 2, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus03H_ASCII(g_iStation, 214, 2, False)
        End If

        If g_flgStopQuerying Then Exit Sub

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        g_sCSEnable = Mid(sMsg, 1, 4)
        g_sCSFlag = Mid(sMsg, 5, 4)

        ' Register value 0000 shows Disabled and clears the stored flag. Any other value shows
        ' Enabled, and the flag register decides the flag text below.
        If g_sCSEnable = "0000" Then
            g_sCSEnable = "Disabled"
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable = g_sCSEnable
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag = ""
            g_sCSFlag = ""
        Else
            g_sCSEnable = "Enabled"
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable = g_sCSEnable
            ' A flag of 0000 or an empty value, or any value other than 0001, keeps the text
            ' already stored in the module record. 0001 stamps the current time, which moves
            ' forward on every pass while the flag stays 0001.
            If g_sCSFlag = "0000" OrElse g_sCSFlag = "" Then
                g_sCSFlag = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
            Else
                If g_sCSFlag = "0001" Then
                    ' The date is turned into text implicitly, so its format follows the current
                    ' culture.
                    g_sCSFlag = DateTime.Now
                    g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag = g_sCSFlag
                Else
                    g_sCSFlag = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
                End If
            End If
        End If
        txtCSEnable.Text = g_sCSEnable
        txtCSFlag.Text = g_sCSFlag
    End Sub

    Private Sub cmdMoreInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoreInfo.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' Stopping the timer keeps polling passes off the port while the modal dialog is open;
        ' ShowDialog blocks until it closes, and polling resumes after that.
        TimerSearch.Enabled = False
        frmMotorSettings.ShowDialog()
        TimerSearch.Enabled = True

    End Sub
End Class
