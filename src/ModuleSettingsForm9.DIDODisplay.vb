' Polls one module for its digital inputs and outputs and draws their states on the form, working
' entirely through shared global and form state rather than arguments. It first checks the link:
' for TCP clients it counts failed polls and reconnects after enough of them, and for a serial
' link it flushes the port and treats an error as a disconnect. It then reads a two-register
' identity block, may verify the serial line settings, reads the input bits and output bits, and
' turns each hex reply into a bit string that drives bulb and button images. Between steps it
' stops early on a stop request, a COM disconnect or a pending button press, and it ends by
' calling ReadGridAI.
Imports System.Threading
Imports System.Threading.Thread
Imports AxOWC11
Imports System.Runtime.InteropServices    'for marshal (filling array)
Imports Microsoft.Office
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Owc11
Imports ADODB
Imports System.Management

Partial Public Class ModuleSettingsForm9
    Inherits System.Windows.Forms.Form

    Private Sub DisplayDIDO()
        ' Polling is skipped entirely while g_sGartatiaKey holds this literal value.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        Dim arrDI(), arrDO() As String
        Dim flgCheckModule As Boolean
        Dim iIndex As Integer = -1

        ' From here on, errors in any call are swallowed and execution continues; only the serial
        ' buffer flush below checks Err.Number, so that is the one place an exception becomes a
        ' disconnect.
        On Error Resume Next

        Dim sDI As String
        Dim sDI1, sDI2 As String
        Dim sErr As String

        If g_isEthernetConnected Then
            Select Case g_strClientType
                Case "TCP_RTU", "TCP"
                    If g_strErrMessage <> "OK" Then
                        ' m_iErrCount persists across calls: each non-OK poll increments it, and
                        ' once it is already 5 (the sixth failing poll in a row) the client is
                        ' closed and reconnected and the counter resets; an OK status also resets
                        ' it.
                        If m_iErrCount >= 5 Then
                            g_TcpClient.Close()
                            g_TcpClient = Nothing

                            ' The connect timeout is set to 200 just for this reconnect, then
                            ' restored from frmEthernet's timeout box so later connects use the
                            ' user's value; a non-numeric box makes Integer.Parse throw, which is
                            ' swallowed.
                            g_iConnectTimeout = 200
                            sErr = ConnectTcpClient(m_sIP, m_sServerIP, False)
                            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
                            m_iErrCount = 0
                        Else
                            m_iErrCount = m_iErrCount + 1
                        End If
                    Else
                        m_iErrCount = 0
                    End If
                Case "UDP_RTU", "UDP"
                    If g_strErrMessage <> "OK" Then
                    End If
            End Select
        Else
            If g_isEthernetConnected = False Then
                ' Discarding both buffers drops leftover bytes before new requests; on a closed
                ' port this raises an error, which shows up as Err.Number > 0 and switches the
                ' form to the disconnected state.
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()

                If Err.Number > 0 Then
                    g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                    ComIsDisconnected()
                    Exit Sub
                End If
            End If
        End If

        Dim sLineSettings As String = "" : Dim s_Modules As String
        Dim sDIAllInBin As String = ""
        Dim sDOAllInBin As String = ""
        s_Modules = ""
        g_iSignalFrom = 1
        flgCheckModule = False : Dim iCount As Integer

        iIndex = -1
        ' g_sLog is set to four characters of the group box caption plus a stage label before each
        ' of the three request stages.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display1"
        If _useTcp Then
            ' Two registers from 210 are read first, and the rest of the poll only goes on if
            ' IsModuleMatched accepts them.
            g_sModule = Modbus03H_TCP(g_iStation, 210, 2, False)
        Else
            ' On serial links any protocol other than RTU is sent as ASCII for this request.
            If g_sProtocol = "RTU" Then
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
            End If
        End If
        ' g_flgStopQuerying ends the poll right after a request, before anything on the form
        ' changes.
        If g_flgStopQuerying Then Exit Sub

        If g_isEthernetConnected = False Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' A pending button press wins over the poll: the flag is cleared, TimerSearch is
        ' re-enabled and the routine returns; the same check repeats after each read and inside
        ' each drawing loop.
        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' A non-negative station accepts the module on the identity check alone; a negative
        ' station also needs the line settings read from register 302 to match g_sSettings.
        If IsModuleMatched(g_sModule) Then
            'check DI module
            If g_iStation >= 0 Then
                flgCheckModule = True
            Else
                If TimerSearch.Enabled = False Then Exit Sub
                If _useTcp Then
                    sLineSettings = Modbus03H_TCP(g_iStation, 302, 2, False)
                Else
                    If g_sProtocol = "RTU" Then
                        sLineSettings = Modbus03H_RTU(g_iStation, 302, 2, False)
                    Else
                        If g_sProtocol = "ASCII" Then
                            sLineSettings = Modbus03H_ASCII(g_iStation, 302, 2, False)
                        End If
                    End If
                End If

                If g_flgStopQuerying Then Exit Sub

                ' Characters 3-4 of the reply give the parity code, mapped to n, o or e and
                ' compared with the first character of g_sSettings; an unknown code stays as two
                ' digits and never matches.
                sDI = Mid(sLineSettings, 3, 2)
                If sDI = "00" Then   'N81
                    sDI = "n"
                ElseIf sDI = "01" Then   'o81
                    sDI = "o"
                ElseIf sDI = "02" Then   'e81
                    sDI = "e"
                End If

                If sDI <> Mid(g_sSettings, 1, 1) Then GoTo ReturnCheckModule

                ' Characters 7-8 give the stop-bit code, mapped to 1 or 2 and compared with the
                ' fifth character of g_sSettings.
                sDI = Mid(sLineSettings, 7, 2)
                If sDI = "00" Then   '1 stop bit       'N81
                    sDI = "1"
                ElseIf sDI = "01" Then   '2 stop bits
                    sDI = "2"
                End If

                If sDI <> Mid(g_sSettings, 5, 1) Then GoTo ReturnCheckModule

                flgCheckModule = True
                GoTo ExitCheckModule

