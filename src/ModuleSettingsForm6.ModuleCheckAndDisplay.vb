Partial Public Class ModuleSettingsForm6
    Inherits System.Windows.Forms.Form

    ' The module check and the monitor pass, brought over from WiFiSettingsForm (1213), which has
    ' this screen's layout.

    ''' <summary>
    ''' Builds the type name from the reply: the first 4 characters are kept as text, and
    ''' characters 5-6 and 7-8 are hex byte codes turned into characters. For example,
    ''' "12344100" gives "1234" &amp; Chr(&amp;H41) = "1234A". A code of 00 adds nothing.
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim iFirstCode As Integer
        Dim iSecondCode As Integer

        Dim sType As String = Mid(sRet, 1, 4)
        Dim sFirstCode As String = Mid(sRet, 5, 2)
        Dim sSecondCode As String = Mid(sRet, 7, 2)

        ' Val returns 0 for text that is not hex, including an empty or short reply, so such a
        ' code adds no character.
        iFirstCode = Val("&H" & sFirstCode)
        iSecondCode = Val("&H" & sSecondCode)

        If iFirstCode = 0 Then
            sFirstCode = ""
        Else
            sFirstCode = Chr(iFirstCode)
        End If

        If iSecondCode = 0 Then
            sSecondCode = ""
        Else
            sSecondCode = Chr(iSecondCode)
        End If

        sType = sType & sFirstCode & sSecondCode

        If g_sModuleType = sType Then
            Return True
        Else
            Return False
        End If


    End Function
    ''' <summary>
    ''' Runs one polling pass. It checks the link, then reads the module type (registers
    ''' 210-211), DI coils from 0, DO coils from 16, burn-out coils from 64, and registers 16-17
    ''' for AQ0 and AQ1. Finally it refreshes the grid for the selected tab.
    ''' </summary>
    Private Sub DisplayDIDO()
        If g_sGartatiaKey = "GartatiaKey" Then Return
        Dim sRet As String
        Dim sDI() As String
        Dim sDO() As String
        Dim sBurnOut() As String
        Dim sValue1 As String, sValue2 As String
        Dim isMatched As Boolean
        Dim intIndx As Integer = -1
        ' From here on, a runtime error does not stop the pass; execution continues at the
        ' next statement. The Err.Number check after the buffer discards depends on this to
        ' detect a serial port failure.
        On Error Resume Next
        Dim sDHCP As String
        Dim sDI1 As String
        Dim sDO1 As String
        Dim sBurnOut1 As String

        If g_isEthernetConnected = True Then
            If g_strClientType = "TCP_RTU" Or g_strClientType = "TCP" Then
                If g_strErrMessage <> "OK" Then

                    ' Each failing TCP pass exits without polling. The counter reaches 5 on
                    ' the fifth consecutive failure, so the reconnect happens on the sixth.
                    ' Any pass whose status is "OK" resets the count.
                    If m_iErrCount >= 5 Then
                        g_TcpClient.Close()
                        g_TcpClient = Nothing
                        ' The connect timeout is shortened to 200 only for this reconnect
                        ' attempt, then restored from frmEthernet.txtTimeoutConnect. If that
                        ' text is not a number, Int32.Parse raises an error that On Error
                        ' Resume Next skips, and the timeout stays at 200.
                        g_iConnectTimeout = 200
                        sDHCP = ConnectTcpClient(m_sIP, m_sServerIP, False)
                        g_iConnectTimeout = Int32.Parse(frmEthernet.txtTimeoutConnect.Text)
                        m_iErrCount = 0
                    Else
                        m_iErrCount = m_iErrCount + 1
                    End If

                    Exit Sub
                Else
                    m_iErrCount = 0
                End If
            ElseIf g_strClientType = "UDP_RTU" Or g_strClientType = "UDP" Then
                If g_strErrMessage <> "OK" Then

                    Exit Sub
                End If
            End If
        Else

            If g_isEthernetConnected = False Then
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()

                If Err.Number > 0 Then
                    g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                    ComIsDisconnected()
                    Exit Sub
                End If

            End If

        End If

        sRet = ""
        sDI1 = ""
        sDO1 = ""
        sBurnOut1 = ""
        g_iSignalFrom = 1
        isMatched = False
        intIndx = -1
        If _useTcp = True Then

            g_sModule = Modbus03H_TCP(g_iStation, 210, 2, False)
        Else
            If g_sProtocol = "RTU" Then

                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else

                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
            End If
        End If
        If g_flgStopQuerying Then Exit Sub

        ' A serial disconnection is recognised only by the exact message "COM" & g_iCOMPort &
        ' " " & g_strIsDisconnected.
        If g_isEthernetConnected <> True Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' A command press during the pass abandons the rest of it and re-enables TimerSearch,
        ' so the next tick starts a fresh pass. The same check follows each read.
        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If IsModuleMatched(g_sModule) Then

            ' The register 302 check below runs only when g_iStation is negative. Any station
            ' of 0 or above counts as matched once the type matches.
            If g_iStation >= 0 Then
                isMatched = True
                GoTo GetDI
            End If
            If TimerSearch.Enabled = False Then Exit Sub

            If _useTcp = True Then
                sRet = Modbus03H_TCP(g_iStation, 302, 2, False)
            Else
                If g_sProtocol = "RTU" Then
                    sRet = Modbus03H_RTU(g_iStation, 302, 2, False)
                ElseIf g_sProtocol = "ASCII" Then
                    sRet = Modbus03H_ASCII(g_iStation, 302, 2, False)
                End If
            End If
            If g_flgStopQuerying Then Exit Sub
            ' Reply characters 3-4 map 00, 01 and 02 to "n", "o" and "e" before being compared
            ' with the first character of g_sSettings. Any other code is compared unchanged
            ' and so goes to NotMatched.
            sValue1 = Mid(sRet, 3, 2)
            If sValue1 = "00" Then
                sValue1 = "n"
            ElseIf sValue1 = "01" Then
                sValue1 = "o"
            ElseIf sValue1 = "02" Then
                sValue1 = "e"
            End If
            If sValue1 <> Mid(g_sSettings, 1, 1) Then GoTo NotMatched
            ' Characters 7-8 map 00 and 01 to "1" and "2" before being compared with the fifth
            ' character of g_sSettings.
            sValue1 = Mid(sRet, 7, 2)
            If sValue1 = "00" Then
                sValue1 = "1"
            ElseIf sValue1 = "01" Then
                sValue1 = "2"
            End If
            If sValue1 <> Mid(g_sSettings, 5, 1) Then GoTo NotMatched
            isMatched = True
            GoTo GetDI
        End If
' Reached when the type or the settings do not match; the display is cleared and the pass
' ends.
NotMatched:
        g_strErrMessage = "Disconnected"
        ClearDIDOForTimeout(g_strErrMessage)
        Exit Sub
GetDI:

        ReDim sDI(m_iDI - 1)


        If TimerSearch.Enabled = False Then Exit Sub

        If _useTcp = True Then
            sDI1 = Modbus01H_TCP(g_iStation, 0, m_iDI, False)
        Else

            ' Serial reads happen only when matched and the status is "OK". Otherwise sDI1
            ' stays empty and every input is shown as off.
            If g_sProtocol = "RTU" AndAlso isMatched = True AndAlso g_strErrMessage = "OK" Then
                sDI1 = Modbus01H_RTU(g_iStation, 0, m_iDI, False)
            ElseIf g_sProtocol = "ASCII" AndAlso isMatched = True AndAlso g_strErrMessage = "OK" Then
                sDI1 = Modbus01H_ASCII(g_iStation, 0, m_iDI, False)
            End If
        End If

        If g_flgStopQuerying Then Exit Sub

        If g_isEthernetConnected <> True Then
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

        If m_iDI <= 8 Then
            ' An empty reply is shown as 0x00, with all channels off.
            If sDI1 = "" Then sDI1 = "00"

            If sDI1 <> "" Then
                txtDI.Text = "0x" & sDI1
            Else
                If g_isEthernetConnected = False Then txtDI.Text = ""
            End If
            ' After reversing, character i+1 of the string belongs to channel i.
            sDI1 = HexToBin(sDI1)
            sDI1 = Reverse(sDI1)
        Else
            If sDI1 = "" Then sDI1 = "0000"
            sValue1 = Mid(sDI1, 1, 2)
            sValue2 = Mid(sDI1, 3, 2)

            If sDI1 <> "" Then
                ' The two reply bytes are swapped for display, e.g. a reply of "3412" is shown
                ' as "0x1234". The channel string still takes the first reply byte for
                ' channels 0-7.
                txtDI.Text = "0x" & sValue2 & sValue1
            Else
                If g_isEthernetConnected = False Then txtDI.Text = ""
            End If
            sValue1 = HexToBin(sValue1)
            sValue1 = Reverse(sValue1)
            sValue2 = HexToBin(sValue2)
            sValue2 = Reverse(sValue2)
            sDI1 = sValue1 & sValue2
        End If

        For i As Integer = 0 To m_iDI - 1
            sDI(i) = Mid(sDI1, i + 1, 1)
            If g_flgStopQuerying Then Exit Sub

            If sDI(i) = "0" Then
                ' Image 1 of ImageBulb marks off and image 0 marks on. The Tag keeps the same
                ' "0" or "1".
                DigitalInputPictures(i).Image = ImageBulb.Images.Item(1)
                DigitalInputPictures(i).Tag = "0"
            ElseIf sDI(i) = "1" Then
                DigitalInputPictures(i).Image = ImageBulb.Images.Item(0)
                DigitalInputPictures(i).Tag = "1"
            End If

            ' End terminates the whole application at once, even in the middle of updating the
            ' channels.
            If g_flgEnd Then End
            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next

GetDO:
        ReDim sDO(_digitalOutputCount - 1)

        If TimerSearch.Enabled = False Then Exit Sub

        If _useTcp = True Then

            sDO1 = Modbus01H_TCP(g_iStation, 16, _digitalOutputCount, False)

        Else
            If g_sProtocol = "RTU" AndAlso isMatched = True AndAlso g_strErrMessage = "OK" Then

                sDO1 = Modbus01H_RTU(g_iStation, 16, _digitalOutputCount, False)
            ElseIf g_sProtocol = "ASCII" AndAlso isMatched = True AndAlso g_strErrMessage = "OK" Then

                sDO1 = Modbus01H_ASCII(g_iStation, 16, _digitalOutputCount, False)
            End If
        End If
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

        If _digitalOutputCount <= 8 Then
            If sDO1 = "" Then sDO1 = "00"
            If sDO1 <> "" Then
                txtDO.Text = "0x" & sDO1
            Else
                If g_isEthernetConnected = False Then txtDO.Text = ""
            End If
            sDO1 = HexToBin(sDO1)
            sDO1 = Reverse(sDO1)
        Else
            If sDO1 = "" Then sDO1 = "0000"
            sValue1 = Mid(sDO1, 1, 2)
            sValue2 = Mid(sDO1, 3, 2)

            If sDO1 <> "" Then
                txtDO.Text = "0x" & sValue2 & sValue1
            Else
                If g_isEthernetConnected = False Then txtDO.Text = ""
            End If
            sValue1 = HexToBin(sValue1)
            sValue1 = Reverse(sValue1)
            sValue2 = HexToBin(sValue2)
            ' Only the first 4 characters of the reversed second byte are kept, so sDO1 holds
            ' at most 12 channel characters. A channel past that reads "" and its button keeps
            ' its previous image.
            sValue2 = Strings.Left(Reverse(sValue2), 4)
            sDO1 = sValue1 & sValue2
        End If

        For i As Integer = 0 To _digitalOutputCount - 1
            sDO(i) = Mid(sDO1, i + 1, 1)
            If g_flgStopQuerying Then Exit Sub
            If sDO(i) = "0" Then
                ' Output buttons use frmMainMDI.Image16: image 5 for off and image 4 for on.
                cmdDO(i).Image = frmMainMDI.Image16.Images.Item(5)
                cmdDO(i).Tag = "0"
            ElseIf sDO(i) = "1" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images.Item(4)
                cmdDO(i).Tag = "1"
            End If

            If g_flgEnd Then End
            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next

GetBurnOut:
        ReDim sBurnOut(m_iBurnOut - 1)

        If TimerSearch.Enabled = False Then Exit Sub

        If _useTcp = True Then

            If isMatched = True AndAlso g_strErrMessage = "OK" Then
                sBurnOut1 = Modbus01H_TCP(g_iStation, 64, m_iBurnOut, False)
            End If

        Else
            If g_sProtocol = "RTU" AndAlso isMatched = True AndAlso g_strErrMessage = "OK" Then

                sBurnOut1 = Modbus01H_RTU(g_iStation, 64, m_iBurnOut, False)
            ElseIf g_sProtocol = "ASCII" AndAlso isMatched = True AndAlso g_strErrMessage = "OK" Then

                sBurnOut1 = Modbus01H_ASCII(g_iStation, 64, m_iBurnOut, False)
            End If
        End If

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
        ' Unlike DI and DO, an empty reply gets no "00" default here. On serial the text box
        ' is cleared; on Ethernet it keeps its last value.
        If m_iBurnOut <= 8 Then
            If sBurnOut1 <> "" Then
                txtBurnOut.Text = "0x" & sBurnOut1

            Else
                If g_isEthernetConnected = False Then txtBurnOut.Text = ""
            End If
            sBurnOut1 = HexToBin(sBurnOut1)
            sBurnOut1 = Reverse(sBurnOut1)
        Else
            ' With more than 8 burn-out channels, txtBurnOut is not updated, and the second
            ' byte is cut to 4 characters as for DO.
            sValue1 = Mid(sBurnOut1, 1, 2)
            sValue2 = Mid(sBurnOut1, 3, 2)

            sValue1 = HexToBin(sValue1)
            sValue1 = Reverse(sValue1)
            sValue2 = HexToBin(sValue2)
            sValue2 = Strings.Left(Reverse(sValue2), 4)
            sBurnOut1 = sValue1 & sValue2
        End If
        For i As Integer = 0 To m_iBurnOut - 1
            sBurnOut(i) = Mid(sBurnOut1, i + 1, 1)
            If sBurnOut(i) = "0" Then
                picBurnOut(i).Image = ImageBulb.Images.Item(1)
                picBurnOut(i).Tag = "0"
            ElseIf sBurnOut(i) = "1" Then

                picBurnOut(i).Image = ImageBulb.Images.Item(0)
                picBurnOut(i).Tag = "1"

            End If
        Next


        If TimerSearch.Enabled = False Then Exit Sub

        If _useTcp = True Then
            sRet = Modbus03H_TCP(g_iStation, 16, 2, False)
        Else
            If g_sProtocol = "RTU" AndAlso isMatched = True AndAlso g_strErrMessage = "OK" Then
                sRet = Modbus03H_RTU(g_iStation, 16, 2, False)

            ElseIf g_sProtocol = "ASCII" AndAlso isMatched = True AndAlso g_strErrMessage = "OK" Then
                sRet = Modbus03H_ASCII(g_iStation, 16, 2, False)

            End If
        End If
        ' Each register arrives as 4 hex characters. For example, "01F4" is shown as 500. An
        ' empty reply shows 0.
        sValue1 = Mid(sRet, 1, 4)
        txtAQ0.Text = Val("&H" & sValue1)
        sValue1 = Mid(sRet, 5, 4)
        txtAQ1.Text = Val("&H" & sValue1)

        ' Only tab indexes 0 to 2 have a grid to refresh.
        If m_iSelectedTabIndex = 0 Then
            ReadGridAI1()
        ElseIf m_iSelectedTabIndex = 1 Then
            ReadGridAI2()
        ElseIf m_iSelectedTabIndex = 2 Then
            ReadGridAI3()
        End If
        Exit Sub
    End Sub

End Class
