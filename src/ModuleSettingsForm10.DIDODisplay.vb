' Polls one module for its digital output states over Modbus TCP, or over the serial port using
' RTU or ASCII framing, and shows them in txtDO and on the cmdDO buttons. A cycle first checks the
' link state, then confirms with function 03H replies that the answering module matches, then
' reads the outputs with function 01H and draws them before calling ReadGridAI. Global flags and
' TimerSearch.Enabled are checked again at several points, so a stop request or button press can
' end the cycle between Modbus calls.
Option Strict Off
Option Explicit On

Imports System.Threading

Partial Public Class ModuleSettingsForm10
    Inherits System.Windows.Forms.Form

    Private Sub DisplayDIDO()

        Dim i As Integer
        Dim strValue As String
        Dim RData As String
        Dim strSendData As String
        Dim strReceiveData As String
        Dim b As Boolean
        Dim dClickTime As Double
        Dim sString As String
        Dim sString1 As String
        Dim sString2 As String
        Dim sString3 As String
        Dim sString4 As String
        Dim sStatus1 As String
        Dim strNA As String
        Dim iNACount As Integer
        Dim flgMatchedMoudles As Boolean
        Dim iSearchModule As Integer
        Dim sSettings As String
        Dim sData() As String

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        ' Runtime errors are skipped rather than raised, which is what lets Err.Number after the
        ' buffer discards reveal a broken COM port.
        On Error Resume Next

        If g_isEthernetConnected Then     'add 20071010
            If g_strClientType = "TCP_RTU" Or g_strClientType = "TCP" Then
                If Not g_strErrMessage = "OK" Then
                    '20110307
                    If m_iErrCount >= 5 Then   '5x200ms=1s
                        g_TcpClient.Close()
                        g_TcpClient = Nothing
                        g_iConnectTimeout = 200
                        sStatus1 = ConnectTcpClient(m_sIP, m_sServerIP, False)
                        g_iConnectTimeout = Val(frmEthernet.txtTimeoutConnect.Text)
                        m_iErrCount = 0
                    Else
                        m_iErrCount = m_iErrCount + 1
                        Exit Sub
                    End If
                Else
                    m_iErrCount = 0
                End If

            ElseIf g_strClientType = "UDP_RTU" Or g_strClientType = "UDP" Then
                If Not g_strErrMessage = "OK" Then
                    Exit Sub
                End If
            End If
        End If

        ' Discarding stale bytes before polling keeps an earlier reply from being read as this
        ' cycle's answer.
        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()

            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        g_sTheOldProtocol = ""
        strValue = ""
        strSendData = ""
        sString1 = ""
        sString2 = ""
        sString3 = ""
        g_iSignalFrom = 1


        b = False

        'check if matched
        iSearchModule = -1
        ' Characters 2 to 5 of the group caption plus a stage suffix tag the log for the Modbus
        ' call that follows.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display1"
        If _useTcp Then
            g_sModule = Modbus03H_TCP(g_iStation, 210, 2, False)  '200
        Else   'RS485
            If g_sProtocol = "RTU" Then
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False) '200
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False) '200
            End If
        End If
        If g_flgStopQuerying Then   'add 20080720
            Exit Sub
        End If
        If Not g_isEthernetConnected Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' When this flag is set the poll is dropped, the flag is cleared and TimerSearch is
        ' re-enabled.
        If g_flgCmdPressing Then   'add 20070923
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If IsModuleMatched(g_sModule) Then
            ' A non-negative station is accepted on the module match alone; otherwise the reply
            ' read next must also agree with g_sSettings.
            If g_iStation >= 0 Then
                flgMatchedMoudles = True
                GoTo GoToSend
            End If
            If TimerSearch.Enabled = False Then    'add 20090116
                Exit Sub
            End If

            If _useTcp Then
                sString = Modbus03H_TCP(g_iStation, 302, 2, False)
            Else   'RS485
                If g_sProtocol = "RTU" Then
                    sString = Modbus03H_RTU(g_iStation, 302, 2, False)
                Else
                    If g_sProtocol = "ASCII" Then
                        sString = Modbus03H_ASCII(g_iStation, 302, 2, False)
                    End If
                End If
            End If
            If g_flgStopQuerying Then   'add 20080720
                Exit Sub
            End If
            ' Characters 3-4 of the reply become n, o or e and must equal character 1 of
            ' g_sSettings; characters 7-8 become 1 or 2 and must equal character 5.
            sString1 = Mid(sString, 3, 2)
            If sString1 = "00" Then
                sString1 = "n"
            ElseIf sString1 = "01" Then
                sString1 = "o"
            ElseIf sString1 = "02" Then
                sString1 = "e"
            End If
            If sString1 = Mid(g_sSettings, 1, 1) Then

                sString1 = Mid(sString, 7, 2)
                If sString1 = "00" Then
                    sString1 = "1"
                ElseIf sString1 = "01" Then
                    sString1 = "2"
                End If
                If sString1 = Mid(g_sSettings, 5, 1) Then
                    flgMatchedMoudles = True
                    GoTo GoToSend
                End If
            End If
        End If
        ' Any module that fails the match clears the display through ClearDIDOForTimeout and ends
        ' the cycle.
        g_strErrMessage = "Disconnected"
        ClearDIDOForTimeout(g_strErrMessage)
        Exit Sub
