' Sends Modbus requests over a TCP stream or UDP socket and returns each reply as a string of
' uppercase hex digits. Each public function builds a request frame as hex text, with or without
' the Modbus TCP header, and passes it to BinaryMode_Transceiver, which writes it, waits for the
' expected number of bytes and decodes Modbus exception replies. Most functions retry a failed
' exchange a bounded number of times. Callers learn the outcome from the shared g_strErrMessage
' and g_flgForcedLeave. m_flgConnected carries whether the last send failed from the transceiver
' back to the read functions, which use it to pick how often to retry.
Imports System.Net.Sockets
Imports System.Threading

Module modModbusTCP

    Public g_iTimeoutFactorTCP As Integer
    Public g_flgWrite3289TCP As Boolean
    Private m_sThreadRet As String
    ''' <summary>
    ''' Retry limit for the write functions. The check is PollingTimes &gt; 3, so a write is tried
    ''' at most four times.
    ''' </summary>
    Private m_iLimitWrite As Integer = 3
    ''' <summary>
    ''' Set to True at the start of every transceiver call and to False when the send throws.
    ''' Modbus01H_TCP and Modbus03H_TCP read it after each exchange to choose a polling limit of 3
    ''' or 0.
    ''' </summary>
    Private m_flgConnected As Boolean = True
    '--------------------------------------------------------------
    Public Function Modbus01H_TCP(ByVal iStation As Integer, ByVal iStartCoil As Integer, _
                                  ByVal iCoilCount As Integer, Optional ByVal flgFromAll As Boolean = False) As String

        ' Reads iCoilCount coils starting at iStartCoil with function 01 and returns only the
        ' packed coil bytes as hex. On failure it returns "" or the last raw reply, and
        ' g_strErrMessage says why.
        Dim iRetDataLen As Integer, PollingTimes As Integer = 0
        Dim THeaderTCP As String = "00000000"
        ' The eight header characters are split into two halves and sent in swapped order. In the
        ' Modbus TCP header they fill the transaction and protocol identifier fields. Every reply
        ' must start with the same eight characters.
        Dim HeaderHi As String = Mid(THeaderTCP, 1, 4), HeaderLo As String = Mid(THeaderTCP, 5, 4)

        Dim sCoilCount As String, sData As String
        ' Hex gives uppercase digits, and Right keeps only the low two, so station 10 becomes
        ' "0A". The station check on the reply works because the reply hex is also built with Hex.
        Dim sStationID As String = Right("0" & Hex(iStation), 2)
        Dim sStartCoil As String = Right("000" & Hex(iStartCoil), 4)
        sCoilCount = Right("000" & Hex(iCoilCount), 4)

        '01H transmit
        Dim sTransmit As String = HeaderLo & HeaderHi & "0006" & sStationID & "01" & sStartCoil & sCoilCount
        ' "0006" is the Modbus TCP length field and counts the six bytes after it: unit id,
        ' function code, two address bytes and two count bytes. The expected reply length is 18
        ' hex characters (header, function code and byte count) plus two per Ceil result, all
        ' halved to get bytes.
        iRetDataLen = CInt((18 + Ceil(iCoilCount, 8) * 2) / 2)
        ' The transceiver checks this flag right after sending and skips the read if it is set, so
        ' it has to be cleared before the first attempt.
        g_flgForcedLeave = False
        While (True)
            sData = BinaryMode_Transceiver("01H", sTransmit, iRetDataLen, flgFromAll)
            If sData <> "" Then
                ' Characters 1–8 of the reply must echo the header and characters 13–14 must be
                ' the unit id. Any other non-empty reply is marked "Error" so the retry logic
                ' below treats it as a failure.
                If Mid(sData, 1, 8) <> HeaderLo & HeaderHi Then
                    g_strErrMessage = "Error"
                ElseIf Mid(sData, 13, 2) <> sStationID Then
                    g_strErrMessage = "Error"
                Else
                    g_strErrMessage = "OK"
                End If
            End If
            ' These cases end the call at once with "" and no retry. Either the transceiver
            ' reported the g_str0921 condition, or the port-disconnected message is set, or a
            ' command press is pending while g_iSignalFrom is 1.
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
            ' m_flgConnected is read after the exchange. If the send just threw, the limit becomes
            ' 0 and the first failure ends the loop (PollingTimes 1 > 0). Otherwise up to four
            ' attempts are made, 10 ms apart.
            If m_flgConnected Then
                g_iLimitPolling = 3
            Else
                g_iLimitPolling = 0
            End If
            ' An empty reply counts as a failure even when g_strErrMessage is still "OK". Once the
            ' limit is passed, the raw reply is returned, which may be a non-empty frame that
            ' failed validation.
            If g_strErrMessage <> "OK" OrElse sData = "" Then
                PollingTimes = PollingTimes + 1
                If PollingTimes > g_iLimitPolling Then
                    g_flgForcedLeave = True
                    Return sData
                Else
                    Thread.Sleep(10)
                End If
            Else
                Exit While
            End If
        End While

        '解析資料
        iCoilCount = (iCoilCount - 1) \ 8 + 1 '四捨五入
        ' The coil count is turned into a rounded-up byte count, e.g. 10 coils gives (9)\8+1 = 2
        ' bytes. The function then returns the last 4 hex characters of the reply.
        Modbus01H_TCP = Right(sData, iCoilCount * 2)

    End Function

    ''' <summary>
    ''' Reads discrete inputs with function 02 in a single attempt with no header or station check.
    ''' On an abort or timeout message it returns "".
    ''' </summary>
    Public Function Modbus02H_TCP(ByVal iStation As Integer, ByVal sStartCoil As String, _
                                  ByVal iCoilCount As Integer) As String

        Dim iRetDataLen As Integer

        Dim sStationID As String = Right("0" & Hex(iStation), 2)
        ' sStartCoil is a string, and Hex converts it to a number first, so it must hold a decimal
        ' value.
        Dim sStartRegister As String = Right("000" & Hex(sStartCoil), 4)
        Dim sCoilCount As String = Right("000" & Hex(iCoilCount), 4)
        Dim THeaderTCP As String = "00000000"
        Dim HeaderHi As String = Mid(THeaderTCP, 1, 4), HeaderLo As String = Mid(THeaderTCP, 5, 4)

        '02H transmit
        Dim sTransmit As String = HeaderLo & HeaderHi & "0006" & sStationID & "02" & sStartRegister & sCoilCount
        iRetDataLen = CInt(Len(sTransmit) / 2) '2 Byte Checksum
        ' The reply holds 9 bytes of header, function code and byte count, plus the Ceil result
        ' for the data bytes.
        iRetDataLen = 9 + Ceil(iCoilCount, 8)

        Dim sData As String = BinaryMode_Transceiver("02H", sTransmit, iRetDataLen)

        ' If none of these cases apply, the data is taken from hex character 19 onward. The length
        ' is (iCoilCount + 7) \ 8 * 2, so 10 coils gives 17\8*2 = 4 characters. When sData is
        ' empty, Mid returns "".
        If g_strErrMessage = g_str0921 OrElse _
           g_strErrMessage = g_strTimeout Then
            Return ""
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Return ""
        ElseIf g_iSignalFrom = 1 AndAlso g_flgCmdPressing Then
            g_strErrMessage = g_str0921
            Return ""
        End If
        '解析資料
        Modbus02H_TCP = Mid(sData, 19, (iCoilCount + 7) \ 8 * 2)

    End Function

    '--------------------------------------------------------------
    Public Function Modbus03H_TCP(ByVal iStation As Integer, ByVal iStartRegister As Integer, _
                                  ByVal iRegisterCount As Integer, Optional ByVal flgFromAll As Boolean = False) As String

        ' Reads iRegisterCount holding registers with function 03, retrying like Modbus01H_TCP,
        ' and returns 4 hex characters per register.
        Dim PollingTimes As Integer = 0
        Dim iRetDataLen As Integer
        Dim THeaderTCP As String = "00000000"
        Dim HeaderHi As String = Mid(THeaderTCP, 1, 4), HeaderLo As String = Mid(THeaderTCP, 5, 4)

        Dim sData As String

        ' Despite its name, this variable holds the station (unit id) byte and is used for both
        ' the request and the reply check.
        Dim sCoilHiByte As String = Right("0" & Hex(iStation), 2)
        Dim sStartRegister As String = Right("000" & Hex(iStartRegister), 4)
        Dim sRegCount As String = Right("000" & Hex(iRegisterCount), 4)

        '03H transmit
        Dim sTransmit As String = HeaderLo & HeaderHi & "0006" & sCoilHiByte & "03" & sStartRegister & sRegCount
        ' The expected length is 9 header-and-count bytes plus 2 bytes per register, so 2
        ' registers means 13 bytes. On success the result is Mid(sData, 19, 4 * iRegisterCount),
        ' the register data after the byte count.
        iRetDataLen = CInt((18 + iRegisterCount * 4) / 2)
        g_flgForcedLeave = False
        While (True)
            sData = BinaryMode_Transceiver("03H", sTransmit, iRetDataLen, flgFromAll)
            If sData <> "" Then
                If Mid(sData, 1, 8) <> HeaderLo & HeaderHi Then
                    g_strErrMessage = "Error"
                ElseIf Mid(sData, 13, 2) <> sCoilHiByte Then
                    g_strErrMessage = "Error"
                Else
                    g_strErrMessage = "OK"
                End If
            End If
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
            ' During a search the polling limit is not touched here, so whatever value
            ' g_iLimitPolling already holds decides the retries.
            If Not g_isInSearching Then
                If m_flgConnected Then
                    g_iLimitPolling = 3
                Else
                    g_iLimitPolling = 0
                End If
            End If
            If g_strErrMessage <> "OK" OrElse sData = "" Then
                PollingTimes = PollingTimes + 1
                If PollingTimes > g_iLimitPolling Then
                    g_flgForcedLeave = True
                    Return sData
                Else
                    Thread.Sleep(10)
                End If
            Else
                Exit While
            End If
        End While
        '解析資料
        Modbus03H_TCP = Mid(sData, 19, 4 * iRegisterCount)

    End Function

    '--------------------------------------------------------------
    Public Function Modbus05H_TCP(ByVal iStation As Integer, ByVal iContactCoil As Integer, _
                                  ByVal sSetData As String) As String

        ' Writes one coil with function 05 and retries up to m_iLimitWrite times. It returns the
        ' last 4 hex characters of the echoed reply.
        Dim PollingTimes As Integer = 0
        Dim iRetDataLen As Integer
        Dim THeaderTCP As String = "00000000"
        Dim HeaderHi As String = Mid(THeaderTCP, 1, 4), HeaderLo As String = Mid(THeaderTCP, 5, 4)

        Dim sData As String
        Dim sStationID As String = Right("0" & Hex(iStation), 2)
        Dim sContactCoil As String = Right("000" & Hex(iContactCoil), 4)

        '05H transmit
        Dim sTransmit As String = HeaderLo & HeaderHi & "0006" & sStationID & "05" & sContactCoil & sSetData & "00"
        ' sSetData supplies the high byte of the value and "00" is appended as the low byte, so
        ' sSetData must be exactly two hex digits. The echo reply is 12 bytes: the 7-byte header,
        ' function code, two address bytes and two value bytes.
        iRetDataLen = 12
        g_flgForcedLeave = False
        While (True)
            sData = BinaryMode_Transceiver("05H", sTransmit, iRetDataLen)
            If sData <> "" Then
                If Mid(sData, 1, 8) <> HeaderLo & HeaderHi Then
                    g_strErrMessage = "Error"
                ElseIf Mid(sData, 13, 2) <> sStationID Then
                    g_strErrMessage = "Error"
                Else
                    g_strErrMessage = "OK"
                End If
            End If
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

            If g_strErrMessage <> "OK" OrElse sData = "" Then
                PollingTimes = PollingTimes + 1
                ' Once the write retries are used up, the raw last reply is returned, not "".
                If PollingTimes > m_iLimitWrite Then
                    g_flgForcedLeave = True
                    Return sData
                Else
                    Thread.Sleep(10)
                End If
            Else
                Exit While
            End If
        End While
        Return Right(sData, 4)

    End Function

    '--------------------------------------------------------------
    Public Function Modbus06H_TCP(ByVal iStation As Integer, ByVal iStartRegister As Integer, _
                                  ByVal sSetData As String, ByVal isAudio As Boolean) As String

        ' Writes one register with function 06, retrying up to four times. It returns the echoed
        ' 4-hex-digit value, or "" on failure.
        Dim PollingTimes As Integer = 0
        Dim iRetDataLen As Integer
        Dim THeaderTCP As String = "00000000"
        Dim HeaderHi As String = Mid(THeaderTCP, 1, 4), HeaderLo As String = Mid(THeaderTCP, 5, 4)

        Dim sStartRegister As String, sData As String
        Dim sStationID As String = Right("0" & Hex(iStation), 2)
        sStartRegister = Right("000" & Hex(iStartRegister), 4)

        '06H transmit
        If isAudio = False Then
            ' When isAudio is False, sSetData is read as a decimal number and turned into four hex
            ' digits, so "100" is sent as "0064". When isAudio is True, it is sent as given and
            ' must already be four hex digits.
            sSetData = Right("000" & Hex(sSetData), 4)
        End If
        Dim sTransmit As String = HeaderLo & HeaderHi & "0006" & sStationID & "06" & sStartRegister & sSetData
        iRetDataLen = 12
        g_flgForcedLeave = False
        While (True)
            sData = BinaryMode_Transceiver("06H", sTransmit, iRetDataLen)
            If sData <> "" Then
                If Mid(sData, 1, 8) <> HeaderLo & HeaderHi Then
                    g_strErrMessage = "Error"
                ElseIf Mid(sData, 13, 2) <> sStationID Then
                    g_strErrMessage = "Error"
                Else
                    g_strErrMessage = "OK"
                End If
            End If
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

            If g_strErrMessage <> "OK" OrElse sData = "" Then
                PollingTimes = PollingTimes + 1
                If PollingTimes > m_iLimitWrite Then
                    g_flgForcedLeave = True
                    Return ""
                Else
                    Thread.Sleep(10)
                End If
            Else
                Exit While
            End If
        End While
        ' The last 4 hex characters of the 12-byte echo are the register value the device
        ' confirmed.
        Return Right(sData, 4)

    End Function

    '--------------------------------------------------------------
    '06H 若是設定h0007,此功能碼會導致模块重置,所以一定會timeout

    Public Function ModbusF9H_TCP(ByVal iStation As Integer, ByVal sSetData As String) As String

        ' Sends the station byte followed by sSetData as given, with no Modbus TCP header. It
        ' makes one attempt with no retry and returns the whole reply as hex, or "" on any
        ' failure.
        Dim iRetDataLen As Integer
        Dim sData As String
        Dim sStationID As String = Right("0" & Hex(iStation), 2)

        Dim sTransmit As String = sStationID & sSetData
        iRetDataLen = 9
        ' The first assignment is overwritten, so the transceiver waits for 21 bytes.
        iRetDataLen = 21 'Added on 101206 for TCP
        g_flgForcedLeave = False
        sData = BinaryMode_Transceiver("F9H", sTransmit, iRetDataLen)
        If g_strErrMessage = g_str0921 Then
            g_flgForcedLeave = True
            Return ""
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            g_flgForcedLeave = True
            Return ""
        ElseIf g_strErrMessage <> "OK" OrElse sData = "" Then
            g_flgForcedLeave = True
            Return ""
        End If
        ModbusF9H_TCP = sData

    End Function
    '--------------------------------------------------------------
    '06H 若是設定h0007,此功能碼會導致模块重置,所以一定會timeout
    Public Function ModbusE9H_TCP(ByVal iStation As Integer, ByVal sSetData As String) As String

        ' Works like ModbusF9H_TCP with function text "E9H" and waits for 16 bytes. It makes one
        ' attempt and returns the full hex reply, or "" on failure.
        Dim iRetDataLen As Integer
        Dim sData As String
        Dim sStationID As String = Right("0" & Hex(iStation), 2)

        Dim sTransmit As String = sStationID & sSetData
        iRetDataLen = 16
        iRetDataLen = 16 'Added on 101206 for TCP
        g_flgForcedLeave = False
        sData = BinaryMode_Transceiver("E9H", sTransmit, iRetDataLen)
        If g_strErrMessage = g_str0921 Then
            g_flgForcedLeave = True
            Return ""
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            g_flgForcedLeave = True
            Return ""
        ElseIf g_strErrMessage <> "OK" OrElse sData = "" Then
            g_flgForcedLeave = True
            Return ""
        End If
        ModbusE9H_TCP = sData

    End Function
    '--------------------------------------------------------------
    Public Function Modbus0FH_TCP(ByVal iStation As Integer, ByVal iContactCoil As String, _
                                  ByVal iCoilCount As Integer, ByVal sData As String) As String

        ' Writes multiple coils with function 0F. sData is the packed coil bytes as hex. The reply
        ' is accepted on the transceiver's verdict alone, with no header or station check.
        Dim PollingTimes As Integer = 0
        Dim iRetDataLen As Integer
        Dim THeaderTCP As String = "00000000"
        Dim HeaderHi As String = Mid(THeaderTCP, 1, 4), HeaderLo As String = Mid(THeaderTCP, 5, 4)

        Dim sCoilCount As String, sBytesCount As String, sRecData As String
        Dim sStationID As String = Right("00" & Hex(iStation), 2)
        ' iContactCoil is a string, so Hex first converts its text to a number.
        Dim sContactCoil As String = Right("000" & Hex(iContactCoil), 4)
        sCoilCount = Right("000" & Hex(iCoilCount), 4)
        ' iRetDataLen first holds the number of data bytes. The length field is 7 (unit id,
        ' function code, address, quantity and byte count) plus that number, so sData "FF03" gives
        ' 2 bytes, length "0009" and byte count "02".
        iRetDataLen = CInt(Len(sData) / 2)
        sBytesCount = Right("00" & Hex(iRetDataLen), 2)

        '0FH transmit
        Dim sTransmit As String = HeaderLo & HeaderHi & Right("000" & Hex(7 + iRetDataLen), 4) & sStationID & "0F" & sContactCoil & sCoilCount & _
                                  sBytesCount & sData
        ' iRetDataLen is then reused as the 12-byte length of the echo reply.
        iRetDataLen = 12
        g_flgForcedLeave = False
        While (True)
            sRecData = BinaryMode_Transceiver("0FH", sTransmit, iRetDataLen)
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

            If g_strErrMessage <> "OK" OrElse sRecData = "" Then
                PollingTimes = PollingTimes + 1
                If PollingTimes > m_iLimitWrite Then
                    g_flgForcedLeave = True
                    Return ""
                Else
                    Thread.Sleep(10)
                End If
            Else
                Exit While
            End If
        End While
        ' The last 8 hex characters of the 12-byte reply are the echoed start address and
        ' quantity.
        Return Right(sRecData, 8)

    End Function

    '--------------------------------------------------------------
    '10H 最多一次只能寫123個暫存器

    Public Function Modbus10H_TCP(ByVal iStation As Integer, ByVal sStartRegister As String, _
                                  ByVal iRegisterCount As Integer, ByVal sSetData As String) As String

        ' Writes iRegisterCount registers with function 10. sSetData must hold exactly four hex
        ' digits per register.
        Dim PollingTimes As Integer = 0
        Dim iRetDataLen As Integer
        Dim THeaderTCP As String = "00000000"
        Dim HeaderHi As String = Mid(THeaderTCP, 1, 4), HeaderLo As String = Mid(THeaderTCP, 5, 4)

        Dim sStartValue As String, sCmdLen As String, sRegCount As String, sByteCount As String, s As String
        ' The length field is 7 fixed bytes plus 2 per register, so 3 registers gives "000D". The
        ' byte count on the next lines is then "06".
        sCmdLen = Right("000" & Hex(7 + iRegisterCount * 2), 4)
        Dim sStationID As String = Right("0" & Hex(iStation), 2)
        sStartValue = Right("000" & Hex(sStartRegister), 4)
        sRegCount = Right("000" & Hex(iRegisterCount), 4)
        ' The byte count is kept to two hex digits. The 123-register ceiling gives 246, which
        ' still fits in that field.
        sByteCount = Right("0" & Hex(iRegisterCount * 2), 2)

        '10H transmit
        Dim sTransmit As String = HeaderLo & HeaderHi & sCmdLen & sStationID & "10" & sStartValue & sRegCount & sByteCount & sSetData
        ' The reply is 12 bytes (24 hex characters). The result is taken from character 17 for up
        ' to 4*iRegisterCount characters, and only the 8 characters of echoed address and quantity
        ' are there, so at most those 8 come back.
        iRetDataLen = 12
        g_flgForcedLeave = False
        While (True)
            s = BinaryMode_Transceiver("10H", sTransmit, iRetDataLen)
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

            If g_strErrMessage <> "OK" OrElse s = "" Then
                PollingTimes = PollingTimes + 1
                If PollingTimes > m_iLimitWrite Then
                    g_flgForcedLeave = True
                    Return ""
                Else
                    Thread.Sleep(10)
                End If
            Else
                Exit While
            End If
        End While
        '解析資料
        Modbus10H_TCP = Mid(s, 17, 4 * iRegisterCount)

    End Function

    '--------------------------------------------------------------
    Public Function ModbusDCH_TCP(ByVal iStation As Integer, ByVal sStartRegister As String, _
                                  ByVal iRegisterCount As Integer, ByVal sSetData As String) As String

        ' Sends an unframed request with function text "DC" once and waits for 8 bytes. It returns
        ' up to 4*iRegisterCount hex characters from character 7 of the reply.
        Dim iRetDataLen As Integer
        Dim sData As String
        Dim sStationID As String = Right("0" & Hex(iStation), 2)
        Dim sStartValue As String = Right("000" & Hex(sStartRegister), 4)
        Dim sRegCount As String = Right("000" & Hex(iRegisterCount), 4)
        Dim sByteCount As String = Right("0" & Hex(iRegisterCount * 2), 2)

        Dim sTransmit As String = sStationID & "DC" & sStartValue & sRegCount & sByteCount & sSetData
        iRetDataLen = CInt(Len(sTransmit) / 2) '2 Byte Checksum
        iRetDataLen = 4 + 4
        g_flgForcedLeave = False
        sData = BinaryMode_Transceiver("DCH", sTransmit, iRetDataLen)
        ' On the abort and disconnect messages it returns "" without setting g_flgForcedLeave. The
        ' empty "OK" branch below lets a good reply fall through to parsing.
        If g_strErrMessage = g_str0921 Then
            Return ""
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Return ""
        ElseIf g_strErrMessage = "OK" AndAlso sData <> "" Then
        Else
            g_flgForcedLeave = True
            Return ""
        End If
        '解析資料
        ModbusDCH_TCP = Mid(sData, 3 + 4, 4 * iRegisterCount)

    End Function

    ''' <summary>
    ''' Sends a fixed unit "01", function "DC" and start "5188" inside a Modbus TCP header, then
    ''' retries up to four times. The station and start-register arguments do not reach the frame.
    ''' Only iRegisterCount and sSetData are used.
    ''' </summary>
    Public Function ModbusDCH5188_TCP(ByVal iStation As Integer, ByVal sStartRegister As String, _
                                      ByVal iRegisterCount As Integer, ByVal sSetData As String) As String
        Dim PollingTimes As Integer = 0
        Dim iRetDataLen As Integer
        Dim THeaderTCP As String = "00000000"
        Dim HeaderHi As String = Mid(THeaderTCP, 1, 4), HeaderLo As String = Mid(THeaderTCP, 5, 4)

        Dim sCmdLen As String, sTx As String, sRecData As String
        sCmdLen = Right("000" & Hex(7 + iRegisterCount * 2), 4)
        Dim sStationID As String = Right("0" & Hex(iStation), 2)
        Dim sStartValue As String = Right("000" & Hex(sStartRegister), 4)
        Dim sRegCount As String = Right("000" & Hex(iRegisterCount), 4)
        Dim sByteCount As String = Right("0" & Hex(iRegisterCount * 2), 2)

        Dim sTransmit As String = HeaderLo & HeaderHi & sCmdLen & "01DC5188" & sRegCount & sByteCount & sSetData
        sTx = sTransmit
        iRetDataLen = CInt(Len(sTx) / 2)
        ' The transceiver waits for 8 bytes.
        iRetDataLen = 8
        g_flgForcedLeave = False
        While (True)
            sRecData = BinaryMode_Transceiver("DCH", sTx, iRetDataLen)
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

            If g_strErrMessage <> "OK" OrElse sRecData = "" Then
                PollingTimes = PollingTimes + 1
                If PollingTimes > m_iLimitWrite Then
                    g_flgForcedLeave = True
                    Return ""
                Else
                    Thread.Sleep(10)
                End If
            Else
                Exit While
            End If

        End While

        ' The result is up to 4*iRegisterCount hex characters taken from character 7 of the reply.
        Return Mid(sRecData, 7, 4 * iRegisterCount) 'Added on 111213 for even fail case
    End Function

    ''' <summary>
    ''' Always returns "" without sending anything. Both parameters are ignored.
    ''' </summary>
    Public Function Modbus11H_Report_SlaveID(ByVal station As Integer, ByVal DelayT As Integer) As String
        Return ""
    End Function
    '--------------------------------------------------------------
    Private Function BinaryMode_Transceiver(ByVal sFunCode As String, ByVal sTx As String, ByVal iRetDataLen As Integer _
                                            , Optional ByVal flgFromAll As Boolean = False) As String

        ' Sends one hex-encoded frame and collects the reply. It waits a short time, checks the
        ' abort flags, then reads until iRetDataLen bytes have arrived or g_iTimeout milliseconds
        ' pass with no data. The reply comes back as uppercase hex with g_strErrMessage set to
        ' "OK". Every failure path returns "" and records the reason in g_strErrMessage, and some
        ' also append a line to ErrMsg.log.
        Dim iTotalBytes As Integer
        Dim sRecData As String = "", sReceiveASCII As String
        Dim i As Integer, iValue As Integer
        Dim j As Long, k As Long
        Dim iNBytesRead As Integer, iRXLimit As Integer, iTotalNBytesRead As Integer
        'new added on 101204 ↓
        Dim p As NetworkStream
        Dim rx As NetworkStream
        Dim bReadBuffer() As Byte
        Dim sErrMessage As String
        'new added on 101204 ↑

        If g_flgEnd Then End

        ' Each pair of hex characters becomes one byte, so "0106" gives the bytes 1 and 6. Val
        ' stops at the first non-hex character, so stray text yields a wrong byte rather than an
        ' error.
        iTotalBytes = Len(sTx) '算出資料筆數
        iRXLimit = iTotalBytes / 2
        '轉換資料成為transmit所需的資料
        Dim bWriteBuffer(iRXLimit - 1) As Byte
        For i = 0 To iRXLimit - 1
            bWriteBuffer(i) = Val("&H" & Mid(sTx, i * 2 + 1, 2))
        Next

        ' iTotalBytes becomes the settle delay in milliseconds once 5 is added. For 10H it is the
        ' frame's byte count plus 5, so a 15-byte frame waits 20 ms. Every other function waits 6
        ' ms.
        If sFunCode = "10H" Then
            iTotalBytes = iTotalBytes / 2
        ElseIf sFunCode = "05H" Then
            iTotalBytes = 1
        Else
            iTotalBytes = 1
        End If

        m_flgConnected = True
        ' The timeout is read from the Ethernet form's text box on every call. It is in
        ' milliseconds and serves as the socket timeout and the idle limit below.
        g_iTimeout = CInt(frmEthernet.txtTimeoutEthernet.Text)
        '開始送資料
        Try
            If g_strClientType = "TCP" Then
                If g_TcpClient.Connected() Then
                    p = g_TcpClient.GetStream()
                    p.WriteTimeout = g_iTimeout 'Added on 20101130 for triggering under write timeout condition
                    p.Write(bWriteBuffer, 0, iRXLimit)
                Else
                    ' When the TCP client is not connected, the call returns "" with an empty
                    ' message and m_flgConnected stays True.
                    g_strErrMessage = ""
                    Return ""
                End If
            ElseIf g_strClientType = "UDP" Then
                g_UdpSendClient.Send(bWriteBuffer, iRXLimit)
            End If
        Catch ex As Exception
            ' A failed send sets m_flgConnected to False, so the next read-function check sets its
            ' polling limit to 0.
            g_strErrMessage = "Disconnected"
            m_flgConnected = False
            Return ""
        End Try
        iTotalBytes = iTotalBytes + 5  '由20 ms改成5 ms
        Thread.Sleep(iTotalBytes)
        ' Ticks are 100 ns units, so dividing by 10000 gives milliseconds. k marks the last time
        ' data arrived, and j - k measures how long the read has been idle.
        k = Int(Now.Ticks / 10000)
        ' End stops the whole process, not just this call, when the global end flag is set.
        If g_flgEnd Then End
        ' After the send and before reading, each of these flags cancels the read with g_str0921.
        ' Each log line records time, g_sLog, a TCP-n tag, the serial baud rate, function code,
        ' message, sent frame and received hex.
        If g_flgForcedLeave Then
            g_strErrMessage = g_str0921
            If CDbl(g_sLog) > 0 Then
                sErrMessage = Now() & " " & g_sLog & ",  TCP-2, " & SerialPort1.BaudRate & ", " & sFunCode & _
                              ", " & g_strErrMessage & ", " & sTx & ", " & sRecData & vbCrLf
                If g_flgWriteToLog Then
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & _
                                                        "\ErrMsg.log", sErrMessage, True, System.Text.Encoding.Default)
                End If
            End If
            Return ""
        ElseIf g_iSignalFrom = 1 AndAlso g_flgCmdPressing Then
            g_strErrMessage = g_str0921
            Return ""
        ElseIf g_iSignalFrom = eSignalFrom.eSearchCancel AndAlso Not g_isInSearching Then  '只有searching才會判斷 g_iSignalFrom 為3的情況
            g_strErrMessage = g_str0921
            sErrMessage = Now() & " " & g_sLog & ",  TCP-3, " & SerialPort1.BaudRate & ", " & sFunCode & _
                          ", " & g_strErrMessage & ", " & sTx & ", " & sRecData & vbCrLf
            If g_flgWriteToLog Then
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & _
                                                    "\ErrMsg.log", sErrMessage, True, System.Text.Encoding.Default)
            End If
            Return ""
        ElseIf Not g_flgPollingAll AndAlso flgFromAll Then
            g_strErrMessage = g_str0921
            sErrMessage = Now() & " " & g_sLog & ",  TCP-4, " & SerialPort1.BaudRate & ", " & sFunCode & _
                          ", " & g_strErrMessage & ", " & sTx & ", " & sRecData & vbCrLf
            If g_flgWriteToLog Then
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & _
                                                    "\ErrMsg.log", sErrMessage, True, System.Text.Encoding.Default)
            End If
            Return ""
        ElseIf g_flgStopQuerying Then
            g_strErrMessage = g_str0921
            sErrMessage = Now() & " " & g_sLog & ",  TCP-5, " & SerialPort1.BaudRate & ", " & sFunCode & _
                          ", " & g_strErrMessage & ", " & sTx & ", " & sRecData & vbCrLf
            If g_flgWriteToLog Then
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & _
                                                    "\ErrMsg.log", sErrMessage, True, System.Text.Encoding.Default)
            End If
            Return ""
        Else '開始收資料
            Try
                If g_strClientType = "TCP" Then
                    ' i is the minimum byte count that counts as data: more than 0 for TCP and
                    ' more than 1 for UDP, so a one-byte datagram is ignored.
                    i = 0 'TCP
                    rx = g_TcpClient.GetStream()
                    rx.ReadTimeout = g_iTimeout
                ElseIf g_strClientType = "UDP" Then
                    i = 1 'UDP
                    g_UdpReceClient.Client.ReceiveTimeout = g_iTimeout
                End If
                Do
                    j = Int(Now.Ticks / 10000)
                    iNBytesRead = 0
                    If g_strClientType = "TCP" Then
                        ' TCP reads happen only when bytes are waiting. Otherwise the loop keeps
                        ' refreshing j until the idle time exceeds g_iTimeout.
                        If rx.DataAvailable AndAlso rx.CanRead Then
                            bReadBuffer = New Byte(iRetDataLen) {}
                            iNBytesRead = rx.Read(bReadBuffer, 0, iRetDataLen)
                            ' A read that fills the whole expected length skips the delay and
                            ' timestamp update and goes straight to decoding.
                            If iNBytesRead = iRetDataLen Then GoTo OK
                            ' After a partial read it sleeps for the settle delay and moves k
                            ' forward, so the timeout restarts from the last data received.
                            If iNBytesRead > 0 Then
                                Thread.Sleep(iTotalBytes)
                                k = Int(Now.Ticks / 10000)
                            Else
                                j = Int(Now.Ticks / 10000)
                            End If
                        End If
                    ElseIf g_strClientType = "UDP" Then
                        bReadBuffer = New Byte(iRetDataLen) {}
                        ' UdpClient.Receive blocks up to ReceiveTimeout and throws on timeout. The
                        ' Catch below turns that into the exception text in g_strErrMessage.
                        bReadBuffer = g_UdpReceClient.Receive(g_ReceEndPoint)
                        iNBytesRead = UBound(bReadBuffer) + 1
                        If iNBytesRead > 1 Then  '第一筆會是255,1,各一byte
                            Thread.Sleep(iTotalBytes)
                            k = Int(Now.Ticks / 10000)
                        Else
                            j = Int(Now.Ticks / 10000)
                        End If
                    End If
OK:
                    ' ReDim trims the buffer to the bytes actually read, and each byte adds two
                    ' hex digits. Partial reads add up, so 7 bytes and then 6 bytes fill a 13-byte
                    ' expectation.
                    If iNBytesRead > i Then
                        ReDim Preserve bReadBuffer(iNBytesRead - 1)
                        '將資料轉換成ASCII
                        For c As Integer = 0 To iNBytesRead - 1
                            sRecData = sRecData & Right("0" & Hex(bReadBuffer(c)), 2)
                        Next

                        iTotalNBytesRead = iTotalNBytesRead + bReadBuffer.Length
                        If iTotalNBytesRead >= iRetDataLen Then Exit Do '收滿
                    ElseIf j - k > g_iTimeout Then ' 算時間
                        g_strErrMessage = g_strTimeout
                        sErrMessage = Now() & " " & g_sLog & ",  TCP-6, " & SerialPort1.BaudRate & ", " & sFunCode & _
                                      ", " & g_strErrMessage & ", " & sTx & ", " & sRecData & vbCrLf
                        If Not g_isInSearching AndAlso g_flgWriteToLog Then
                            g_iLogCount = g_iLogCount + 1
                            If g_iLogCount < 1000 Then
                                My.Computer.FileSystem.WriteAllText(Application.StartupPath & _
                                                                    "\ErrMsg.log", sErrMessage, True, System.Text.Encoding.Default)
                            End If
                        End If
                        Return ""
                    End If
                Loop
            Catch ex2 As Exception
                ' Stream or socket exceptions, including a TCP read timeout, end the call with the
                ' exception text as the message.
                g_strErrMessage = ex2.Message
                Return ""
            End Try
            '接收資料中
            sReceiveASCII = Mid(sRecData, 15, 2)   ' 取出function code
            ' Hex characters 15–16 are the function-code byte of a Modbus TCP reply.
            If Len(sRecData) > 0 Then
                ' The trailing "H" in sFunCode is ignored by Val. A reply code equal to the
                ' request code plus 0x80 is a Modbus exception. For example, 03H answered with 83
                ' and error byte 02 becomes "Illegal Data Address". Codes outside 1–11 leave the
                ' previous message in place.
                If Val("&H" & sReceiveASCII) = Val("&H" & sFunCode) + Val("&H80") Then
                    iValue = CInt(Val("&H" & Mid(sRecData, 17, 2)))   'Error Code
                    If iValue = 1 Then
                        g_strErrMessage = "Illegal Function - " & sFunCode
                    ElseIf iValue = 2 Then
                        g_strErrMessage = "Illegal Data Address"
                    ElseIf iValue = 3 Then
                        g_strErrMessage = "Illegal Data Value"
                    ElseIf iValue = 4 Then
                        g_strErrMessage = "Slave Device Failure"
                    ElseIf iValue = 5 Then
                        g_strErrMessage = "Acknowlegge"
                    ElseIf iValue = 6 Then
                        g_strErrMessage = "Slave Device Busy"
                    ElseIf iValue = 7 Then
                        g_strErrMessage = "Negative Acknowledge"
                    ElseIf iValue = 8 Then
                        g_strErrMessage = "Memory Parity Error"
                    ElseIf iValue = 9 Then
                        g_strErrMessage = "Undefined"
                    ElseIf iValue = 10 Then
                        g_strErrMessage = "Gateway Path Unavailable"
                    ElseIf iValue = 11 Then
                        g_strErrMessage = "Gateway Target Device Failed To Respond"
                    End If
                    sErrMessage = Now() & " " & g_sLog & ",  TCP-9, " & SerialPort1.BaudRate & ", " & sFunCode & _
                                  ", " & g_strErrMessage & ", " & sTx & ", " & sRecData & vbCrLf
                    If g_flgWriteToLog Then
                        My.Computer.FileSystem.WriteAllText(Application.StartupPath & _
                                                            "\ErrMsg.log", sErrMessage, True, System.Text.Encoding.Default)
                    End If
                    Return ""
                ElseIf Len(sRecData) < 5 Then
                    g_strErrMessage = g_strTimeout
                    sErrMessage = Now() & " " & g_sLog & ",  TCP-10, " & SerialPort1.BaudRate & ", " & sFunCode & _
                                  ", " & g_strErrMessage & ", " & sTx & ", " & sRecData & vbCrLf
                    If g_flgWriteToLog Then
                        My.Computer.FileSystem.WriteAllText(Application.StartupPath & _
                                                            "\ErrMsg.log", sErrMessage, True, System.Text.Encoding.Default)
                    End If
                    Return ""
                End If
            ElseIf Len(sRecData) = 0 Then
                g_strErrMessage = g_strTimeout
                sErrMessage = Now() & " " & g_sLog & ",  TCP-12, " & SerialPort1.BaudRate & ", " & sFunCode & _
                              ", " & g_strErrMessage & ", " & sTx & ", " & sRecData & vbCrLf
                If g_flgWriteToLog AndAlso Not g_isInSearching Then
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & _
                                                        "\ErrMsg.log", sErrMessage, True, System.Text.Encoding.Default)
                End If
                Return ""
            End If
            ' Only here is "OK" set, and the callers rely on it to accept the reply.
            g_strErrMessage = "OK"
            Return sRecData
        End If
    End Function

End Module