' Reached on a parity or stop-bit mismatch or when IsModuleMatched rejects the reply; the display
' is cleared with status Disconnected and the poll ends.
ReturnCheckModule:
                g_strErrMessage = "Disconnected"
                ClearDIDOForTimeout(g_strErrMessage)
                Exit Sub

ExitCheckModule:
            End If
        Else      'lost connection
            GoTo ReturnCheckModule
        End If

        ' One slot per configured input; arrDI(i) drives picDI(i).
        ReDim arrDI(m_iDI - 1)

        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display2"
        If _useTcp Then
            ' Inputs are read as m_iDI bits from address 0, outputs later as m_iDO bits from
            ' address 16.
            sDIAllInBin = Modbus01H_TCP(g_iStation, 0, m_iDI, False)
        Else
            ' Over the serial line, inputs are read only after the module check passed with status
            ' OK. Otherwise sDIAllInBin stays empty and is shown as all off. TCP reads without that
            ' condition.
            If g_sProtocol = "RTU" AndAlso flgCheckModule AndAlso g_strErrMessage = "OK" Then
                sDIAllInBin = Modbus01H_RTU(g_iStation, 0, m_iDI, False)
            ElseIf g_sProtocol = "ASCII" AndAlso flgCheckModule AndAlso g_strErrMessage = "OK" Then
                sDIAllInBin = Modbus01H_ASCII(g_iStation, 0, m_iDI, False)
            End If
        End If
        If g_flgStopQuerying Then Exit Sub

        If g_isEthernetConnected = False Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Up to 8 bits arrive as one hex byte and are shown as is; an empty reply becomes 00, so
        ' every input is drawn as 0.
        If m_iDI <= 8 Then
            If sDIAllInBin = "" Then
                sDIAllInBin = "00"
            End If

            If sDIAllInBin <> "" Then
                txtDI.Text = "0x" & sDIAllInBin
            Else
                If g_isEthernetConnected = False Then
                    txtDI.Text = ""
                End If
            End If

            ' The hex is converted to a bit string and reversed so that character iCount+1 feeds
            ' input iCount.
            sDIAllInBin = HexToBin(sDIAllInBin)
            sDIAllInBin = Reverse(sDIAllInBin)
        Else
            If sDIAllInBin = "" Then
                sDIAllInBin = "0000"
            End If

            ' More than 8 bits arrive as two bytes, first byte first; the text box shows them
            ' swapped as one 16-bit value, e.g. reply 3412 shows 0x1234, while the bit string
            ' keeps the first byte's bits ahead of the second's.
            sDI1 = Mid(sDIAllInBin, 1, 2)
            sDI2 = Mid(sDIAllInBin, 3, 2)

            If sDIAllInBin <> "" Then
                txtDI.Text = "0x" & sDI2 & sDI1
            Else
                If g_isEthernetConnected = False Then
                    txtDI.Text = ""
                End If
            End If

            sDI1 = HexToBin(sDI1)
            sDI1 = Reverse(sDI1)
            sDI2 = HexToBin(sDI2)
            sDI2 = Reverse(sDI2)

            sDIAllInBin = sDI1 & sDI2
        End If

        For iCount = 0 To m_iDI - 1
            arrDI(iCount) = Mid(sDIAllInBin, iCount + 1, 1)

            If g_flgStopQuerying Then Exit Sub

            ' Characters other than 0 or 1 leave the picture and Tag unchanged; Tag holds the
            ' state as the text 0 or 1, with image 1 for 0 and image 0 for 1.
            If arrDI(iCount) = "0" Then
                picDI(iCount).Image = ImageBulb.Images(1)
                picDI(iCount).Tag = "0"
            ElseIf arrDI(iCount) = "1" Then
                picDI(iCount).Image = ImageBulb.Images(0)
                picDI(iCount).Tag = "1"
            End If

            ' g_flgEnd terminates the whole application from inside the loop.
            If g_flgEnd Then End

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next

        ReDim arrDO(m_iDO - 1)

        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display3"
        If _useTcp Then
            sDOAllInBin = Modbus01H_TCP(g_iStation, 16, m_iDO, False)
        Else
            If g_sProtocol = "RTU" AndAlso flgCheckModule AndAlso g_strErrMessage = "OK" Then
                sDOAllInBin = Modbus01H_RTU(g_iStation, 16, m_iDO, False)
            ElseIf g_sProtocol = "ASCII" AndAlso flgCheckModule AndAlso g_strErrMessage = "OK" Then
                sDOAllInBin = Modbus01H_ASCII(g_iStation, 16, m_iDO, False)
            End If
        End If
        If g_isEthernetConnected = False Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Outputs follow the same one-byte and two-byte handling as inputs, with the same 00 and
        ' 0000 defaults for an empty reply.
        If m_iDO <= 8 Then
            If sDOAllInBin = "" Then
                sDOAllInBin = "00"
            End If

            If sDOAllInBin <> "" Then
                txtDO.Text = "0x" & sDOAllInBin
            Else
                If g_isEthernetConnected = False Then
                    txtDO.Text = ""
                End If
            End If

            sDOAllInBin = HexToBin(sDOAllInBin)
            sDOAllInBin = Reverse(sDOAllInBin)
        Else
            If sDOAllInBin = "" Then
                sDOAllInBin = "0000"
            End If

            sDI1 = Mid(sDOAllInBin, 1, 2)
            sDI2 = Mid(sDOAllInBin, 3, 2)

            If sDOAllInBin <> "" Then
                txtDO.Text = "0x" & sDI2 & sDI1
            Else
                If g_isEthernetConnected = False Then
                    txtDO.Text = ""
                End If
            End If

            sDI1 = HexToBin(sDI1)
            sDI1 = Reverse(sDI1)
            sDI2 = HexToBin(sDI2)
            ' Only the first four bits of the second byte are kept, so the two-byte string is 12
            ' characters; outputs from index 12 on get an empty character and keep their image.
            sDI2 = Strings.Left(Reverse(sDI2), 4)

            sDOAllInBin = sDI1 & sDI2
        End If

        For iCount = 0 To m_iDO - 1
            arrDO(iCount) = Mid(sDOAllInBin, iCount + 1, 1)

            If g_flgStopQuerying Then Exit Sub

            ' Output buttons use Image16 index 5 for 0 and index 4 for 1, with the state mirrored
            ' in Tag.
            If arrDO(iCount) = "0" Then
                cmdDO(iCount).Image = frmMainMDI.Image16.Images(5)
                cmdDO(iCount).Tag = "0"
            ElseIf arrDO(iCount) = "1" Then
                cmdDO(iCount).Image = frmMainMDI.Image16.Images(4)
                cmdDO(iCount).Tag = "1"
            End If

            If g_flgEnd Then End

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next
        'AI
        If TimerSearch.Enabled = False Then Exit Sub
        ' Analog values are read last, only while TimerSearch is still enabled.
        ReadGridAI()
    End Sub
End Class
