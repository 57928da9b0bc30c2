' Polls one module over Modbus and paints its digital inputs and outputs on the form. DisplayDIDO
' first keeps the link going, either by counting TCP failures and reconnecting or by flushing the
' serial buffers. It then confirms the module's identity from holding registers, reads the input
' coils from address 0 and the output coils from address 16, and turns each bit into a bulb or
' button image before reading the analog grid. Between steps it watches shared flags:
' g_flgStopQuerying or a cleared TimerSearch abandons the cycle, g_flgCmdPressing ends it and
' re-enables TimerSearch, and g_flgEnd ends the program.
Partial Public Class DigitalOutputForm4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs one full polling cycle. Every read uses the TCP, RTU or ASCII variant chosen by
    ''' _usesTcp and g_sProtocol, and each early Exit Sub leaves whatever was already painted on
    ''' screen.
    ''' </summary>
    Private Sub DisplayDIDO()

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Dim aDIValue(), sDIValue, sModbusModule, strTemp, sOutput As String
        Dim aDOValue() As String
        Dim sSendPacket As String
        Dim sArduinoReceive As String
        Dim sReceiveMsg As String
        Dim iIndex As Integer
        Dim sRcvFromServer As String
        Dim flgModuleMatched As Boolean
        Dim sDIValue2(), sDOValue2 As String
        Dim sHigh As String
        Dim sLow As String
        Dim sStringData As String
        ' Errors do not throw from here on. The COM branch relies on this to test Err.Number after
        ' discarding the serial buffers.
        On Error Resume Next
        ' Check if Ethernet is connected
        If g_isEthernetConnected = True Then
            ' Check Client is TCP_RTU, TCP, UDP_RTU or UDP or not
            If g_strClientType = "TCP_RTU" Or g_strClientType = "TCP" Then
                ' TCP_RTU or TCP
                If g_strErrMessage <> "OK" Then
                    ' Failures are counted one per call. The counter climbs from 1 to 5 on failed
                    ' calls, and the sixth failure in a row closes the client and reconnects.
                    If m_iErrCount >= 5 Then
                        ' IP is disconnected
                        g_TcpClient.Close()
                        g_TcpClient = Nothing
                        ' Reconnects with a short timeout of 200, then restores the timeout typed
                        ' in the Ethernet form, so later reads use the configured value.
                        g_iConnectTimeout = 200
                        sOutput = ConnectTcpClient(_ipAddress, m_sServerIP, False)
                        g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
                        m_iErrCount = 0
                    Else
                        m_iErrCount = m_iErrCount + 1
                    End If
                Else
                    ' Any successful call resets the failure streak.
                    m_iErrCount = 0
                End If
            ElseIf g_strClientType = "UDP_RTU" Or g_strClientType = "UDP" Then
                ' UDP_RTU or UDP
                If g_strErrMessage <> "OK" Then
                    ' IP is disconnected


                Else
                    ' IP is connected.


                End If
            End If
        Else
            ' COM
            If g_isEthernetConnected = False Then
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
                ' A failed discard is treated as a lost port. The message is built in the same
                ' form that the later checks compare against.
                If Err.Number > 0 Then
                    g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                    ComIsDisconnected()
                    Exit Sub
                End If
            End If
        End If
        sHigh = ""
        sLow = ""
        sStringData = ""
        g_iSignalFrom = 1       ' PC
        flgModuleMatched = False
        Dim iVal As Integer
        iVal = -1
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display1"
        If _usesTcp = True Then
            ' Two holding registers from address 210 identify the module. Any reply that
            ' IsModuleMatched rejects ends in the Disconnected branch below.
            g_sModule = Modbus03H_TCP(g_iStation, 210, 2, False)
        Else
            If g_sProtocol = "RTU" Then
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
            End If
        End If
        ' A stop request exits before any module check or display change.
        If g_flgStopQuerying = True Then Exit Sub
        If g_isEthernetConnected = False Then
            ' A serial read that lost the port reports it through g_strErrMessage. The same check
            ' follows each later read.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        ' A pending command press ends this cycle early. The flag is consumed here and TimerSearch
        ' is re-enabled, and the same pattern repeats after every later read.
        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If IsModuleMatched(g_sModule) = True Then
            ' A non-negative station is accepted on the identity reply alone. A negative one must
            ' also match g_sSettings through registers 302 and 303.
            If g_iStation >= 0 Then
                flgModuleMatched = True
                GoTo FindRegisterAddress
            Else
                If TimerSearch.Enabled = False Then Exit Sub
                If _usesTcp = True Then
                    sStringData = Modbus03H_TCP(g_iStation, 302, 2, False)
                Else
                    If g_sProtocol = "RTU" Then
                        sStringData = Modbus03H_RTU(g_iStation, 302, 2, False)
                    ElseIf g_sProtocol = "ASCII" Then
                        sStringData = Modbus03H_ASCII(g_iStation, 302, 2, False)
                    End If
                End If
                If g_flgStopQuerying = True Then Exit Sub
                ' Takes the low byte of the first register in the hex reply and maps 00, 01 and 02
                ' to n, o and e, to compare with the first character of g_sSettings. For example,
                ' a reply of 00010001 gives o here and, from characters 7 and 8, gives 2 for the
                ' fifth character.
                sHigh = Mid(sStringData, 3, 2)
                If sHigh = "00" Then
                    sHigh = "n"
                ElseIf sHigh = "01" Then
                    sHigh = "o"
                ElseIf sHigh = "02" Then
                    sHigh = "e"
                End If
                If sHigh = Mid(g_sSettings, 1, 1) Then
                    sLow = Mid(sStringData, 7, 2)
                    If sLow = "00" Then
                        sLow = "1"
                    ElseIf sLow = "01" Then
                        sLow = "2"
                    End If
                    If sLow = Mid(g_sSettings, 5, 1) Then
                        flgModuleMatched = True
                        GoTo FindRegisterAddress
                    End If
                End If
            End If
        End If
        ' Reached when the identity check fails or the settings differ. The display is cleared
        ' with the disconnect message.
        g_strErrMessage = "Disconnected"
        ClearDIDOForTimeout(g_strErrMessage)
        Exit Sub
FindRegisterAddress:
        ReDim aDIValue(_digitalInputCount - 1)
        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display2"
        If _usesTcp = True Then
            ' TCP / IP
            sArduinoReceive = Modbus01H_TCP(g_iStation, 0, _digitalInputCount, False)
        Else
            ' RTU
            If g_sProtocol = "RTU" Then
                ' When this guard fails, sArduinoReceive stays Nothing, which VB compares as equal
                ' to an empty string, so the default below applies.
                If flgModuleMatched = True And g_strErrMessage = "OK" Then
                    sArduinoReceive = Modbus01H_RTU(g_iStation, 0, _digitalInputCount, False)
                End If
            ElseIf g_sProtocol = "ASCII" Then
                If flgModuleMatched = True And g_strErrMessage = "OK" Then
                    sArduinoReceive = Modbus01H_ASCII(g_iStation, 0, _digitalInputCount, False)
                End If
            End If
        End If
        If g_flgStopQuerying = True Then Exit Sub
        If g_isEthernetConnected = False Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If
        ' Begin Display DI
        If _digitalInputCount <= 8 Then
            ' 8 channels
            If sArduinoReceive = "" Then
                ' An empty reply is shown as all inputs off rather than left blank.
                sArduinoReceive = "00"
            End If
            If sArduinoReceive <> "" Then
                txtDI.Text = "0x" & sArduinoReceive
            Else
                If g_isEthernetConnected = False Then
                    txtDI.Text = ""
                End If
            End If
            sArduinoReceive = HexToBin(sArduinoReceive)
            sArduinoReceive = Reverse(sArduinoReceive)
        Else
            ' 16 channels
            If sArduinoReceive = "" Then
                sArduinoReceive = "0000"
            End If
            ' The first two hex digits are taken as the high part and the next two as the low
            ' part. The text box shows them swapped, so a reply of 3412 displays as 0x1234, while
            ' the bit string below keeps the received order, with the first byte's bits first.
            sHigh = Mid(sArduinoReceive, 1, 2)
            sLow = Mid(sArduinoReceive, 3, 2)
            If sArduinoReceive <> "" Then
                txtDI.Text = "0x" & sLow & sHigh
            Else
                If g_isEthernetConnected = False Then
                    txtDI.Text = ""
                End If
            End If
            sHigh = HexToBin(sHigh)
            sHigh = Reverse(sHigh)
            sLow = HexToBin(sLow)
            sLow = Reverse(sLow)
            sArduinoReceive = sHigh & sLow
        End If
        ' Character iIndex+1 of the bit string drives channel iIndex. A 0 selects bulb image 1 and
        ' a 1 selects image 0. Any other character leaves the picture and its Tag unchanged, and
        ' the Tag mirrors the shown state.
        For iIndex = 0 To _digitalInputCount - 1
            aDIValue(iIndex) = Mid(sArduinoReceive, iIndex + 1, 1)
            If g_flgStopQuerying = True Then Exit Sub
            If aDIValue(iIndex) = "0" Then
                DigitalInputPictures(iIndex).Image = ImageBulb.Images(1)
                DigitalInputPictures(iIndex).Tag = "0"
            ElseIf aDIValue(iIndex) = "1" Then
                DigitalInputPictures(iIndex).Image = ImageBulb.Images(0)
                DigitalInputPictures(iIndex).Tag = "1"
            End If
            ' End terminates the whole application at once, not just this cycle.
            If g_flgEnd = True Then End
            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next
        ' End Display DI
        ReDim aDOValue(_digitalOutputCount - 1)
        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display3"
        ' Output coils are read from coil address 16, behind the same guards as the input read.
        If _usesTcp = True Then
            ' TCP / IP
            sReceiveMsg = Modbus01H_TCP(g_iStation, 16, _digitalOutputCount, False)
        Else
            ' RTU
            If g_sProtocol = "RTU" Then
                If flgModuleMatched = True And g_strErrMessage = "OK" Then
                    sReceiveMsg = Modbus01H_RTU(g_iStation, 16, _digitalOutputCount, False)
                End If
            ElseIf g_sProtocol = "ASCII" Then
                If flgModuleMatched = True And g_strErrMessage = "OK" Then
                    sReceiveMsg = Modbus01H_ASCII(g_iStation, 16, _digitalOutputCount, False)
                End If
            End If
        End If
        If g_isEthernetConnected = False Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Begin Display  DO
        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If _digitalOutputCount <= 8 Then
            ' 8 channels
            If sReceiveMsg = "" Then
                sReceiveMsg = "00"
            End If
            If sReceiveMsg <> "" Then
                txtDO.Text = "0x" & sReceiveMsg
            Else
                If g_isEthernetConnected = False Then
                    txtDO.Text = ""
                End If
            End If
            sReceiveMsg = HexToBin(sReceiveMsg)
            sReceiveMsg = Reverse(sReceiveMsg)
        Else
            ' 16 channels
            If sReceiveMsg = "" Then
                sReceiveMsg = "0000"
            End If
            sHigh = Mid(sReceiveMsg, 1, 2)
            sLow = Mid(sReceiveMsg, 3, 2)
            If sReceiveMsg <> "" Then
                txtDO.Text = "0x" & sLow & sHigh
            Else
                If g_isEthernetConnected = False Then
                    txtDO.Text = ""
                End If
            End If
            sHigh = HexToBin(sHigh)
            sHigh = Reverse(sHigh)
            sLow = HexToBin(sLow)
            ' Only the first four bits of the second byte are kept, so the 16-channel output
            ' string is 12 characters long. Channels past index 11 get an empty character and keep
            ' their current image.
            sLow = Strings.Left(Reverse(sLow), 4)
            sReceiveMsg = sHigh & sLow
        End If
        For iIndex = 0 To _digitalOutputCount - 1
            aDOValue(iIndex) = Mid(sReceiveMsg, iIndex + 1, 1)
            If g_flgStopQuerying = True Then Exit Sub
            ' Output buttons use images 5 and 4 from the main form's list, with the Tag holding
            ' the state as 0 or 1.
            If aDOValue(iIndex) = "0" Then
                cmdDO(iIndex).Image = frmMainMDI.Image16.Images(5)
                cmdDO(iIndex).Tag = "0"
            ElseIf aDOValue(iIndex) = "1" Then
                cmdDO(iIndex).Image = frmMainMDI.Image16.Images(4)
                cmdDO(iIndex).Tag = "1"
            End If
            If g_flgEnd = True Then End
            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next
        ' End Display DO
        ' Read AI
        If TimerSearch.Enabled = False Then Exit Sub
        ' Analog inputs are read last, and only when the whole digital pass finished with
        ' TimerSearch still on.
        ReadGridAI()
    End Sub

End Class
