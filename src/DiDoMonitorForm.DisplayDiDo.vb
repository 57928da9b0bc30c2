' Polls a Modbus module over SerialPort1 and refreshes the form's digital input and output
' display: bulb images, DO button images, hex text boxes and the GridMapping rows. DisplayDIDO
' clears the port buffers, verifies the link on every second call, then reads the DI bits and the
' DO bits with function 01H, using RTU or ASCII framing according to g_sProtocol. Each step
' returns early when g_flgStopQuerying is set, when the COM port reports disconnection, or when
' g_flgCmdPressing asks for TimerSearch to take over. DI rows fill the grid first and DO rows
' follow, so the grid needs at least _diCount + _digitalOutputCount rows. m_flgPass carries the
' last verification result into the calls that skip verification.
Partial Public Class DiDoMonitorForm
    Inherits System.Windows.Forms.Form

#Region "Declare variables and objects of Form "
#End Region

#Region "Display current DI DO. ExitDI ID DO..."
    Private Sub DisplayDIDO()
        ' Returns without polling when g_sGartatiaKey holds the literal "GartatiaKey".
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Dim sDI() As String
        Dim sDO() As String
        Dim sTemp As String
        Dim sLSB As String
        Dim sMSB As String
        Dim sCaption As String
        Dim i As Integer
        Dim iRow As Integer = -1
        Dim h As Integer
        ' Errors later in the routine are skipped silently, and Err is tested only once, right
        ' after the buffer discards.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
        sTemp = ""
        g_iSignalFrom = 1
        iRow = -1
        ' m_iMonitorCount paces the check: 0 or 1 is only incremented, while any other value
        ' resets it to 1 and runs the check. Starting from 1, the count goes to 2 and the next
        ' call checks again, so the check runs on alternate calls.
        If (m_iMonitorCount <= -1 Or m_iMonitorCount >= 2) Then
            h = 0
        Else
            h = 1
        End If
        Select Case h
            Case 1
                m_iMonitorCount = m_iMonitorCount + 1
            Case Else
                m_iMonitorCount = 1
                'Check Connection
                If g_sProtocol = "RTU" Then
                    g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
                Else
                    g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
                End If
                If g_flgStopQuerying = True Then Exit Sub
                If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
                    ComIsDisconnected()
                    Exit Sub
                End If
                ' A pending command press wins over polling: the flag is cleared, TimerSearch is
                ' re-enabled and this scan is abandoned.
                If g_flgCmdPressing Then
                    g_flgCmdPressing = False
                    TimerSearch.Enabled = True
                    Exit Sub
                End If

                If (IsModuleMatched(g_sModule)) Then
                    ' Station 0 passes with no register 302 comparison.
                    If g_iStation = 0 Then
                        m_flgPass = True
                        Exit Select
                    End If
                    'Verify COM Setting
                    If g_sProtocol = "RTU" Then
                        sTemp = Modbus03H_RTU(g_iStation, 302, 2, False)
                    ElseIf g_sProtocol = "ASCII" Then
                        sTemp = Modbus03H_ASCII(g_iStation, 302, 2, False)
                    End If
                    If g_flgStopQuerying = True Then Exit Sub
                    ' Maps the two hex digits at position 3 of the register 302 reply to n, o or
                    ' e. The result must equal the first character of g_sSettings, or the link is
                    ' treated as disconnected.
                    sCaption = Mid$(sTemp, 3, 2)
                    If sCaption = "00" Then
                        sCaption = "n"
                    ElseIf sCaption = "01" Then
                        sCaption = "o"
                    ElseIf sCaption = "02" Then
                        sCaption = "e"
                    End If

                    If sCaption <> Mid$(g_sSettings, 1, 1) Then
                        GoTo Disconnect
                    Else
                        ' The digits at position 7 map "00" to "1" and "01" to "2", and the result
                        ' is compared with the fifth character of g_sSettings.
                        sCaption = Mid$(sTemp, 7, 2)
                        If sCaption = "00" Then
                            sCaption = "1"
                        ElseIf sCaption = "01" Then
                            sCaption = "2"
                        End If
                        If sCaption <> Mid$(g_sSettings, 5, 1) Then
                            GoTo Disconnect
                        Else
                            m_flgPass = True
                        End If
                    End If
                Else
