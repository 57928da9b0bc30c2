Partial Public Class ModuleConfigForm
    Inherits System.Windows.Forms.Form

    ' The monitor pass and the grid reads of AI tabs 1 and 2 of this Ethernet 1012. DisplayDIDO
    ' reads no DO block, as this module has no DO.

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
    ''' 210-211), DI coils from 0, burn-out coils from 64, and registers 16-17
    ''' for AQ0 and AQ1. Finally it refreshes the grid for the selected tab.
    ''' </summary>
    Private Sub DisplayDIDO()
        If g_sGartatiaKey = "GartatiaKey" Then Return
        Dim sRet As String
        Dim sDI() As String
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
                picDI(i).Image = ImageBulb.Images.Item(1)
                picDI(i).Tag = "0"
            ElseIf sDI(i) = "1" Then
                picDI(i).Image = ImageBulb.Images.Item(0)
                picDI(i).Tag = "1"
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

    Private Sub ReadGridAI1()
        Dim strScratch As String
        Dim strScratch2 As String
        Dim i As Integer
        Dim j As Integer
        If g_sGartatiaKey = "GartatiaKey" Then
            'Do not go to PLC
            Exit Sub
        End If
        ' On any error other than "OK", blank the even-numbered columns of every row, which are
        ' the ones the reads below fill, and skip reading until the message is "OK" again.
        If g_strErrMessage <> "OK" Then
            With GridAI1
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        If j Mod 2 = 0 Then
                            .Rows(i).Cells(j).Value = ""
                        End If
                    Next 'J
                Next 'I
            End With
            Exit Sub
        End If
        strScratch2 = vbNullString
        ' Checked before each block so that stopping the timer ends the refresh between reads;
        ' blocks already read keep their new values and the rest keep their old ones.
        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "Grid1"
        ' The network setting takes precedence over g_sProtocol. With neither "RTU" nor "ASCII",
        ' the reply stays vbNullString and the routine exits.
        If _useTcp Then
            strScratch2 = Modbus03H_TCP(g_iStation, 0, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strScratch2 = Modbus03H_RTU(g_iStation, 0, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strScratch2 = Modbus03H_ASCII(g_iStation, 0, 4, False)
            End If
        End If
        ' An empty reply ends the whole refresh, so later blocks are not requested.
        If strScratch2 = vbNullString Then Exit Sub
        With GridAI1
            ' The reply is hex text with four digits per register. Register n starts at character
            ' 4n+1, e.g. "00FA" gives 250, and goes into row n.
            strScratch = Mid$(strScratch2, 1, 4)
            .Rows.Item(0).Cells.Item(0).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 5, 4)
            .Rows.Item(1).Cells.Item(0).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 9, 4)
            .Rows.Item(2).Cells.Item(0).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 13, 4)
            .Rows.Item(3).Cells.Item(0).Value = Val("&H" & strScratch)
        End With
        '*** I1
        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "Grid2"
        If _useTcp Then
            ' Each block reads four registers and fills rows 0 to 3 of one even column: 0 to
            ' column 0, 96 to 2, 112 to 4, 128 to 6, 144 to 8, 160 to 10.
            strScratch2 = Modbus03H_TCP(g_iStation, 96, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strScratch2 = Modbus03H_RTU(g_iStation, 96, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strScratch2 = Modbus03H_ASCII(g_iStation, 96, 4, False)
            End If
        End If
        If strScratch2 = vbNullString Then Exit Sub
        With GridAI1
            strScratch = Mid$(strScratch2, 1, 4)
            .Rows.Item(0).Cells.Item(2).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 5, 4)
            .Rows.Item(1).Cells.Item(2).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 9, 4)
            .Rows.Item(2).Cells.Item(2).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 13, 4)
            .Rows.Item(3).Cells.Item(2).Value = Val("&H" & strScratch)
        End With
        '*** I2
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            strScratch2 = Modbus03H_TCP(g_iStation, 112, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strScratch2 = Modbus03H_RTU(g_iStation, 112, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strScratch2 = Modbus03H_ASCII(g_iStation, 112, 4, False)
            End If
        End If
        If strScratch2 = vbNullString Then Exit Sub
        With GridAI1
            strScratch = Mid$(strScratch2, 1, 4)
            .Rows.Item(0).Cells.Item(4).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 5, 4)
            .Rows.Item(1).Cells.Item(4).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 9, 4)
            .Rows.Item(2).Cells.Item(4).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 13, 4)
            .Rows.Item(3).Cells.Item(4).Value = Val("&H" & strScratch)
        End With
        '*** Pmax
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            strScratch2 = Modbus03H_TCP(g_iStation, 128, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strScratch2 = Modbus03H_RTU(g_iStation, 128, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strScratch2 = Modbus03H_ASCII(g_iStation, 128, 4, False)
            End If
        End If
        If strScratch2 = vbNullString Then Exit Sub
        With GridAI1
            strScratch = Mid$(strScratch2, 1, 4)
            ' Tenths: 250 gives 25, which becomes "25" & g_sDecimalSeparator & "0", while 255
            ' gives 25.5 and stays as it is. This relies on g_sDecimalSeparator matching the
            ' separator the number-to-string conversion uses; otherwise every value gets the
            ' suffix.
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(0).Cells.Item(6).Value = strScratch
            strScratch = Mid$(strScratch2, 5, 4)
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(1).Cells.Item(6).Value = strScratch
            strScratch = Mid$(strScratch2, 9, 4)
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(2).Cells.Item(6).Value = strScratch
            strScratch = Mid$(strScratch2, 13, 4)
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(3).Cells.Item(6).Value = strScratch
        End With
        '*** Pset
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            strScratch2 = Modbus03H_TCP(g_iStation, 144, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strScratch2 = Modbus03H_RTU(g_iStation, 144, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strScratch2 = Modbus03H_ASCII(g_iStation, 144, 4, False)
            End If
        End If
        If strScratch2 = vbNullString Then Exit Sub
        With GridAI1
            strScratch = Mid$(strScratch2, 1, 4)
            ' Same tenths scaling and padding as column 6.
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(0).Cells.Item(8).Value = strScratch
            strScratch = Mid$(strScratch2, 5, 4)
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(1).Cells.Item(8).Value = strScratch
            strScratch = Mid$(strScratch2, 9, 4)
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(2).Cells.Item(8).Value = strScratch
            strScratch = Mid$(strScratch2, 13, 4)
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(3).Cells.Item(8).Value = strScratch
        End With
        '*** Preg
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            strScratch2 = Modbus03H_TCP(g_iStation, 160, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strScratch2 = Modbus03H_RTU(g_iStation, 160, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strScratch2 = Modbus03H_ASCII(g_iStation, 160, 4, False)
            End If
        End If
        If strScratch2 = vbNullString Then Exit Sub
        With GridAI1
            strScratch = Mid$(strScratch2, 1, 4)
            ' Hundredths, stored as a number without padding, so 1200 (&H04B0) shows as 12, unlike
            ' columns 6 and 8.
            .Rows.Item(0).Cells.Item(10).Value = Val("&H" & strScratch) / 100
            strScratch = Mid$(strScratch2, 5, 4)
            .Rows.Item(1).Cells.Item(10).Value = Val("&H" & strScratch) / 100
            strScratch = Mid$(strScratch2, 9, 4)
            .Rows.Item(2).Cells.Item(10).Value = Val("&H" & strScratch) / 100
            strScratch = Mid$(strScratch2, 13, 4)
            .Rows.Item(3).Cells.Item(10).Value = Val("&H" & strScratch) / 100
        End With
        '*** kv
    End Sub

    ''' <summary>
    ''' Reads six banks of four analog-input floats and writes them into the even columns 0, 2, 4,
    ''' 6, 8 and 10 of rows 0 to 3, so the grid must have at least 4 rows and 11 columns.
    ''' </summary>
    Private Sub ReadGridAI2()
        Dim strTemp As String
        Dim strLow, strHigh As String
        Dim strOut, strValue As String
        Dim i, j As Integer

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        ' Any device status other than the exact string "OK" blanks the shown values and skips
        ' every request for this pass.
        If g_strErrMessage <> "OK" Then
            With GridAI2
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        ' Only the even columns are blanked because those are the ones this method
                        ' writes, so the odd columns keep their content.
                        If j Mod 2 = 0 Then
                            .Rows(i).Cells(j).Value = ""
                        End If
                    Next
                Next
            End With
            Exit Sub
        Else

            strTemp = ""
            ' Polling may already be switched off, so the timer is checked before every request
            ' and reading stops at the next bank rather than after all six.
            If Not TimerSearch.Enabled Then Exit Sub

            If _useTcp = True Then
                strTemp = Modbus03H_TCP(g_iStation, &H260, 8, False)
            Else
                ' If the protocol is neither "RTU" nor "ASCII", strTemp stays empty and the check
                ' below ends the pass.
                If g_sProtocol = "RTU" Then
                    strTemp = Modbus03H_RTU(g_iStation, &H260, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strTemp = Modbus03H_ASCII(g_iStation, &H260, 8, False)
                End If
            End If

            ' An empty reply ends the pass, so banks already read keep their new values and the
            ' rest keep their old ones.
            If strTemp = "" Then Exit Sub

            ' Each register is 4 hex characters and each float takes two registers, so value n
            ' starts at character 1 + 8 * (n - 1), giving 1, 9, 17 and 25. With 8 registers there
            ' are 32 characters and four values. Mid$ returns fewer characters on a short reply
            ' instead of failing.
            With GridAI2
                '1
                strOut = Mid$(strTemp, 1, 8)
                ' strLow is the first register in the reply and strHigh is the second.
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                ' The second register is placed before the first. For example, the reply
                ' "000041C8" gives strLow "0000" and strHigh "41C8", and the two are joined as the
                ' 41C8 part and then the 0000 part.
                strValue = GetIEEE(strHigh & strLow)
                .Rows(0).Cells(0).Value = strValue
                '2
                strOut = Mid$(strTemp, 9, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(1).Cells(0).Value = strValue
                '3
                strOut = Mid$(strTemp, 17, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(2).Cells(0).Value = strValue
                '4
                strOut = Mid$(strTemp, 25, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(3).Cells(0).Value = strValue
            End With

            ' Same check as before the first bank, so stopping the timer takes effect between
            ' banks.
            If Not TimerSearch.Enabled Then Exit Sub

            If _useTcp = True Then
                ' Each bank starts &H20 (32) registers after the one before it: &H260, &H280,
                ' &H2A0, &H2C0, &H2E0 and &H300. Only the first 8 registers of each are read.
                strTemp = Modbus03H_TCP(g_iStation, &H280, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    strTemp = Modbus03H_RTU(g_iStation, &H280, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strTemp = Modbus03H_ASCII(g_iStation, &H280, 8, False)
                End If
            End If

            If strTemp = "" Then Exit Sub

            With GridAI2
                '1
                strOut = Mid$(strTemp, 1, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                ' The bank order sets the column: the bank at &H280 fills column 2, and each later
                ' bank moves two columns to the right.
                .Rows(0).Cells(2).Value = strValue
                '2
                strOut = Mid$(strTemp, 9, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(1).Cells(2).Value = strValue
                '3
                strOut = Mid$(strTemp, 17, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(2).Cells(2).Value = strValue
                '4
                strOut = Mid$(strTemp, 25, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(3).Cells(2).Value = strValue
            End With

            If Not TimerSearch.Enabled Then Exit Sub

            If _useTcp = True Then
                strTemp = Modbus03H_TCP(g_iStation, &H2A0, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    strTemp = Modbus03H_RTU(g_iStation, &H2A0, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strTemp = Modbus03H_ASCII(g_iStation, &H2A0, 8, False)
                End If
            End If

            If strTemp = "" Then Exit Sub

            With GridAI2
                '1
                strOut = Mid$(strTemp, 1, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(0).Cells(4).Value = strValue
                '2
                strOut = Mid$(strTemp, 9, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(1).Cells(4).Value = strValue
                '3
                strOut = Mid$(strTemp, 17, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(2).Cells(4).Value = strValue
                '4
                strOut = Mid$(strTemp, 25, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(3).Cells(4).Value = strValue
            End With

            If Not TimerSearch.Enabled Then Exit Sub

            If _useTcp = True Then
                strTemp = Modbus03H_TCP(g_iStation, &H2C0, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    strTemp = Modbus03H_RTU(g_iStation, &H2C0, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strTemp = Modbus03H_ASCII(g_iStation, &H2C0, 8, False)
                End If
            End If

            If strTemp = "" Then Exit Sub

            With GridAI2
                '1
                strOut = Mid$(strTemp, 1, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(0).Cells(6).Value = strValue
                '2
                strOut = Mid$(strTemp, 9, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(1).Cells(6).Value = strValue
                '3
                strOut = Mid$(strTemp, 17, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(2).Cells(6).Value = strValue
                '4
                strOut = Mid$(strTemp, 25, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(3).Cells(6).Value = strValue
            End With

            If Not TimerSearch.Enabled Then Exit Sub

            If _useTcp = True Then
                strTemp = Modbus03H_TCP(g_iStation, &H2E0, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    strTemp = Modbus03H_RTU(g_iStation, &H2E0, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strTemp = Modbus03H_ASCII(g_iStation, &H2E0, 8, False)
                End If
            End If

            If strTemp = "" Then Exit Sub

            With GridAI2
                '1
                strOut = Mid$(strTemp, 1, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(0).Cells(8).Value = strValue
                '2
                strOut = Mid$(strTemp, 9, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(1).Cells(8).Value = strValue
                '3
                strOut = Mid$(strTemp, 17, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(2).Cells(8).Value = strValue
                '4
                strOut = Mid$(strTemp, 25, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(3).Cells(8).Value = strValue
            End With

            If Not TimerSearch.Enabled Then Exit Sub

            If _useTcp = True Then
                strTemp = Modbus03H_TCP(g_iStation, &H300, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    strTemp = Modbus03H_RTU(g_iStation, &H300, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strTemp = Modbus03H_ASCII(g_iStation, &H300, 8, False)
                End If
            End If

            If strTemp = "" Then Exit Sub

            With GridAI2
                '1
                strOut = Mid$(strTemp, 1, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(0).Cells(10).Value = strValue
                '2
                strOut = Mid$(strTemp, 9, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(1).Cells(10).Value = strValue
                '3
                strOut = Mid$(strTemp, 17, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(2).Cells(10).Value = strValue
                '4
                strOut = Mid$(strTemp, 25, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(3).Cells(10).Value = strValue
            End With
        End If
    End Sub

End Class
