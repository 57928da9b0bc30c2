' Builds Modbus ASCII request frames for a serial device, sends them and decodes the replies. Each
' public function hex-encodes the station, the function code and its fields, and appends the
' two-character LRC from LRC. It frames the result with ':' and CR LF and hands it, with the
' expected reply length, to BinaryMode_Transceiver. The transceiver writes to frmMain.SerialPort1,
' waits, reads once, checks the length, the exception code and the LRC, and reports the outcome in
' g_strErrMessage. Six of the public functions retry while the reply is empty, counting attempts
' in the shared m_iCount, which the transceiver also uses to lengthen its wait. An empty result
' means failure, and g_strErrMessage holds the reason.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.ControlChars
Module modModbusASCII_Ctrl
    ''' <summary>
    ''' Attempt counter shared by the retry loops and BinaryMode_Transceiver. Each looping function
    ''' resets it to 0. The transceiver uses it to lengthen the post-write wait and the timeout
    ''' window, and writes it into every log line, so it must be set before each transceiver call.
    ''' </summary>
    Dim m_iCount As Integer
    ''' <summary>
    ''' Computes the Modbus ASCII LRC of a hex text. Each two-character pair is read as one byte and
    ''' the bytes are summed. The result is the two's complement of that sum, kept to its low byte
    ''' as two upper-case hex digits.
    ''' </summary>
    Private Function LRC(ByVal str As String) As String
        Dim iLen As Integer
        Dim iTmp As Integer
        Dim ba As Integer
        Dim i1 As Integer
        Dim stmp As String
        iLen = Len(str)
        iTmp = 0
        ba = 0
        For i1 = 0 To iLen Step 2
            ' Pairs are read at offsets 1, 3, 5 and so on, so the text must hold whole bytes; an
            ' odd length leaves a single trailing digit read as its own value.
            iTmp = Val("&H" & Mid$(str, i1 + 1, 2))
            ba = iTmp + ba
        Next i1
        ' Worked example: "01030000000A" sums to 0x0E; Hex(-14) gives "FFFFFFF2", and Right$ keeps
        ' "F2". A sum of 0 gives "0", padded to "00".
        stmp = Hex(-ba)
        LRC = Right$("00" & stmp, 2)
    End Function
    ''' <summary>
    ''' Reads iCoilCount coils from iStartCoil with function 01 and returns the coil status bytes as
    ''' hex text. It retries while g_flgRedo is set and attempts remain. flgFromAll lets the
    ''' transceiver abandon the read when all-station polling is switched off.
    ''' </summary>
    Public Function Modbus01H_ASCII_Ctrl(ByVal iStation As Integer, ByVal iStartCoil As Integer, ByVal iCoilCount As Integer, Optional ByVal flgFromAll As Boolean = False) As String
        Dim sSendData As String
        Dim iRetDataLen As Integer
        Dim iTxDataLen As Integer
        Dim sRetData As String
        Dim sData As String
        Dim sLRC As String
        Dim sSta As String
        Dim sStartCoil As String
        Dim sCoilCount As String

        ' Right$ pads and also truncates: station 5 becomes "05", and a value above 0xFF keeps
        ' only its last two digits. The four-digit fields behave the same way above 0xFFFF.
        sSta = Right$("0" & Hex(iStation), 2)
        sStartCoil = Right$("000" & Hex(iStartCoil), 4)
        sCoilCount = Right$("000" & Hex(iCoilCount), 4)
        ' For station 1, start 0 and 10 coils, the body is "01010000000A", and the LRC is taken
        ' over exactly this text.
        sData = sSta & "01" & sStartCoil & sCoilCount
        'calculate LRC
        sLRC = LRC(sData)

        sSendData = ":" & sData & sLRC & vbCrLf
        iTxDataLen = 17
        ' 11 covers the colon, the address, function and byte-count pairs, the two LRC characters
        ' and CR LF; each data byte adds two hex characters. The transceiver accepts only this
        ' exact length or an 11-character exception reply.
        iRetDataLen = 11 + Ceil(iCoilCount, 8) * 2

        ' Both are reset so that a stop flag left by an earlier call does not cancel this one, and
        ' so the first attempt waits the shortest time.
        g_flgForcedLeave = False
        m_iCount = 0
        Do While (1)
            sRetData = BinaryMode_Transceiver("01H", sSendData, iRetDataLen, flgFromAll)
            ' A stop ends the call at once with no retry. g_flgForcedLeave is set True so the
            ' transceiver refuses further reads until the next call clears it.
            If g_strErrMessage = "Stop polling" Then
                g_flgForcedLeave = True
                Modbus01H_ASCII_Ctrl = ""
                Exit Function
            End If

            ' This text must match the one the transceiver writes on a port exception, since both
            ' are built from g_iCOMPort.
            If g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
                g_flgForcedLeave = True
                Modbus01H_ASCII_Ctrl = ""
                Exit Function
            End If

            ' A command press while g_iSignalFrom is 1 turns the result into a stop, even when the
            ' reply arrived correctly.
            If g_iSignalFrom = 1 And g_flgCmdPressing Then
                g_strErrMessage = "Stop polling"
                g_flgForcedLeave = True
                Modbus01H_ASCII_Ctrl = ""
                Exit Function
            End If

            If g_strErrMessage = "OK" And sRetData <> "" Then
                GoTo SUS_Ret
            Else
                ' With g_iLimit = 2, the request is sent up to three times: m_iCount goes 0, 1, 2
                ' before the loop gives up. When g_flgRedo is False, only one attempt is made.
                If m_iCount < g_iLimit And g_flgRedo = True Then
                    m_iCount = m_iCount + 1
                Else
                    Exit Do
                End If
            End If
        Loop

        ' After the attempts run out, any reason the transceiver gave, such as "LRC Error" or an
        ' exception name, is replaced by "Timeout".
        g_flgForcedLeave = True
        g_strErrMessage = "Timeout"
        Modbus01H_ASCII_Ctrl = ""
        Exit Function
SUS_Ret:
        ' The transceiver drops ':' and CR LF, so data starts at character 7, after the address,
        ' function and byte count. For 10 coils, (10 + 7) \ 8 = 2 bytes, giving 4 characters.
        Modbus01H_ASCII_Ctrl = Mid$(sRetData, 7, ((iCoilCount + 7) \ 8) * 2)
        Exit Function
    End Function
    ''' <summary>
    ''' Reads discrete inputs with function 02 in one attempt only. There is no retry loop and
    ''' g_flgForcedLeave is not touched.
    ''' </summary>
    Public Function Modbus02H_ASCII_Ctrl(ByVal iStation As Integer, ByVal sStartCoil As String, ByVal iCoilCount As Integer, ByVal iBaudRate As Integer) As String
        Dim sSendData As String
        Dim iRetDataLen As Integer
        Dim iTxDataLen As Integer
        Dim sRetData As String
        Dim sData As String
        Dim sLRC As String
        Dim sSta As String
        Dim sCoilCount As String

        sSta = Right$("0" & Hex(iStation), 2)
        ' sStartCoil is text; with Option Strict Off, Hex converts it to a number first, so it
        ' holds a numeric value, not hex digits.
        sStartCoil = Right$("000" & Hex(sStartCoil), 4)
        sCoilCount = Right$("000" & Hex(iCoilCount), 4)
        sData = sSta & "02" & sStartCoil & sCoilCount
        'calculate LRC
        sLRC = LRC(sData)

        sSendData = ":" & sData & sLRC & vbCrLf
        iTxDataLen = 17
        iRetDataLen = 11 + Ceil(iCoilCount, 8) * 2
        sRetData = BinaryMode_Transceiver("02H", sSendData, iRetDataLen)
        ' Other failures, such as "LRC Error" or an exception, are not tested here. The
        ' transceiver then returns "", and the Mid$ below on "" also yields "", with
        ' g_strErrMessage left holding the reason.
        If g_strErrMessage = "Stop polling" Or g_strErrMessage = "Timeout" Then
            Modbus02H_ASCII_Ctrl = ""
            Exit Function
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
            Modbus02H_ASCII_Ctrl = ""
            Exit Function
        End If

        If g_iSignalFrom = 1 And g_flgCmdPressing Then
            g_strErrMessage = "Stop polling"
            Modbus02H_ASCII_Ctrl = ""
            Exit Function
        End If
        ' Same offsets as the coil read: data begins after the address, function and byte-count
        ' pairs.
        Modbus02H_ASCII_Ctrl = Mid$(sRetData, 7, ((iCoilCount + 7) \ 8) * 2)
    End Function

    ''' <summary>
    ''' Reads iRegisterCount holding registers with function 03 and returns their values as hex
    ''' text, four characters per register. It retries like the coil read, including the g_flgRedo
    ''' condition and the flgFromAll cancel.
    ''' </summary>
    Public Function Modbus03H_ASCII_Ctrl(ByVal iStation As Integer, ByVal iStartRegister As Integer, ByVal iRegisterCount As Integer, Optional ByVal flgFromAll As Boolean = False) As String
        Dim sSendData As String
        Dim iRetDataLen As Integer
        Dim iTxDataLen As Integer
        Dim sData As String
        Dim sStartRegister As String
        Dim sRegisterCount As String
        Dim sLRC As String
        Dim sSta As String
        Dim sRetData As String

        sSta = Right$("0" & Hex(iStation), 2)
        sStartRegister = Right$("000" & Hex(iStartRegister), 4)
        sRegisterCount = Right$("000" & Hex(iRegisterCount), 4)
        sData = sSta & "03" & sStartRegister & sRegisterCount
        'calculate LRC
        sLRC = LRC(sData)

        sSendData = ":" & sData & sLRC & vbCrLf
        iTxDataLen = 17
        ' Each register is two bytes, that is four hex characters: two registers expect 11 + 8 =
        ' 19 characters.
        iRetDataLen = 11 + iRegisterCount * 4

        g_flgForcedLeave = False
        m_iCount = 0
        Do While (1)
            sRetData = BinaryMode_Transceiver("03H", sSendData, iRetDataLen, flgFromAll)
            If g_strErrMessage = "Stop polling" Then
                g_flgForcedLeave = True
                Modbus03H_ASCII_Ctrl = ""
                Exit Function
            End If

            If g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
                g_flgForcedLeave = True
                Modbus03H_ASCII_Ctrl = ""
                Exit Function
            End If

            If g_iSignalFrom = 1 And g_flgCmdPressing Then
                g_strErrMessage = "Stop polling"
                g_flgForcedLeave = True
                Modbus03H_ASCII_Ctrl = ""
                Exit Function
            End If

            If g_strErrMessage = "OK" And sRetData <> "" Then
                GoTo SUS_Ret
            Else
                If m_iCount < g_iLimit And g_flgRedo = True Then
                    m_iCount = m_iCount + 1
                Else
                    Exit Do
                End If
            End If
        Loop

        g_flgForcedLeave = True
        g_strErrMessage = "Timeout"
        Modbus03H_ASCII_Ctrl = ""
        Exit Function