Disconnect:
                    m_flgPass = False
                    g_strErrMessage = "Disconnected"
                    ' Jumping here from either failed comparison or from an unmatched module
                    ' clears the display with the "Disconnected" message and leaves m_flgPass
                    ' False. Later calls that skip verification then also exit at the m_flgPass
                    ' check.
                    ClearDIDOForTimeout(g_strErrMessage)
                    Exit Sub
                End If
        End Select
        If m_flgPass = False Then Exit Sub
        ReDim sDI(0 To _diCount - 1)
        'Read DI Value
        If g_sProtocol = "RTU" Then
            sTemp = Modbus01H_RTU(g_iStation, 0, _diCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sTemp = Modbus01H_ASCII(g_iStation, 0, _diCount, False)
        End If
        If g_flgStopQuerying = True Then Exit Sub
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If
        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If _diCount <= 8 Then
            ' An empty reply is decoded as all bits off. The hex box stays blank unless the last
            ' Modbus call reported "OK".
            If sTemp = "" Then sTemp = "00"
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sTemp
            Else
                txtDI.Text = ""
            End If
            sTemp = HexToBin(sTemp)
            ' Reversing the bit string lets character i + 1 hold channel i, provided HexToBin
            ' gives the most significant bit first.
            sTemp = Reverse(sTemp)
        Else
            If sTemp = "" Then sTemp = "0000"
            ' The reply holds the low byte first. A reply of "3401" therefore shows as "0x0134",
            ' while the bits decode as the reversed low byte followed by the reversed high byte.
            sLSB = Mid$(sTemp, 1, 2)
            sMSB = Mid$(sTemp, 3, 2)
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sMSB & sLSB
            Else
                txtDI.Text = ""
            End If
            sLSB = HexToBin(sLSB)
            sLSB = Reverse(sLSB)
            sMSB = HexToBin(sMSB)
            sMSB = Reverse(sMSB)
            sTemp = sLSB & sMSB
        End If
        ' iRow numbers grid rows in sequence. DI rows come first and DO rows follow, so the grid
        ' needs at least _diCount + _digitalOutputCount rows.
        For i = 0 To _diCount - 1
            sDI(i) = Mid$(sTemp, i + 1, 1)
            If g_flgStopQuerying = True Then Exit Sub
            If sDI(i) = "0" Then
                DiPictures(i).Image = ImageBulb.Images(1)
                DiPictures(i).Tag = "0"
            ElseIf sDI(i) = "1" Then
                DiPictures(i).Image = ImageBulb.Images(0)
                DiPictures(i).Tag = "1"
            End If
            ' End terminates the whole application, not just this routine.
            If g_flgEnd = True Then End
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
            h = i + 1
            sCaption = CStr(i)
            ' Pads the channel label to two digits, for example 3 becomes "03" and 12 stays "12".
            sCaption = IIf(Len(sCaption) = 2, sCaption, "0" & sCaption)
            With GridMapping
                iRow = iRow + 1
                ' Builds a five-character address from h = i + 1, for example i = 0 gives "00001"
                ' and i = 9 gives "00010".
                .Rows(iRow).Cells(0).Value = "000" & IIf(Len(CStr(h)) = 2, h, "0" & CStr(h))
                .Rows(iRow).Cells(1).Value = "Bit"
                .Rows(iRow).Cells(2).Value = sDI(i)
                .Rows(iRow).Cells(3).Value = "DI CH:" & sCaption
            End With
        Next
        ReDim sDO(0 To _digitalOutputCount - 1)

        'Read DO Value
        If g_sProtocol = "RTU" Then
            ' DO bits are read starting at address 16, just after the DI block.
            sTemp = Modbus01H_RTU(g_iStation, 16, _digitalOutputCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sTemp = Modbus01H_ASCII(g_iStation, 16, _digitalOutputCount, False)
        End If
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If
        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If _digitalOutputCount <= 8 Then
            If sTemp = "" Then sTemp = "00"
            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & sTemp
            Else
                txtDO.Text = ""
            End If
            sTemp = HexToBin(sTemp)
            sTemp = Reverse(sTemp)
        Else
            If sTemp = "" Then sTemp = "0000"
            sLSB = Mid$(sTemp, 1, 2)
            sMSB = Mid$(sTemp, 3, 2)
            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & sMSB & sLSB
            Else
                txtDO.Text = ""
            End If
            sLSB = HexToBin(sLSB)
            sLSB = Reverse(sLSB)
            sMSB = HexToBin(sMSB)
            ' Only the first four reversed bits of the high byte are kept, so sTemp holds at most
            ' 12 bits. Any channel beyond that gets an empty sDO value and keeps its old image and
            ' Tag.
            sMSB = Strings.Left(Reverse(sMSB), 4)
            sTemp = sLSB & sMSB
        End If
        For i = 0 To _digitalOutputCount - 1
            sDO(i) = Mid$(sTemp, i + 1, 1)
            If g_flgStopQuerying = True Then Exit Sub
            If sDO(i) = "0" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(5)
                cmdDO(i).Tag = "0"
            ElseIf sDO(i) = "1" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(4)
                cmdDO(i).Tag = "1"
            End If
            If g_flgEnd = True Then End
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
            ' DO addresses are offset by 16 to match the read at address 16. For example, i = 0
            ' gives h = 17, and the cell shows "00017".
            h = 16 + i + 1
            sCaption = CStr(i)
            sCaption = IIf(Len(sCaption) = 2, sCaption, "0" & sCaption)

            With GridMapping
                iRow = iRow + 1
                .Rows(iRow).Cells(0).Value = "000" & CStr(h)
                .Rows(iRow).Cells(1).Value = "Bit"
                .Rows(iRow).Cells(2).Value = sDO(i)
                .Rows(iRow).Cells(3).Value = "DO CH:" & sCaption
            End With
        Next
        ' Shows the CS enable and flag values stored for the selected module entry, selected by
        ' g_iModuleIndex and g_iModInfoIndex.
        txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
        txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag

    End Sub
#End Region


End Class