GoToSend:
        '20110226
        ReDim sData(_doCount - 1)

        If TimerSearch.Enabled = False Then    'add 20090116
            Exit Sub
        End If
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display2"
        If _useTcp Then
            strSendData = Modbus01H_TCP(g_iStation, 16, _doCount, False)   '20090810
        Else
            ' On serial links the outputs are read only when the module matched and the last call
            ' reported OK; otherwise strSendData stays empty and is replaced below by zeros, so
            ' every output shows as off.
            If g_sProtocol = "RTU" And flgMatchedMoudles = True And g_strErrMessage = "OK" Then
                strSendData = Modbus01H_RTU(g_iStation, 16, _doCount, False)   '20090810
            ElseIf g_sProtocol = "ASCII" And flgMatchedMoudles = True And g_strErrMessage = "OK" Then
                strSendData = Modbus01H_ASCII(g_iStation, 16, _doCount, False)   '20090810
            End If

        End If

        If g_isEthernetConnected = False Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        If g_flgCmdPressing Then   'add 20070923
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If


        ' Up to eight outputs fit in one reply byte. With more, the two bytes are swapped for
        ' display, e.g. a reply "3412" shows as "0x1234".
        If _doCount <= 8 Then
            If strSendData = "" Then
                strSendData = "00"
            End If
            If strSendData <> "" Then
                txtDO.Text = "0x" & strSendData
            Else
                If g_isEthernetConnected = False Then
                    txtDO.Text = ""
                End If
            End If
            sString = HexToBin(strSendData)
            sString = Reverse(sString)
        Else
            If strSendData = "" Then
                strSendData = "0000"
            End If
            sString1 = Mid(strSendData, 1, 2)
            sString2 = Mid(strSendData, 3, 2)
            If strSendData <> "" Then
                txtDO.Text = "0x" & sString2 & sString1
            Else
                If g_isEthernetConnected = False Then
                    txtDO.Text = ""
                End If
            End If
            sString1 = HexToBin(sString1)
            sString1 = Reverse(sString1)
            sString2 = HexToBin(sString2)
            ' Only the first four characters of the reversed second byte are kept, so the combined
            ' string covers at most twelve outputs; for a higher index Mid returns empty and that
            ' button keeps its old image and Tag.
            sString2 = Strings.Left(Reverse(sString2), 4)
            sString = sString1 & sString2

        End If
        For i = 0 To _doCount - 1
            ' Character i+1 of the string drives output i; image 5 marks a 0 and image 4 a 1, and
            ' Tag keeps the same value for later use by the button.
            sData(i) = Mid(sString, i + 1, 1)
            If g_flgStopQuerying Then   'add 20080720
                Exit Sub
            End If
            If sData(i) = "0" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(5)
                cmdDO(i).Tag = "0"
            ElseIf sData(i) = "1" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(4)
                cmdDO(i).Tag = "1"
            End If

            ' End stops the whole application at once, without further form events.
            If g_flgEnd Then
                End
            End If

            If g_flgCmdPressing Then   'add 20070923
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next i

        ' ReadGridAI runs only after every output was drawn and while TimerSearch is still
        ' enabled.
        If TimerSearch.Enabled = False Then    'add 20090116
            Exit Sub
        End If
        ReadGridAI()

    End Sub

End Class