SUS_Ret:
        ' A reply of ":010302000AF0" plus CR LF reaches here as "010302000AF0", and one register
        ' yields "000A".
        Modbus03H_ASCII_Ctrl = Mid$(sRetData, 7, 4 * iRegisterCount)
    End Function

    ''' <summary>
    ''' Writes a single coil with function 05. sSetData is the high byte of the value ("FF" or "00"
    ''' in the frame), and "00" is always appended as the low byte.
    ''' </summary>
    Public Function Modbus05H_ASCII_Ctrl(ByVal iStation As Integer, ByVal iContactCoil As Integer, ByVal sSetData As String) As String
        Dim sSendData As String
        Dim iRetDataLen As Integer
        Dim iTxDataLen As Integer
        Dim sData As String
        Dim sContactCoil As String
        Dim sLRC As String
        Dim sSta As String
        Dim sRetData As String

        sSta = Right$("0" & Hex(iStation), 2)
        sContactCoil = Right$("000" & Hex(iContactCoil), 4)

        ' Station 1, coil 0x10 and "FF" give the body "01050010FF00". sSetData is inserted as is,
        ' so it must already be two hex characters.
        sData = sSta & "05" & sContactCoil & sSetData & "00"
        'calculate LRC
        sLRC = LRC(sData)

        sSendData = ":" & sData & sLRC & vbCrLf
        iTxDataLen = 17
        ' The device echoes the request: the colon, 12 body characters, the LRC and CR LF make 17.
        iRetDataLen = 17
        g_flgForcedLeave = False
        m_iCount = 0
        Do While (1)
            sRetData = BinaryMode_Transceiver("05H", sSendData, iRetDataLen)
            If g_strErrMessage = "Stop polling" Then
                g_flgForcedLeave = True
                Modbus05H_ASCII_Ctrl = ""
                Exit Function
            End If

            If g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
                g_flgForcedLeave = True
                Modbus05H_ASCII_Ctrl = ""
                Exit Function
            End If

            If g_strErrMessage = "OK" And sRetData <> "" Then
                GoTo SUS_Ret
            Else
                ' Unlike the reads, a retry here ignores g_flgRedo and waits first. That wait
                ' comes on top of the one inside the transceiver.
                If m_iCount < g_iLimit Then
                    m_iCount = m_iCount + 1
                    ' The wait grows with each attempt: if Delay returned 5, the first retry waits
                    ' 5 × 3 + 20 = 35 ms before resending.
                    Modbus_Delay(Delay(frmMain.SerialPort1.BaudRate) * (m_iCount + 2) + 20)
                Else
                    Exit Do
                End If
            End If
        Loop

        g_flgForcedLeave = True
        g_strErrMessage = "Timeout"
        Modbus05H_ASCII_Ctrl = ""
        Exit Function
SUS_Ret:
        ' Characters 9–12 of the echo are the written value, after the address, function and coil
        ' address, e.g. "FF00".
        Modbus05H_ASCII_Ctrl = Mid$(sRetData, 9, 4)
    End Function

    ''' <summary>
    ''' Writes one register with function 06 and returns the echoed value. When isAudio is True,
    ''' sSetData must already be four hex characters. Otherwise it is a number converted to
    ''' four-digit hex here.
    ''' </summary>
    Public Function Modbus06H_ASCII_Ctrl(ByVal iStation As Integer, ByVal iStartRegister As Integer, ByVal sSetData As String, ByVal isAudio As Boolean) As String
        Dim sSendData As String
        Dim iRetDataLen As Integer
        Dim iTxDataLen As Integer
        Dim sData As String
        Dim sStartRegister As String
        Dim sLRC As String
        Dim sSta As String
        Dim sRetData As String

        sSta = Right$("0" & Hex(iStation), 2)
        sStartRegister = Right("000" & Hex(iStartRegister), 4)
        ' Hex works on the string by late binding, so a non-numeric sSetData throws here, before
        ' anything is sent.
        If isAudio = False Then
            sSetData = Right("000" & Hex(sSetData), 4)
        End If

        sData = sSta & "06" & sStartRegister & sSetData
        'calculate LRC
        sLRC = LRC(sData)

        sSendData = ":" & sData & sLRC & vbCrLf
        iTxDataLen = 17
        iRetDataLen = 17
        g_flgForcedLeave = False

        m_iCount = 0
        Do While (1)
            sRetData = BinaryMode_Transceiver("06H", sSendData, iRetDataLen)
            If g_strErrMessage = "Stop polling" Then
                g_flgForcedLeave = True
                Modbus06H_ASCII_Ctrl = ""
                Exit Function
            End If

            If g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
                g_flgForcedLeave = True
                Modbus06H_ASCII_Ctrl = ""
                Exit Function
            End If

            If g_strErrMessage = "OK" And sRetData <> "" Then
                GoTo SUS_Ret
            Else
                If m_iCount < g_iLimit Then
                    m_iCount = m_iCount + 1
                    Modbus_Delay(Delay(frmMain.SerialPort1.BaudRate) * (m_iCount + 2) + 20)
                Else
                    Exit Do
                End If
            End If
        Loop

        g_flgForcedLeave = True
        g_strErrMessage = "Timeout"
        Modbus06H_ASCII_Ctrl = ""
        Exit Function
SUS_Ret:
        ' Characters 9–12 of the echo are the written register value.
        Modbus06H_ASCII_Ctrl = Mid(sRetData, 9, 4)
    End Function

    ''' <summary>
    ''' Returns an empty string without touching the serial port or g_strErrMessage.
    ''' </summary>
    Public Function Modbus0FH_Force_MultiCoils(ByVal station As Integer, ByVal StartCoil As String, ByVal N As Integer, ByVal preset_data As String, ByVal DelayT As Integer) As String
        Modbus0FH_Force_MultiCoils = ""
    End Function
    ''' <summary>
    ''' Writes iRegisterCount registers with function 10 (hex). sSetData carries the register values
    ''' as raw hex text and is framed without any check.
    ''' </summary>
    Public Function Modbus10H_ASCII_Ctrl(ByVal iStation As Integer, ByVal sStartRegister As String, ByVal iRegisterCount As Integer, ByVal sSetData As String) As String
        Dim sSendData As String
        Dim iRetDataLen As Integer
        Dim iTxDataLen As Integer
        Dim sData As String
        Dim sStartRegister1 As String
        Dim sRegisterCount As String
        Dim sArrSeg As String
        Dim sLRC As String
        Dim sSta As String
        Dim sRetData As String

        sSta = Right$("0" & Hex(iStation), 2)
        sStartRegister1 = Right$("000" & Hex(sStartRegister), 4)
        sRegisterCount = Right$("000" & Hex(iRegisterCount), 4)
        ' The byte count is two per register: 3 registers give 6, sent as "06". Above 127
        ' registers the value passes 0xFF and Right$ cuts it to two digits.
        sArrSeg = Right$("0" & Hex(iRegisterCount * 2), 2)
        ' sSetData should hold exactly four hex characters per register; its length is not
        ' compared with iRegisterCount.
        sData = sSta & "10" & sStartRegister1 & sRegisterCount & sArrSeg & sSetData
        'calculate LRC
        sLRC = LRC(sData)

        sSendData = ":" & sData & sLRC & vbCrLf
        iTxDataLen = Len(sSendData) / 2
        iRetDataLen = 17
        ' g_flgForcedLeave is cleared here, so a True left by an earlier call does not make the
        ' transceiver stop before reading.
        g_flgForcedLeave = False
        m_iCount = 0
        Do While (1)
            sRetData = BinaryMode_Transceiver("10H", sSendData, iRetDataLen)
            If g_strErrMessage = "Stop polling" Then
                Modbus10H_ASCII_Ctrl = ""
                Exit Function
            End If

            If g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
                Modbus10H_ASCII_Ctrl = ""
                Exit Function
            End If

            If g_strErrMessage = "OK" And sRetData <> "" Then
                GoTo SUS_Ret
            Else
                ' Retries here need neither g_flgRedo nor an extra wait, and g_flgForcedLeave
                ' stays False on every exit.
                If m_iCount < g_iLimit Then
                    m_iCount = m_iCount + 1
                Else
                    Exit Do
                End If
            End If
        Loop

        g_strErrMessage = "Timeout"
        Modbus10H_ASCII_Ctrl = ""
        Exit Function
SUS_Ret:
        ' The reply holds the address, function, start address and quantity, so characters 9–12
        ' are the echoed register count.
        Modbus10H_ASCII_Ctrl = Mid(sRetData, 9, 4)
    End Function
    ''' <summary>
    ''' Sends the same frame layout as the function-10 write, under function code DC, and expects a
    ''' 17-character reply. It retries on the same terms as that write.
    ''' </summary>
    Public Function ModbusDCH_ASCII_Ctrl(ByVal iStation As Integer, ByVal sStartRegister As String, ByVal iRegisterCount As Integer, ByVal sSetData As String) As String
        Dim sSendData As String
        Dim iRetDataLen As Integer
        Dim iTxDataLen As Integer
        Dim sData As String
        Dim sStartRegister1 As String
        Dim sRegisterCount As String
        Dim sArrSeg As String
        Dim sLRC As String
        Dim sSta As String
        Dim sRetData As String

        sSta = Right$("0" & Hex(iStation), 2)
        sStartRegister1 = Right$("000" & Hex(sStartRegister), 4)
        sRegisterCount = Right$("000" & Hex(iRegisterCount), 4)
        sArrSeg = Right$("0" & Hex(iRegisterCount * 2), 2)
        sData = sSta & "DC" & sStartRegister1 & sRegisterCount & sArrSeg & sSetData
        'calculate LRC
        sLRC = LRC(sData)

        sSendData = ":" & sData & sLRC & vbCrLf
        iTxDataLen = Len(sSendData) / 2
        iRetDataLen = 17
        g_flgForcedLeave = False
        m_iCount = 0
        Do While (1)
            sRetData = BinaryMode_Transceiver("DCH", sSendData, iRetDataLen)
            If g_strErrMessage = "Stop polling" Then
                ModbusDCH_ASCII_Ctrl = ""
                Exit Function
            End If

            If g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
                ModbusDCH_ASCII_Ctrl = ""
                Exit Function
            End If

            If g_strErrMessage = "OK" And sRetData <> "" Then
                GoTo SUS_Ret
            Else
                If m_iCount < g_iLimit Then
                    m_iCount = m_iCount + 1
                Else
                    Exit Do
                End If
            End If
        Loop

        g_strErrMessage = "Timeout"
        ModbusDCH_ASCII_Ctrl = ""
        Exit Function
SUS_Ret:
        ' Takes 4 × iRegisterCount characters from position 7 of the 14-character reply text. Mid
        ' returns only what is there when that runs past the end.
        ModbusDCH_ASCII_Ctrl = Mid(sRetData, 7, 4 * iRegisterCount)
    End Function
    ''' <summary>
    ''' Sends a caller-built body under an action name, in one attempt with no retry. It returns the
    ''' reply without the colon, LRC or CR LF.
    ''' </summary>
    Public Function ModbusSelf_ASCII_Ctrl(ByVal sAction As String, ByVal sData As String) As String
        Dim sSendData As String
        Dim iRetDataLen As Integer
        Dim iTxDataLen As Integer
        Dim sRetData As String
        Dim sLRC As String

        ' sData must already hold the station, function and fields as hex text; only the LRC and
        ' the framing are added here.
        sLRC = LRC(sData)

        sSendData = ":" & sData & sLRC & vbCrLf
        iTxDataLen = Len(sData)

        g_flgForcedLeave = False

        ' The action sets the expected reply length and a timeout. An action not listed leaves
        ' iRetDataLen at 0 and g_iTimeout unchanged.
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

        ' For "self", the transceiver calls Wait(250) and keeps the g_iTimeout chosen above,
        ' unless g_flgSignalFromController makes it recompute the value from txtTimeout.
        sRetData = BinaryMode_Transceiver("self", sSendData, iRetDataLen)
        If g_strErrMessage = "Stop polling" Or g_strErrMessage = "Timeout" Then
            ModbusSelf_ASCII_Ctrl = ""
            Exit Function
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
            ModbusSelf_ASCII_Ctrl = ""
            Exit Function
        End If

        ' Catches the remaining failures, such as "LRC Error" or an exception reply, which leave
        ' g_strErrMessage set but return "".
        If sRetData = "" Then
            ModbusSelf_ASCII_Ctrl = ""
            Exit Function
        End If

        ' The transceiver leaves the LRC pair at the end, so two more characters are dropped here.
        ModbusSelf_ASCII_Ctrl = Mid$(sRetData, 1, Len(sRetData) - 2)
    End Function


    ''' <summary>
    ''' Returns an empty string without touching the serial port or g_strErrMessage.
    ''' </summary>
    Public Function Modbus11H_Report_SlaveID(ByVal station As Integer, ByVal DelayT As Integer) As String
        Modbus11H_Report_SlaveID = ""
    End Function
    ''' <summary>
    ''' Sends one frame and reads whatever has arrived after a fixed wait; there is one read and no
    ''' polling. It returns the reply without ':' and CR LF but with the LRC, or "" with
    ''' g_strErrMessage giving the reason. Most failures also add a line to ErrMsg.log, tagged by an
    ''' ASC code.
    ''' </summary>
    Private Function BinaryMode_Transceiver(ByVal sFunCode As String, ByVal sTx As String, ByVal iRetDataLen As Integer, Optional ByVal flgFromAll As Boolean = False) As String
        Dim b() As Byte
        Dim i As Integer
        Dim iLen As Integer
        Dim sStream As String
        Dim sData As String
        Dim curTickCount As Long
        Dim ErrCode As Integer
        Dim iExcCode As Integer
        Dim lastTickCount As Long
        Dim errMsgStream As String
        Dim ex As Exception
        Dim tx As String
        Dim sRet_Code As String

        ' End stops the whole process at once; it is checked both before sending and after the
        ' wait.
        If g_flgEnd = True Then
            End
        End If

        ErrCode = 0
        sStream = ""
        ' Both buffers are cleared before writing, so a late reply from an earlier request cannot
        ' be counted with this one by the single byte-count read.
        Try
            'send command
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
            frmMain.SerialPort1.Write(sTx)
            ' Time is taken in milliseconds after the write; the blocking wait that follows counts
            ' toward the elapsed time measured after the read.
            lastTickCount = Int(Now().Ticks / TimeSpan.TicksPerMillisecond)
            '[2010/10/19]
            Modbus_Delay(Delay(frmMain.SerialPort1.BaudRate) * (m_iCount + 2) + 20)
        Catch ex
            ' Any exception from the clear, the write or the wait is reported as a disconnected
            ' port.
            g_strErrMessage = "COM" & g_iCOMPort & " is disconnected"
            errMsgStream = Now & " " & g_iLogNumber & ", " & m_iCount & ", ASC-01, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sStream & vbCrLf
            ' Each log line holds the time, g_iLogNumber, m_iCount, an ASC tag, the baud rate, the
            ' function, the message, the sent frame and the bytes received so far.
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", errMsgStream, True, System.Text.Encoding.Default)
            BinaryMode_Transceiver = ""
            Exit Function
        End Try

        ' This only sets the window used in the length check below; the read itself does not wait
        ' any longer.
        If g_flgSignalFromController = True Then
            g_iTimeout = CInt(CDbl(frmMain.txtTimeout.Text) + 120)
        Else
            If sFunCode = "self" Then
                Wait(250)
            Else
                If iRetDataLen > 100 Then
                    g_iTimeout = 3000
                Else
                    g_iTimeout = CInt(frmMain.txtTimeout.Text)
                End If
            End If
        End If

        ' Processes pending window messages during a search; the stop flags below are read after
        ' this.
        If g_isInSearching = True Then Application.DoEvents()

        If g_flgEnd = True Then
            End
        End If

        ' The cancel checks run after the request has been sent, so the device may still answer;
        ' the next call's DiscardInBuffer drops that reply.
        If g_flgForcedLeave = True Then
            g_strErrMessage = "Stop polling"
            ' This cancel is logged only when g_iLogNumber is positive; the command-press cancel
            ' just below is never logged.
            If g_iLogNumber > 0 Then
                errMsgStream = Now & " " & g_iLogNumber & ", " & m_iCount & ",  ASC-02, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sStream & vbCrLf
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", errMsgStream, True, System.Text.Encoding.Default)
            End If
            BinaryMode_Transceiver = ""
            Exit Function
        End If

        If g_iSignalFrom = 1 And g_flgCmdPressing Then
            g_strErrMessage = "Stop polling"
            BinaryMode_Transceiver = ""
            Exit Function
        End If

        If g_iSignalFrom = eSignalFrom.eSearchCancel And g_isInSearching = False Then
            g_strErrMessage = "Stop polling"
            errMsgStream = Now & " " & g_iLogNumber & ", " & m_iCount & ",  ASC-04, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sStream & vbCrLf
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", errMsgStream, True, System.Text.Encoding.Default)
            BinaryMode_Transceiver = ""
            Exit Function
        End If

        ' Only the coil and register reads pass flgFromAll, so only they are cancelled when
        ' all-station polling stops.
        If g_flgPollingAll = False And flgFromAll = True Then
            g_strErrMessage = "Stop polling"
            errMsgStream = Now & " " & g_iLogNumber & ", " & m_iCount & ",  ASC-05, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sStream & vbCrLf
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", errMsgStream, True, System.Text.Encoding.Default)
            BinaryMode_Transceiver = ""
            Exit Function
        End If

        If g_flgStopQuerying = True Then
            g_strErrMessage = "Stop polling"
            errMsgStream = Now & " " & g_iLogNumber & ", " & m_iCount & ",  ASC-06, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sStream & vbCrLf
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", errMsgStream, True, System.Text.Encoding.Default)
            BinaryMode_Transceiver = ""
            Exit Function
        End If

        'Get response
        Try
            ' With nothing received, iLen is 0 and the ReDim makes an empty array, so the loop
            ' below adds nothing.
            iLen = frmMain.SerialPort1.BytesToRead
            ReDim b(iLen - 1)
            sData = frmMain.SerialPort1.Read(b, 0, iLen)

            curTickCount = Int(Now().Ticks / TimeSpan.TicksPerMillisecond)
        Catch ex
            g_strErrMessage = "COM" & g_iCOMPort & " is disconnected"
            errMsgStream = Now & " " & g_iLogNumber & ", " & m_iCount & ",  ASC-07, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sStream & vbCrLf
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", errMsgStream, True, System.Text.Encoding.Default)
            BinaryMode_Transceiver = ""
            Exit Function
        End Try

        ' ErrCode starts at 0 and becomes the number of bytes read, which is what the length rule
        ' tests.
        ErrCode = ErrCode + iLen
        For i = 0 To iLen - 1
            ' Each byte becomes one character, so the reply is handled as the ASCII text the
            ' device sent.
            sStream = sStream & Chr(b(i))
        Next
        ' The reply is accepted only when the byte count read equals iRetDataLen exactly, counting
        ' ':' and CR LF, or when it is an 11-char exception reply. Any other length never passes.
        If ErrCode = iRetDataLen Or (ErrCode = 11 And Val("&H" & Mid$(sStream, 4, 2)) = Val("&H" & sFunCode) + Val("&H" & "80")) Then
            'ok!!
        Else
            ' Inside the timeout window (e.g. g_iTimeout 500 on retry 1 gives 510 ms) and before
            ' the fourth retry, this returns "" with g_strErrMessage set to Timeout, unlogged.
            ' Callers see the empty reply and retry. From m_iCount = 3 on, a short reply is always
            ' logged as Timeout.
            If curTickCount - lastTickCount < g_iTimeout + m_iCount * 10 And m_iCount < 3 Then
                g_strErrMessage = "Timeout"
                BinaryMode_Transceiver = ""
                Exit Function
            Else
                g_strErrMessage = "Timeout"
                errMsgStream = Now & " " & g_iLogNumber & ", " & m_iCount & ",  ASC-08, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sStream & vbCrLf
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", errMsgStream, True, System.Text.Encoding.Default)
                BinaryMode_Transceiver = ""
                Exit Function
            End If
        End If

        'error code
        sRet_Code = Mid$(sStream, 4, 2)
        ' Characters 4–5 are the function code, after ':' and the two-character address.
        If Len(sStream) > 0 Then

            ' Val reads the hex digits before the trailing "H", so "03H" gives 3 and an exception
            ' reply carries 0x83.
            If Val("&H" & sRet_Code) = Val("&H" & sFunCode) + Val("&H" & "80") Then
                ' The exception code is the pair right after the function code.
                iExcCode = CInt(Val("&H" & Mid$(sStream, 6, 2)))
                If iExcCode = 1 Then
                    g_strErrMessage = "Illegal Function - " & sFunCode
                ElseIf iExcCode = 2 Then
                    g_strErrMessage = "Illegal Data Address"
                ElseIf iExcCode = 3 Then
                    g_strErrMessage = "Illegal Data Value"
                ElseIf iExcCode = 4 Then
                    g_strErrMessage = "Slave Device Failure"
                ElseIf iExcCode = 5 Then
                    g_strErrMessage = "Acknowlegge"
                ElseIf iExcCode = 6 Then
                    g_strErrMessage = "Slave Device Busy"
                ElseIf iExcCode = 7 Then
                    g_strErrMessage = "Negative Acknowledge"
                ElseIf iExcCode = 8 Then
                    g_strErrMessage = "Memory Parity Error"
                ElseIf iExcCode = 9 Then
                    g_strErrMessage = "Undefined"
                ElseIf iExcCode = 10 Then
                    g_strErrMessage = "Gateway Path Unavailable"
                ElseIf iExcCode = 11 Then
                    g_strErrMessage = "Gateway Target Device Failed To Respond"
                End If
                ' A code outside 1–11 leaves g_strErrMessage as it was on entry, yet the reply is
                ' still logged and rejected.
                errMsgStream = Now & " " & g_iLogNumber & ", " & m_iCount & ",  ASC-09, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sStream & vbCrLf
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", errMsgStream, True, System.Text.Encoding.Default)
                BinaryMode_Transceiver = ""
                Exit Function
            Else
                ' A stream this short cannot hold an address, function and LRC; it is treated as a
                ' timeout.
                If Len(sStream) < 6 Then
                    g_strErrMessage = "Timeout"
                    errMsgStream = Now & " " & g_iLogNumber & ", " & m_iCount & ",  ASC-0A, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sStream & vbCrLf
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", errMsgStream, True, System.Text.Encoding.Default)
                    BinaryMode_Transceiver = ""
                    Exit Function
                End If
                'LRC
                sData = Mid$(sStream, 2, Len(sStream) - 5)
                ' The LRC covers everything between ':' and the last four characters, the LRC pair
                ' and CR LF. In a 15-character reply, characters 2–11 are checked against 12–13.
                tx = LRC(sData)

                ' The comparison is textual, so the device's LRC must use upper-case hex digits,
                ' as LRC produces.
                If tx <> Mid$(sStream, Len(sStream) - 3, 2) Then
                    g_strErrMessage = "LRC Error"
                    errMsgStream = Now & " " & g_iLogNumber & ", " & m_iCount & ",  ASC-0B, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sStream & vbCrLf
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", errMsgStream, True, System.Text.Encoding.Default)
                    BinaryMode_Transceiver = ""
                    Exit Function
                End If
            End If
        Else
            ' Reached only when nothing arrived but the length rule still passed, as with an
            ' expected length of 0.
            If Len(sStream) = 0 Then
                g_strErrMessage = "Timeout"
                errMsgStream = Now & " " & g_iLogNumber & ", " & m_iCount & ",  ASC-0C, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sStream & vbCrLf
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", errMsgStream, True, System.Text.Encoding.Default)
                BinaryMode_Transceiver = ""
                Exit Function
            End If
        End If
        g_strErrMessage = "OK"
        ' Drops the leading ':' and the trailing CR LF: ":010302000AF0" plus CR LF becomes
        ' "010302000AF0", with the LRC still at the end.
        BinaryMode_Transceiver = Mid$(sStream, 2, Len(sStream) - 3)
    End Function
    ''' <summary>
    ''' Blocks the calling thread in a busy loop on the system clock, processing no messages, until
    ''' more than Tmsec milliseconds have passed.
    ''' </summary>
    Private Sub Modbus_Delay(ByVal Tmsec As Integer)
        Dim curTickCount, lastTickCount As Long
        lastTickCount = Int(Now.Ticks / TimeSpan.TicksPerMillisecond)
        Do While (1)
            curTickCount = Int(Now().Ticks / TimeSpan.TicksPerMillisecond)
            ' The test is strictly greater, so Tmsec = 0 still waits until the millisecond count
            ' changes.
            If curTickCount - lastTickCount > Tmsec Then Exit Do
        Loop
    End Sub
End Module
