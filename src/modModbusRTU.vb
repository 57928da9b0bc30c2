Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Modbus RTU: frames are built as hex text, sent as bytes with a CRC16 (low byte first) over
''' SerialPort1, or over the open Ethernet link (TCP_RTU or UDP_RTU; also TCP or UDP, as AddNodes reads).
''' Results are reported through g_strErrMessage ("OK" on success) and g_flgForcedLeave, as in
''' modModbusASCII and modModbusTCP.
''' </summary>
Module modModbusRTU
    ''' <summary>
    ''' A write is tried up to 4 times: the attempt count must exceed 3 to give up.
    ''' </summary>
    Private m_iLimitWrite As Integer = 3
    Private m_flgConnected As Boolean = True

    ''' <summary>
    ''' CRC16 of hex text (start $FFFF, polynomial $A001), as four hex digits, low byte first.
    ''' Example: "0103000A0001" gives "A408".
    ''' </summary>
    Private Function CRC16(ByVal sData As String) As String
        Dim iCRC As Integer = &HFFFF
        Dim i, j As Integer
        For i = 1 To Len(sData) - 1 Step 2
            iCRC = iCRC Xor CInt(Val("&H" & Mid(sData, i, 2)))
            For j = 1 To 8
                If (iCRC And 1) = 1 Then iCRC = (iCRC >> 1) Xor &HA001 Else iCRC = iCRC >> 1
            Next
        Next
        Return Right("0" & Hex(iCRC And &HFF), 2) & Right("0" & Hex(iCRC >> 8), 2)
    End Function

    Public Function Modbus01H_RTU(ByVal iStation As Integer, ByVal iStartCoil As Integer, ByVal iCoilCount As Integer, Optional ByVal flgFromAll As Boolean = False) As String
        Dim sTx As String = Right("0" & Hex(iStation), 2) & "01" & Right("000" & Hex(iStartCoil), 4) & Right("000" & Hex(iCoilCount), 4)
        ' Station, function, byte count and CRC take 5 bytes, plus one byte per 8 coils.
        Dim sRetData As String = Transceive("01H", sTx, 5 + (iCoilCount + 7) \ 8, True, flgFromAll)
        Return Mid(sRetData, 7, ((iCoilCount + 7) \ 8) * 2)
    End Function

    Public Function Modbus03H_RTU(ByVal iStation As Integer, ByVal iStartRegister As Integer, ByVal iRegisterCount As Integer, Optional ByVal flgFromAll As Boolean = False) As String
        Dim sTx As String = Right("0" & Hex(iStation), 2) & "03" & Right("000" & Hex(iStartRegister), 4) & Right("000" & Hex(iRegisterCount), 4)
        ' 5 bytes plus 2 per register, e.g. 3 registers expect 11 bytes.
        Dim sRetData As String = Transceive("03H", sTx, 5 + iRegisterCount * 2, True, flgFromAll)
        Return Mid(sRetData, 7, 4 * iRegisterCount)
    End Function

    ''' <summary>
    ''' sSetData is the high byte of the value ("FF" on, "00" off); "00" is appended.
    ''' </summary>
    Public Function Modbus05H_RTU(ByVal iStation As Integer, ByVal iContactCoil As Integer, ByVal sSetData As String) As String
        Dim sTx As String = Right("0" & Hex(iStation), 2) & "05" & Right("000" & Hex(iContactCoil), 4) & sSetData & "00"
        Return Mid(Transceive("05H", sTx, 8, False), 9, 4)
    End Function

    ''' <summary>
    ''' Without isAudio, sSetData is decimal text sent as four hex digits ("100" goes as "0064");
    ''' with isAudio it is sent as given.
    ''' </summary>
    Public Function Modbus06H_RTU(ByVal iStation As Integer, ByVal iStartRegister As Integer, ByVal sSetData As String, Optional ByVal isAudio As Boolean = False) As String
        If Not isAudio Then sSetData = Right("000" & Hex(sSetData), 4)
        Dim sTx As String = Right("0" & Hex(iStation), 2) & "06" & Right("000" & Hex(iStartRegister), 4) & sSetData
        Return Mid(Transceive("06H", sTx, 8, False), 9, 4)
    End Function

    ''' <summary>
    ''' sData holds the coil bytes as hex text; the byte count comes from its length. Returns the
    ''' echoed start coil and coil count (8 hex digits).
    ''' </summary>
    Public Function Modbus0FH_RTU(ByVal iStation As Integer, ByVal sStartCoil As String, ByVal iCoilCount As Integer, ByVal sData As String) As String
        Dim sTx As String = Right("0" & Hex(iStation), 2) & "0F" & Right("000" & Hex(sStartCoil), 4) & Right("000" & Hex(iCoilCount), 4) & _
                            Right("0" & Hex(Len(sData) \ 2), 2) & sData
        Return Mid(Transceive("0FH", sTx, 8, False), 5, 8)
    End Function

    ''' <summary>
    ''' sSetData holds 4 hex digits per register. The reply is 8 bytes; while g_flgUpdate3289 is
    ''' set the transceiver waits 3000 ms for it.
    ''' </summary>
    Public Function Modbus10H_RTU(ByVal iStation As Integer, ByVal sStartRegister As String, ByVal iRegisterCount As Integer, ByVal sSetData As String) As String
        Dim sTx As String = Right("0" & Hex(iStation), 2) & "10" & Right("000" & Hex(sStartRegister), 4) & Right("000" & Hex(iRegisterCount), 4) & _
                            Right("0" & Hex(iRegisterCount * 2), 2) & sSetData
        Return Mid(Transceive("10H", sTx, 8, False), 7, 4 * iRegisterCount)
    End Function

    Public Function ModbusDCH_RTU(ByVal iStation As Integer, ByVal sStartRegister As String, ByVal iRegisterCount As Integer, ByVal sSetData As String) As String
        Dim sTx As String = Right("0" & Hex(iStation), 2) & "DC" & Right("000" & Hex(sStartRegister), 4) & Right("000" & Hex(iRegisterCount), 4) & _
                            Right("0" & Hex(iRegisterCount * 2), 2) & sSetData
        Return Mid(Transceive("DCH", sTx, 8, False), 7, 4 * iRegisterCount)
    End Function

    ''' <summary>
    ''' As ModbusDCH_RTU, but the address field carries the literal "5188".
    ''' </summary>
    Public Function ModbusDCH5188_RTU(ByVal iStation As Integer, ByVal sStartRegister As String, ByVal iRegisterCount As Integer, ByVal sSetData As String) As String
        Dim sTx As String = Right("0" & Hex(iStation), 2) & "DC5188" & Right("000" & Hex(iRegisterCount), 4) & _
                            Right("0" & Hex(iRegisterCount * 2), 2) & sSetData
        Return Mid(Transceive("DCH", sTx, 8, False), 7, 4 * iRegisterCount)
    End Function

    ''' <summary>
    ''' WiFi reboot: the frame is the station and sSetData. Returns the whole reply (21 bytes).
    ''' </summary>
    Public Function ModbusF9H_RTU(ByVal iStation As Integer, ByVal sSetData As String) As String
        g_flgForcedLeave = False
        Return SingleCall("F9H", Right("0" & Hex(iStation), 2) & sSetData, 21)
    End Function

    ''' <summary>
    ''' WiFi MAC reset: the frame is the station and sSetData. Returns the whole reply (16 bytes).
    ''' </summary>
    Public Function ModbusE9H_RTU(ByVal iStation As Integer, ByVal sSetData As String) As String
        g_flgForcedLeave = False
        Return SingleCall("E9H", Right("0" & Hex(iStation), 2) & sSetData, 16)
    End Function

    ''' <summary>
    ''' Audio commands: sData is the whole frame before the CRC. sAction sets the reply length and
    ''' g_iTimeout; the reply is returned without its CRC.
    ''' </summary>
    Public Function ModbusSelf_RTU(ByVal sAction As String, ByVal sData As String) As String
        Dim iRetDataLen As Integer
        g_flgForcedLeave = False
        Select Case sAction
            Case "ClearSection"
                iRetDataLen = 6
                g_iTimeout = 2000
            Case "ClearVoice", "Record", "StopRecord"
                iRetDataLen = 6
                g_iTimeout = 200
            Case "Download"
                iRetDataLen = 8
                g_iTimeout = 500
            Case "Upload"
                iRetDataLen = 40
                g_iTimeout = 1000
            Case "Play", "Cycle", "Stop", "Louder", "Softer"
                iRetDataLen = 8
                g_iTimeout = 100
        End Select
        Dim sRetData As String = SingleCall("self", sData, iRetDataLen)
        If sRetData = "" Then Return ""
        Return Mid(sRetData, 1, Len(sRetData) - 4)
    End Function

    ''' <summary>
    ''' One attempt with no retry; any failure sets g_flgForcedLeave and returns "".
    ''' </summary>
    Private Function SingleCall(ByVal sFunCode As String, ByVal sTx As String, ByVal iRetDataLen As Integer) As String
        Dim sRetData As String = BinaryMode_Transceiver(sFunCode, sTx, iRetDataLen)
        If g_strErrMessage <> "OK" OrElse sRetData = "" Then
            g_flgForcedLeave = True
            Return ""
        End If
        Return sRetData
    End Function

    ''' <summary>
    ''' Sends a request and retries as modModbusASCII does: a read is retried g_iLimitPolling
    ''' times (3 once the device answered, 0 after silence; a search keeps its own value), a write
    ''' m_iLimitWrite times, 10 ms apart. A stop or a lost port ends at once. Returns the reply
    ''' with its CRC, or "".
    ''' </summary>
    Private Function Transceive(ByVal sFunCode As String, ByVal sTx As String, ByVal iRetDataLen As Integer, ByVal isRead As Boolean, Optional ByVal flgFromAll As Boolean = False) As String
        Dim ixLimit As Integer = 0
        Dim sRetData As String
        g_flgForcedLeave = False
        Do
            sRetData = BinaryMode_Transceiver(sFunCode, sTx, iRetDataLen, flgFromAll)
            If g_strErrMessage = g_str0921 OrElse g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_iSignalFrom = 1 AndAlso g_flgCmdPressing Then
                g_strErrMessage = g_str0921
                g_flgForcedLeave = True
                Return ""
            ElseIf isRead AndAlso Not g_isInSearching Then
                If m_flgConnected Then g_iLimitPolling = 3 Else g_iLimitPolling = 0
            End If
            If g_strErrMessage = "OK" AndAlso sRetData <> "" Then Return sRetData
            ixLimit = ixLimit + 1
            If ixLimit > IIf(isRead, g_iLimitPolling, m_iLimitWrite) Then
                g_flgForcedLeave = True
                Return ""
            End If
            Thread.Sleep(10)
        Loop
    End Function

    Private Sub WriteLog(ByVal sTag As String, ByVal sFunCode As String, ByVal sTx As String, ByVal sRetData As String)
        If g_flgWriteToLog Then
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", DateAndTime.Now & " " & g_sLog & ",  " & sTag & ", " & _
                g_iBaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRetData & vbNewLine, True, System.Text.Encoding.Default)
        End If
    End Sub

    ''' <summary>
    ''' Sends one frame (sTx plus its CRC) and collects the reply of iRetDataLen bytes as hex text,
    ''' CRC included, or returns "" with g_strErrMessage set. The timeout counts from the last byte
    ''' received.
    ''' </summary>
    Private Function BinaryMode_Transceiver(ByVal sFunCode As String, ByVal sTx As String, ByVal iRetDataLen As Integer, Optional ByVal flgFromAll As Boolean = False) As String
        Dim iStartTick As Long
        Dim i, iCount, iTotalNum, iErrCode, iTxDelay As Integer
        Dim byteArray() As Byte = Nothing
        Dim sRetData As String = ""
        Dim stream As NetworkStream = Nothing
        ' On an Ethernet link the frame goes over its socket: TCP_RTU (and a TCP link, which AddNodes
        ' also reads through here) on g_TcpClient, UDP_RTU and UDP on the UDP clients.
        Dim isEthernet As Boolean = g_isEthernetConnected AndAlso (Left(g_strClientType, 3) = "TCP" OrElse Left(g_strClientType, 3) = "UDP")

        If g_flgEnd Then End
        sTx = sTx & CRC16(sTx)
        Dim bTx(Len(sTx) \ 2 - 1) As Byte
        For i = 0 To UBound(bTx)
            bTx(i) = CByte(Val("&H" & Mid(sTx, i * 2 + 1, 2)))
        Next
        ' Read on every call, so a changed timeout applies to the next request. "self" keeps the
        ' timeout its action set; replies over 100 bytes and the 3289 update wait 3000 ms.
        If sFunCode = "self" Then
        ElseIf g_flgUpdate3289 OrElse iRetDataLen > 100 Then
            g_iTimeout = 3000
        ElseIf isEthernet Then
            g_iTimeout = CInt(frmEthernet.txtTimeoutEthernet.Text)
        Else
            g_iTimeout = CInt(frmCOM.txtTimeout.Text)
        End If
        ' Set back to True as soon as any byte arrives; the read retry loop picks its limit by it.
        m_flgConnected = False
        Try
            ' Bytes left from an earlier reply would otherwise be counted as part of this one.
            If isEthernet AndAlso Left(g_strClientType, 3) = "TCP" Then
                stream = g_TcpClient.GetStream()
                Do While stream.DataAvailable
                    stream.ReadByte()
                Loop
                stream.WriteTimeout = g_iTimeout
                stream.Write(bTx, 0, bTx.Length)
                iTxDelay = 5
            ElseIf isEthernet Then
                Do While g_UdpReceClient.Available > 0
                    g_UdpReceClient.Receive(g_ReceEndPoint)
                Loop
                g_UdpSendClient.Send(bTx, bTx.Length)
                iTxDelay = 5
            Else
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
                SerialPort1.Write(bTx, 0, bTx.Length)
                iTxDelay = Delay(SerialPort1.BaudRate) + 10
            End If
        Catch ex As Exception
            ' Callers compare these exact texts to stop retrying.
            If isEthernet Then g_strErrMessage = "Disconnected" Else g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            WriteLog("RTU-1", sFunCode, sTx, sRetData)
            Return ""
        End Try
        Thread.Sleep(iTxDelay)
        iStartTick = Int(DateAndTime.Now.Ticks / 10000)
        ' Lets the Stop command of a search set the flags checked next.
        If g_isInSearching Then Application.DoEvents()

        If g_flgEnd Then End
        ' The stop checks run after the send, so the request has gone out even when its reply is
        ' abandoned.
        If g_flgForcedLeave Then
            g_strErrMessage = g_str0921
            WriteLog("RTU-2", sFunCode, sTx, sRetData)
            Return ""
        ElseIf g_iSignalFrom = 1 AndAlso g_flgCmdPressing Then
            g_strErrMessage = g_str0921
            Return ""
        ElseIf g_iSignalFrom = eSignalFrom.eSearchCancel AndAlso Not g_isInSearching Then
            g_strErrMessage = g_str0921
            WriteLog("RTU-3", sFunCode, sTx, sRetData)
            Return ""
        ElseIf (Not g_flgPollingAll) AndAlso flgFromAll Then
            g_strErrMessage = g_str0921
            WriteLog("RTU-4", sFunCode, sTx, sRetData)
            Return ""
        ElseIf g_flgStopQuerying Then
            g_strErrMessage = g_str0921
            WriteLog("RTU-5", sFunCode, sTx, sRetData)
            Return ""
        End If

        Try
            Do
                iCount = 0
                If stream IsNot Nothing Then
                    If stream.DataAvailable Then
                        ReDim byteArray(iRetDataLen - iTotalNum - 1)
                        iCount = stream.Read(byteArray, 0, byteArray.Length)
                    End If
                ElseIf isEthernet Then
                    If g_UdpReceClient.Available > 0 Then
                        byteArray = g_UdpReceClient.Receive(g_ReceEndPoint)
                        ' A single-byte datagram is not part of a reply (modModbusTCP skips it too).
                        iCount = IIf(byteArray.Length > 1, byteArray.Length, 0)
                    End If
                Else
                    iCount = Math.Min(SerialPort1.BytesToRead, iRetDataLen - iTotalNum)
                    If iCount > 0 Then
                        ReDim byteArray(iCount - 1)
                        iCount = SerialPort1.Read(byteArray, 0, iCount)
                    End If
                End If
                If iCount > 0 Then
                    m_flgConnected = True
                    For i = 0 To iCount - 1
                        sRetData = sRetData & Right("0" & Hex(byteArray(i)), 2)
                    Next
                    iTotalNum = iTotalNum + iCount
                    If iTotalNum >= iRetDataLen Then Exit Do
                    ' An exception reply is 5 bytes: station, function + 80H, code and CRC.
                    If iTotalNum = 5 AndAlso Val("&H" & Mid(sRetData, 3, 2)) = Val("&H" & sFunCode) + &H80 Then Exit Do
                    iStartTick = Int(DateAndTime.Now.Ticks / 10000)
                Else
                    Thread.Sleep(1)
                End If
                If Int(DateAndTime.Now.Ticks / 10000) - iStartTick > g_iTimeout Then
                    ' A partial reply goes through the checks below.
                    If iTotalNum > 0 Then Exit Do
                    g_strErrMessage = g_strTimeout
                    ' Timeout entries stop after 999, so an unplugged device cannot grow the log
                    ' without limit.
                    If g_flgWriteToLog Then g_iLogCount = g_iLogCount + 1
                    If g_iLogCount < 1000 Then WriteLog("RTU-6", sFunCode, sTx, sRetData)
                    Return ""
                End If
            Loop
        Catch ex As Exception
            If isEthernet Then g_strErrMessage = "Disconnected" Else g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            WriteLog("RTU-7", sFunCode, sTx, sRetData)
            Return ""
        End Try

        ' An exception reply carries the request code plus 80H, e.g. 83H for 03H; codes outside 1
        ' to 11 leave g_strErrMessage as it was.
        If Val("&H" & Mid(sRetData, 3, 2)) = Val("&H" & sFunCode) + &H80 Then
            iErrCode = Val("&H" & Mid(sRetData, 5, 2))
            Dim arrException() As String = {"", "Illegal Function - " & sFunCode, "Illegal Data Address", "Illegal Data Value", _
                "Slave Device Failure", "Acknowlegge", "Slave Device Busy", "Negative Acknowledge", "Memory Parity Error", _
                "Undefined", "Gateway Path Unavailable", "Gateway Target Device Failed To Respond"}
            If iErrCode >= 1 AndAlso iErrCode <= 11 Then g_strErrMessage = arrException(iErrCode)
            WriteLog("RTU-8", sFunCode, sTx, sRetData)
            Return ""
        ElseIf iTotalNum < iRetDataLen Then
            g_strErrMessage = g_strTimeout
            WriteLog("RTU-9", sFunCode, sTx, sRetData)
            Return ""
        ElseIf CRC16(Left(sRetData, Len(sRetData) - 4)) <> Right(sRetData, 4) Then
            g_strErrMessage = "CRC Error"
            WriteLog("RTU-10", sFunCode, sTx, sRetData)
            Return ""
        End If
        ' The station byte is not checked: writes to station 0 are answered by the module's own
        ' station.
        g_strErrMessage = "OK"
        Return sRetData
    End Function

End Module
