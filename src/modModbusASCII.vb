Module modModbusASCII
    Private m_iLimitWrite As Integer = 3
    Private m_flgConnected As Boolean = True

    ''' <summary>
    ''' Builds the Modbus ASCII LRC: the sum of the bytes, negated, as two uppercase hex digits.
    ''' </summary>
    Private Function LRC(ByVal str As String) As String
        Dim length As Integer = Len(str)
        Dim uchar As Integer = 0
        Dim ret As Integer = 0
        Dim i As Integer = 0
        Dim lrc_hex As String
        ' Each byte is two hex characters, so the input must hold whole byte pairs with no ':' or
        ' line ending.
        For i = 0 To length Step 2
            uchar = Val("&H" & Mid(str, i + 1, 2))
            ret += uchar
        Next
        ' Hex of a negative Integer gives its 32-bit two's complement, and Right keeps the low
        ' byte. Example: bytes 01 03 00 0A 00 01 sum to 15, Hex(-15) is "FFFFFFF1", so the LRC is
        ' "F1".
        lrc_hex = Hex(-ret)
        Return Right("00" & lrc_hex, 2)
    End Function

    Public Function Modbus01H_ASCII(ByVal iStation As Integer, ByVal iStartCoil As Integer, ByVal iCoilCount As Integer, Optional ByVal flgFromAll As Boolean = False) As String
        Dim ixLimit As Integer = 0
        Dim sLRCString As String
        Dim iRetDataLen, iTxLen As Integer
        Dim sTx As String
        Dim sRetData As String

        ' Fields are padded to fixed widths. A value with more digits than the width keeps only
        ' its low digits.
        Dim sStationAddress As String = Right("0" & Hex(iStation), 2)
        Dim sStartCoilAddress As String = Right("000" & Hex(iStartCoil), 4)
        Dim sCoilCount As String = Right("000" & Hex(iCoilCount), 4)
        Dim sInputString As String = sStationAddress & "01" & sStartCoilAddress & sCoilCount
        sLRCString = LRC(sInputString)

        ' Frame is ':' + payload + LRC + CR LF. For a read that is 1 + 12 + 2 + 2 = 17 characters.
        sTx = ":" & sInputString & sLRCString & vbNewLine
        iTxLen = 17
        ' The 11 characters are ':', address, function, byte count, LRC and CR LF. The data adds
        ' two hex characters per byte.
        iRetDataLen = 11 + Ceil(iCoilCount, 8) * 2
        ' This must be cleared before the first call, because the transceiver gives up at once
        ' with g_str0921 while it is True.
        g_flgForcedLeave = False
        ' Paths that set g_flgForcedLeave end without retrying. Other failures, or an empty reply,
        ' retry after 10 ms. With a limit of 3, that is at most 4 attempts.
        Do
            sRetData = BinaryMode_Transceiver("01H", sTx, iRetDataLen, flgFromAll)
            If g_strErrMessage = g_str0921 Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_iSignalFrom = 1 AndAlso g_flgCmdPressing Then
                g_strErrMessage = g_str0921
                g_flgForcedLeave = True
                Return ""
            ElseIf m_flgConnected Then
                g_iLimitPolling = 3
            Else
                g_iLimitPolling = 0
            End If
            If (g_strErrMessage <> "OK") OrElse sRetData = "" Then
                ixLimit = ixLimit + 1
                If ixLimit > g_iLimitPolling Then
                    g_flgForcedLeave = True
                    Return ""
                Else
                    System.Threading.Thread.Sleep(10)
                End If
            Else
                Exit Do
            End If
        Loop

        Return Mid(sRetData, 7, ((iCoilCount + 7) \ 8) * 2)
    End Function

    Public Function Modbus02H_ASCII(ByVal iStation As Integer, ByVal sStartCoil As String, ByVal iCoilCount As Integer, ByVal iBaudRate As Integer) As String
        Dim iRetDataLen, iTxLen As Integer
        Dim sTx, sLRCString, sRetData As String

        Dim sStationAddress As String = Right("0" & Hex(iStation), 2)
        Dim sStartCoilAddress As String = Right("000" & Hex(sStartCoil), 4)
        Dim sCoilCount As String = Right("000" & Hex(iCoilCount), 4)
        Dim sInputString As String = sStationAddress & "02" & sStartCoilAddress & sCoilCount
        sLRCString = LRC(sInputString)

        sTx = ":" & sInputString & sLRCString & vbNewLine
        iTxLen = 17
        iRetDataLen = 11 + Ceil(iCoilCount, 8) * 2
        ' Single attempt with no retry, so a timeout returns "".
        sRetData = BinaryMode_Transceiver("02H", sTx, iRetDataLen)
        If g_strErrMessage = g_str0921 OrElse g_strErrMessage = g_strTimeout Then
            Return ""
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Return ""
        ElseIf g_iSignalFrom = 1 AndAlso g_flgCmdPressing Then
            g_strErrMessage = g_str0921
            Return ""
        Else
            Return Mid(sRetData, 7, ((iCoilCount + 7) \ 8) * 2)
        End If
    End Function

    Public Function Modbus03H_ASCII(ByVal iStation As Integer, ByVal iStartRegister As Integer, ByVal iRegisterCount As Integer, Optional ByVal flgFromAll As Boolean = False) As String
        Dim ixLimit As Integer = 0
        Dim iRetDataLen, iTxLen As Integer
        Dim sTx, sLRCString, sRetData As String

        Dim sStationAddress As String = Right("0" & Hex(iStation), 2)
        Dim sStartRegisterAddress As String = Right("000" & Hex(iStartRegister), 4)
        Dim sRegisterCount As String = Right("000" & Hex(iRegisterCount), 4)
        Dim sInputString As String = sStationAddress & "03" & sStartRegisterAddress & sRegisterCount
        sLRCString = LRC(sInputString)

        sTx = ":" & sInputString & sLRCString & vbNewLine
        iTxLen = 17
        ' 11 fixed characters plus four per register. Example: 2 registers give a 19-character
        ' reply.
        iRetDataLen = 11 + iRegisterCount * 4

        g_flgForcedLeave = False
        Do
            sRetData = BinaryMode_Transceiver("03H", sTx, iRetDataLen, flgFromAll)
            If g_strErrMessage = g_str0921 Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_iSignalFrom = 1 AndAlso g_flgCmdPressing Then
                g_strErrMessage = g_str0921
                g_flgForcedLeave = True
                Return ""
            ElseIf Not g_isInSearching Then
                If m_flgConnected Then
                    g_iLimitPolling = 3
                Else
                    g_iLimitPolling = 0
                End If
            End If

            If (g_strErrMessage <> "OK") OrElse sRetData = "" Then
                ixLimit = ixLimit + 1
                If ixLimit > g_iLimitPolling Then
                    g_flgForcedLeave = True
                    Return ""
                Else
                    System.Threading.Thread.Sleep(10)
                End If
            Else
                Exit Do
            End If
        Loop

        Return Mid(sRetData, 7, 4 * iRegisterCount)
    End Function

    Public Function Modbus05H_ASCII(ByVal iStation As Integer, ByVal iContactCoil As Integer, ByVal sSetData As String) As String
        Dim ixLimit As Integer = 0
        Dim iRetDataLen, iTxLen As Integer
        Dim sTx, sLRCString, sRetData As String

        Dim sStationAddress As String = Right("0" & Hex(iStation), 2)
        Dim sCoil As String = Right("000" & Hex(iContactCoil), 4)
        ' The caller passes only the high byte of the value, and "00" is appended. "FF" gives
        ' FF00, which Modbus reads as ON, and "00" gives OFF.
        Dim sInputString As String = sStationAddress & "05" & sCoil & sSetData & "00"
        sLRCString = LRC(sInputString)

        sTx = ":" & sInputString & sLRCString & vbNewLine
        iTxLen = 17
        ' The write echo has the same 17-character shape as the request: ':', 12 characters, LRC,
        ' CR LF.
        iRetDataLen = 17
        g_flgForcedLeave = False
        Do
            sRetData = BinaryMode_Transceiver("05H", sTx, iRetDataLen)
            If g_strErrMessage = g_str0921 Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_iSignalFrom = 1 AndAlso g_flgCmdPressing Then
                g_strErrMessage = g_str0921
                g_flgForcedLeave = True
                Return ""
            End If
            If (g_strErrMessage <> "OK") OrElse sRetData = "" Then
                ixLimit = ixLimit + 1
                ' Writes use the fixed m_iLimitWrite whether or not the device answered before.
                If ixLimit > m_iLimitWrite Then
                    g_flgForcedLeave = True
                    Return ""
                Else
                    System.Threading.Thread.Sleep(10)
                End If
            Else
                Exit Do
            End If
        Loop

        Return Mid(sRetData, 9, 4)
    End Function

    Public Function Modbus06H_ASCII(ByVal iStation As Integer, ByVal iStartRegister As Integer, ByVal sSetData As String, ByVal isAudio As Boolean) As String
        Dim ixLimit As Integer = 0
        Dim iRetDataLen, iTxLen As Integer
        Dim sTx, sLRCString, sRetData As String

        Dim sStationAddress As String = Right("0" & Hex(iStation), 2)
        Dim sStartRegister As String = Right("000" & Hex(iStartRegister), 4)
        ' Audio data is sent as hex text already. Anything else is taken as a decimal number and
        ' sent as four hex digits, so "100" becomes "0064".
        If Not isAudio Then
            sSetData = Right("000" & Hex(sSetData), 4)
        End If
        Dim sInputString As String = sStationAddress & "06" & sStartRegister & sSetData
        sLRCString = LRC(sInputString)

        sTx = ":" & sInputString & sLRCString & vbNewLine
        iTxLen = 17
        iRetDataLen = 17
        g_flgForcedLeave = False
        Do
            sRetData = BinaryMode_Transceiver("06H", sTx, iRetDataLen)
            If g_strErrMessage = g_str0921 Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_iSignalFrom = 1 AndAlso g_flgCmdPressing Then
                g_strErrMessage = g_str0921
                g_flgForcedLeave = True
                Return ""
            End If
            If (g_strErrMessage <> "OK") OrElse sRetData = "" Then
                ixLimit = ixLimit + 1
                If ixLimit > m_iLimitWrite Then
                    g_flgForcedLeave = True
                    Return ""
                Else
                    System.Threading.Thread.Sleep(10)
                End If
            Else
                Exit Do
            End If
        Loop

        Return Mid(sRetData, 9, 4)
    End Function

    Public Function Modbus0FH_Force_MultiCoils(ByVal station As Integer, ByVal StartCoil As String, ByVal N As Integer, ByVal preset_data As String, ByVal DelayT As Integer) As String
        Return ""
    End Function

    Public Function Modbus10H_ASCII(ByVal iStation As Integer, ByVal sStartRegister As String, ByVal iRegisterCount As Integer, ByVal sSetData As String) As String
        Dim ixLimit As Integer = 0
        Dim iRetDataLen, iTxLen As Integer
        Dim sTx, sLRCString, sRetData As String

        Dim sStationAddress As String = Right("0" & Hex(iStation), 2)
        Dim sStartRegisterAddress As String = Right("000" & Hex(sStartRegister), 4)
        Dim sRegisterCount As String = Right("000" & Hex(iRegisterCount), 4)
        ' Two bytes per register as two hex digits. Example: 3 registers give "06".
        Dim sByteCount As String = Right("0" & Hex(iRegisterCount * 2), 2)
        Dim sInputString As String = sStationAddress & "10" & sStartRegisterAddress & sRegisterCount & sByteCount & sSetData
        sLRCString = LRC(sInputString)

        sTx = ":" & sInputString & sLRCString & vbNewLine
        iTxLen = CInt(Len(sTx) / 2)
        iRetDataLen = 17
        g_flgForcedLeave = False
        Do
            sRetData = BinaryMode_Transceiver("10H", sTx, iRetDataLen)
            If g_strErrMessage = g_str0921 Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_iSignalFrom = 1 AndAlso g_flgCmdPressing Then
                g_strErrMessage = g_str0921
                g_flgForcedLeave = True
                Return ""
            End If
            If (g_strErrMessage <> "OK") OrElse sRetData = "" Then
                ixLimit = ixLimit + 1
                If ixLimit > m_iLimitWrite Then
                    g_flgForcedLeave = True
                    Return ""
                Else
                    System.Threading.Thread.Sleep(10)
                End If
            Else
                Exit Do
            End If
        Loop


        Return Mid(sRetData, 7, 4 * iRegisterCount)
    End Function

    Public Function ModbusDCH_ASCII(ByVal iStation As Integer, ByVal sStartRegister As String, ByVal iRegisterCount As Integer, ByVal sSetData As String) As String
        Dim iRetDataLen, iTxLen As Integer
        Dim sTx, sLRCString, sRetData As String

        Dim sStationAddress As String = Right("0" & Hex(iStation), 2)
        Dim sStartRegisterAddress As String = Right("000" & Hex(sStartRegister), 4)
        Dim sRegisterCount As String = Right("000" & Hex(iRegisterCount), 4)
        Dim sByteCount As String = Right("0" & Hex(iRegisterCount * 2), 2)
        Dim sInputString As String = sStationAddress & "DC" & sStartRegisterAddress & sRegisterCount & sByteCount & sSetData
        sLRCString = LRC(sInputString)

        sTx = ":" & sInputString & sLRCString & vbNewLine
        iTxLen = CInt(Len(sTx) / 2)
        iRetDataLen = 17
        g_flgForcedLeave = False
        ' Single attempt. Any failure other than the two checked above also sets g_flgForcedLeave.
        sRetData = BinaryMode_Transceiver("DCH", sTx, iRetDataLen)
        If g_strErrMessage = g_str0921 Then
            Return ""
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Return ""
        ElseIf (g_strErrMessage = "OK") AndAlso sRetData <> "" Then
            Return Mid(sRetData, 7, 4 * iRegisterCount)
        Else
            g_flgForcedLeave = True
            Return ""
        End If
    End Function

    Public Function ModbusDCH5188_ASCII(ByVal iStation As Integer, ByVal sStartRegister As String, ByVal iRegisterCount As Integer, ByVal sSetData As String) As String
        Dim iRetDataLen, iTxLen As Integer
        Dim sTx, sLRCString, sRetData As String

        Dim sStationAddress As String = Right("0" & Hex(iStation), 2)
        Dim sStartRegisterAddress As String = Right("000" & Hex(sStartRegister), 4)
        Dim sRegisterCount As String = Right("000" & Hex(iRegisterCount), 4)
        Dim sByteCount As String = Right("0" & Hex(iRegisterCount * 2), 2)
        Dim sInputString As String = sStationAddress & "DC5188" & sRegisterCount & sByteCount & sSetData
        sLRCString = LRC(sInputString)

        sTx = ":" & sInputString & sLRCString & vbNewLine
        iTxLen = CInt(Len(sTx) / 2)
        iRetDataLen = 17
        g_flgForcedLeave = False
        sRetData = BinaryMode_Transceiver("DCH", sTx, iRetDataLen)
        If g_strErrMessage = g_str0921 Then
            Return ""
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Return ""
        ElseIf (g_strErrMessage = "OK") AndAlso sRetData <> "" Then
            Return Mid(sRetData, 7, 4 * iRegisterCount)
        Else
            g_flgForcedLeave = True
            Return ""
        End If
    End Function

    ''' <summary>
    ''' sData is the payload without ':' or LRC. sAction picks the expected reply length and
    ''' timeout. An unlisted action leaves iRetDataLen at 0.
    ''' </summary>
    Public Function ModbusSelf_ASCII(ByVal sAction As String, ByVal sData As String) As String
        Dim iRetDataLen, iTxLen As Integer
        Dim sTx, sLRCString, sRetData As String
        sLRCString = LRC(sData)

        sTx = ":" & sData & sLRCString & vbNewLine
        iTxLen = Len(sData)
        g_flgForcedLeave = False
        Select Case sAction
            Case "ClearSection"
                iRetDataLen = 13
                g_iTimeout = 2000
            Case "ClearVoice", "Record", "StopRecord"
                iRetDataLen = 13
                g_iTimeout = 200
            Case "Download"
                iRetDataLen = 17
                g_iTimeout = 500
            Case "Upload"
                iRetDataLen = 81
                g_iTimeout = 1000
            Case "Play", "Cycle", "Stop", "Louder", "Softer"
                iRetDataLen = 17
                g_iTimeout = 100
        End Select

        sRetData = BinaryMode_Transceiver("self", sTx, iRetDataLen)
        If g_strErrMessage = g_str0921 OrElse g_strErrMessage = g_strTimeout Then
            Return ""
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Return ""
        ElseIf (sRetData = "") Then
            g_flgForcedLeave = True
            Return ""
        Else
            ' The transceiver has already removed ':' and CR LF, so this drops the remaining LRC.
            Return Mid(sRetData, 1, Len(sRetData) - 2)
        End If
    End Function

    Public Function Modbus11H_Report_SlaveID(ByVal station As Integer, ByVal DelayT As Integer) As String
        Return ""
    End Function

    ''' <summary>
    ''' Sends one frame and collects the reply. It returns the reply without ':' and CR LF, or ""
    ''' with g_strErrMessage set. Callers treat only "OK" as success.
    ''' </summary>
    Private Function BinaryMode_Transceiver(ByVal sFunCode As String, ByVal sTx As String, ByVal iRetDataLen As Integer, Optional ByVal flgFromAll As Boolean = False) As String
        Dim iPreTicks, iTicks, iStartTick As Long
        Dim iCharCount, iErrCode As Integer
        Dim byteArray() As Byte
        Dim sRetData, sErrCode, sLRCData, sLRCRet As String
        Dim iTxDelay As Integer = Len(sTx)
        Dim ix As Integer
        Dim iTotalNum As Integer

        sRetData = ""
        ' End stops the whole process at once.
        If g_flgEnd Then
            End
        End If
        ' The wait after sending grows with frame length for 10H, and 10 ms is added below.
        ' Example: a 25-character frame gives CInt(12.5) = 12, then 22 ms.
        If sFunCode = "10H" Then
            iTxDelay = CInt(iTxDelay / 2)
        ElseIf sFunCode = "05H" Then
            iTxDelay = 0
        Else
            iTxDelay = 1
        End If
        ' Read on every call, so a changed timeout applies to the next request.
        g_iTimeout = CInt(frmCOM.txtTimeout.Text)
        ' Set back to True as soon as any byte arrives. The read and write retry loops use it to
        ' pick their retry count.
        m_flgConnected = False
        Try
            ' Bytes left from an earlier reply would otherwise be counted as part of this one.
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            SerialPort1.Write(sTx)
        Catch ex As Exception
            ' Callers compare this exact text to stop retrying, so it must match the text they
            ' build.
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ' Log line fields are time, g_sLog, exit tag ASC-n, baud rate, function, message, sent
            ' frame and reply so far. The tag identifies which exit was taken.
            Dim sLogInfo As String = DateAndTime.Now & " " & g_sLog & ", ASC-1, " & SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRetData & vbNewLine
            If g_flgWriteToLog Then
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sLogInfo, True, System.Text.Encoding.Default)
            End If
            Return ""
        End Try
        'make up the delay time
        iTxDelay = iTxDelay + 10

        System.Threading.Thread.Sleep(iTxDelay)
        ' Ticks are 100 ns units, so dividing by 10000 gives milliseconds.
        iStartTick = Int(DateAndTime.Now.Ticks / 10000)

        If g_flgEnd Then
            End
        End If
        ' These abort checks run after the write and the delay, so the request has already gone
        ' out even when its reply is abandoned.
        If g_flgForcedLeave Then
            g_strErrMessage = g_str0921
            If g_sLog > 0 Then
                Dim sLogInfo As String = DateAndTime.Now & " " & g_sLog & ",  ASC-2, " & SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRetData & vbNewLine
                If g_flgWriteToLog Then
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sLogInfo, True, System.Text.Encoding.Default)
                End If
            End If
            Return ""
        ElseIf g_iSignalFrom = 1 AndAlso g_flgCmdPressing Then
            g_strErrMessage = g_str0921
            Return ""
        ElseIf g_iSignalFrom = eSignalFrom.eSearchCancel AndAlso Not g_isInSearching Then
            g_strErrMessage = g_str0921
            Dim sLogInfo As String = DateAndTime.Now & " " & g_sLog & ",  ASC-3, " & SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRetData & vbNewLine
            If g_flgWriteToLog Then
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sLogInfo, True, System.Text.Encoding.Default)
            End If
            Return ""
        ElseIf (Not g_flgPollingAll) AndAlso flgFromAll Then
            g_strErrMessage = g_str0921
            Dim sLogInfo As String = DateAndTime.Now & " " & g_sLog & ",  ASC-4, " & SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRetData & vbNewLine
            If g_flgWriteToLog Then
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sLogInfo, True, System.Text.Encoding.Default)
            End If
            Return ""
        ElseIf (g_flgStopQuerying) Then
            g_strErrMessage = g_str0921
            Dim sLogInfo As String = DateAndTime.Now & " " & g_sLog & ",  ASC-5, " & SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRetData & vbNewLine
            If g_flgWriteToLog Then
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sLogInfo, True, System.Text.Encoding.Default)
            End If
            Return ""
        Else
            ' polling arrange
            Try
                Do
                    iCharCount = SerialPort1.BytesToRead
                    If iCharCount > 0 Then
                        m_flgConnected = True
                        ' One read takes at most the expected reply length.
                        If iCharCount > iRetDataLen Then
                            iCharCount = iRetDataLen
                        End If
                        ReDim byteArray(iCharCount - 1)
                        SerialPort1.Read(byteArray, 0, iCharCount)
                        For ix = 0 To iCharCount - 1
                            sRetData = sRetData & Chr(byteArray(ix))
                        Next
                        iTotalNum = iTotalNum + byteArray.Length
                        ' The reply is complete once the byte total reaches exactly the expected
                        ' length.
                        If iTotalNum = iRetDataLen Then
                            Exit Do
                        End If
                        System.Threading.Thread.Sleep(iTxDelay)
                        ' The timeout restarts after each chunk, so it measures silence rather
                        ' than the total reply time.
                        iStartTick = Int(DateAndTime.Now.Ticks / 10000)
                    Else
                        iTicks = Int(DateAndTime.Now.Ticks / 10000)
                    End If
                    If iTicks - iStartTick > g_iTimeout Then
                        ' On timeout, a partial reply is kept and goes through the error and LRC
                        ' checks below.
                        If iTotalNum > 0 Then
                            Exit Do
                        End If
                        g_strErrMessage = g_strTimeout
                        Dim sLogInfo As String = DateAndTime.Now & " " & g_sLog & ",  ASC-6, " & SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRetData & vbNewLine
                        If g_flgWriteToLog Then
                            g_iLogCount = g_iLogCount + 1
                            ' Timeout entries stop after 999, so an unplugged device cannot grow
                            ' the log without limit.
                            If g_iLogCount < 1000 Then
                                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sLogInfo, True, System.Text.Encoding.Default)
                            End If
                        End If
                        Return ""
                    End If
                Loop
            Catch ex As Exception
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Dim sLogInfo As String = DateAndTime.Now & " " & g_sLog & ",  ASC-7, " & SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRetData & vbNewLine
                If g_flgWriteToLog Then
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sLogInfo, True, System.Text.Encoding.Default)
                End If
                Return ""
            End Try

            sErrCode = Mid(sRetData, 3 + 1, 2)
            If Len(sRetData) > 0 Then
                ' An exception reply carries the request code plus &H80 in the function field,
                ' such as "83" for a 03 request. The exception code is in the next byte.
                If Val("&H" & sErrCode) = Val("&H" & sFunCode) + Val("&H80") Then
                    iErrCode = Val("&H" & Mid(sRetData, 5 + 1, 2))
                    If iErrCode = 1 Then
                        g_strErrMessage = "Illegal Function - " & sFunCode
                    ElseIf iErrCode = 2 Then
                        g_strErrMessage = "Illegal Data Address"
                    ElseIf iErrCode = 3 Then
                        g_strErrMessage = "Illegal Data Value"
                    ElseIf iErrCode = 4 Then
                        g_strErrMessage = "Slave Device Failure"
                    ElseIf iErrCode = 5 Then
                        g_strErrMessage = "Acknowlegge"
                    ElseIf iErrCode = 6 Then
                        g_strErrMessage = "Slave Device Busy"
                    ElseIf iErrCode = 7 Then
                        g_strErrMessage = "Negative Acknowledge"
                    ElseIf iErrCode = 8 Then
                        g_strErrMessage = "Memory Parity Error"
                    ElseIf iErrCode = 9 Then
                        g_strErrMessage = "Undefined"
                    ElseIf iErrCode = 10 Then
                        g_strErrMessage = "Gateway Path Unavailable"
                    ElseIf iErrCode = 11 Then
                        g_strErrMessage = "Gateway Target Device Failed To Respond"
                    End If
                    Dim sLogInfo As String = DateAndTime.Now & " " & g_sLog & ",  ASC-9, " & SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRetData & vbNewLine
                    If g_flgWriteToLog Then
                        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sLogInfo, True, System.Text.Encoding.Default)
                    End If
                    Return ""
                ElseIf Len(sRetData) < 5 + 1 Then
                    g_strErrMessage = g_strTimeout
                    Dim sLogInfo As String = DateAndTime.Now & " " & g_sLog & ",  ASC-10, " & SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRetData & vbNewLine
                    If g_flgWriteToLog Then
                        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sLogInfo, True, System.Text.Encoding.Default)
                    End If
                    Return ""
                End If
                ' The LRC covers everything between ':' and the LRC itself: skip the first
                ' character and the last five (LRC plus CR LF).
                sLRCData = Mid(sRetData, 2, Len(sRetData) - 5)
                sLRCRet = LRC(sLRCData)
                If Not sLRCRet = Mid(sRetData, Len(sRetData) - 3, 2) Then
                    g_strErrMessage = "LRC Error"
                    Dim sLogInfo As String = DateAndTime.Now & " " & g_sLog & ",  ASC-11, " & SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRetData & vbNewLine
                    If g_flgWriteToLog Then
                        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sLogInfo, True, System.Text.Encoding.Default)
                    End If
                    Return ""
                End If
            ElseIf Len(sRetData) = 0 Then
                g_strErrMessage = g_strTimeout
                Dim sLogInfo As String = DateAndTime.Now & " " & g_sLog & ",  ASC-12, " & SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRetData & vbNewLine
                If g_flgWriteToLog Then
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sLogInfo, True, System.Text.Encoding.Default)
                End If
                Return ""
            End If
            g_strErrMessage = "OK"
            ' Drops the leading ':' and the trailing CR LF but keeps the LRC. Callers' Mid offsets
            ' count from the station address: 1-2 address, 3-4 function, 5-6 byte count.
            Return Mid(sRetData, 2, Len(sRetData) - 3)
        End If

    End Function

End Module
