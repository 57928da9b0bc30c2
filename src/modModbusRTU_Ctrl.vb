' Builds Modbus RTU request frames as hex text, appends a CRC16 computed from two lookup tables,
' and exchanges them over frmMain.SerialPort1 through BinaryMode_Transceiver. The transceiver
' turns the text into bytes, writes it, waits, reads whatever has arrived, and checks the reply's
' length, exception code and CRC. Most public wrappers encode station, address and count fields
' for a single function code, work out the expected reply size, and cut the data field out of the
' returned hex text. Failures return "" and leave the reason in g_strErrMessage ("Timeout", "Stop
' polling", a disconnect or exception message), which is "OK" on success. The module field
' m_iCount counts attempts: the looping wrappers reset it and raise it per retry up to g_iLimit,
' and the transceiver uses it to stretch its wait and time limit, while flags such as
' g_flgForcedLeave, g_flgStopQuerying and g_flgEnd are checked around the write to abandon an
' exchange.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Imports System.Threading
Imports Microsoft.VisualBasic

Module modModbusRTU_Ctrl

#Region "./Modebus_RTU_Ctrl.vb"

    'Modbus_RTU Controller
    '20130201

    '20130107 Add and Modify from Controller_XXX.vb

    '20130228 Add Modbus$06_RTU_Ctrl for Start Flash Writing
    Dim m_iCount As Integer '20130312

#Region "Modbus Common Call"
    '*********************************************************************
    'Def: CRC16
    '    Desc: Cal CRC16 & return CRC16 string
    '    Note: CRC initialization value $FFFF
    '          ModBus protocol use low High. EX: 0102 is 0201
    '  Int: bit_Rate, CountBit, CRC_Rear, Data_First, Data_Rear, Data_Index, Data_Value, i
    '  Lon: CRC_First
    '  Str: CRC_RearTable, CRC_FirstTable
    '  XRef: modModbusRTU_Ctrl
    '  Dtd: 20130522
    '*********************************************************************
    Private Function CRC16(ByVal dataStr As String) As String
        ' CRC16 takes hex text at two characters per byte and keeps the running CRC as two
        ' byte-wide halves, CRC_First and CRC_Rear. Each input byte updates both halves with one
        ' lookup in each of the two 256-entry tables.
        Dim CountBit As Int32
        Dim CRC_First As Int64
        Dim CRC_Rear As Int32
        Dim bit_Rate As Int32 '1Byte=bit_Rate*Hex


        ' The entry read at Data_Index is XORed into the old CRC_Rear to form the new CRC_First.
        ' The table has 256 entries, so any index from 0 to 255 is in range.
        Dim CRC_FirstTable As String() = {"00", "C1", "81", "40", "01", "C0", "80", "41", "01", "C0", "80", "41", "00", "C1", "81", "40", _
                "01", "C0", "80", "41", "00", "C1", "81", "40", "00", "C1", "81", "40", "01", "C0", "80", "41", _
                "01", "C0", "80", "41", "00", "C1", "81", "40", "00", "C1", "81", "40", "01", "C0", "80", "41", _
                "00", "C1", "81", "40", "01", "C0", "80", "41", "01", "C0", "80", "41", "00", "C1", "81", "40", _
                "01", "C0", "80", "41", "00", "C1", "81", "40", "00", "C1", "81", "40", "01", "C0", "80", "41", _
                "00", "C1", "81", "40", "01", "C0", "80", "41", "01", "C0", "80", "41", "00", "C1", "81", "40", _
                "00", "C1", "81", "40", "01", "C0", "80", "41", "01", "C0", "80", "41", "00", "C1", "81", "40", _
                "01", "C0", "80", "41", "00", "C1", "81", "40", "00", "C1", "81", "40", "01", "C0", "80", "41", _
                "01", "C0", "80", "41", "00", "C1", "81", "40", "00", "C1", "81", "40", "01", "C0", "80", "41", _
                "00", "C1", "81", "40", "01", "C0", "80", "41", "01", "C0", "80", "41", "00", "C1", "81", "40", _
                "00", "C1", "81", "40", "01", "C0", "80", "41", "01", "C0", "80", "41", "00", "C1", "81", "40", _
                "01", "C0", "80", "41", "00", "C1", "81", "40", "00", "C1", "81", "40", "01", "C0", "80", "41", _
                "00", "C1", "81", "40", "01", "C0", "80", "41", "01", "C0", "80", "41", "00", "C1", "81", "40", _
                "01", "C0", "80", "41", "00", "C1", "81", "40", "00", "C1", "81", "40", "01", "C0", "80", "41", _
                "01", "C0", "80", "41", "00", "C1", "81", "40", "00", "C1", "81", "40", "01", "C0", "80", "41", _
                "00", "C1", "81", "40", "01", "C0", "80", "41", "01", "C0", "80", "41", "00", "C1", "81", "40" _
                }
        ' The entry at Data_Index becomes the new CRC_Rear directly, without mixing in any earlier
        ' CRC state.
        Dim CRC_RearTable As String() = {"00", "C0", "C1", "01", "C3", "03", "02", "C2", "C6", "06", "07", "C7", "05", "C5", "C4", "04", _
                 "CC", "0C", "0D", "CD", "0F", "CF", "CE", "0E", "0A", "CA", "CB", "0B", "C9", "09", "08", "C8", _
                 "D8", "18", "19", "D9", "1B", "DB", "DA", "1A", "1E", "DE", "DF", "1F", "DD", "1D", "1C", "DC", _
                 "14", "D4", "D5", "15", "D7", "17", "16", "D6", "D2", "12", "13", "D3", "11", "D1", "D0", "10", _
                 "F0", "30", "31", "F1", "33", "F3", "F2", "32", "36", "F6", "F7", "37", "F5", "35", "34", "F4", _
                 "3C", "FC", "FD", "3D", "FF", "3F", "3E", "FE", "FA", "3A", "3B", "FB", "39", "F9", "F8", "38", _
                 "28", "E8", "E9", "29", "EB", "2B", "2A", "EA", "EE", "2E", "2F", "EF", "2D", "ED", "EC", "2C", _
                 "E4", "24", "25", "E5", "27", "E7", "E6", "26", "22", "E2", "E3", "23", "E1", "21", "20", "E0", _
                 "A0", "60", "61", "A1", "63", "A3", "A2", "62", "66", "A6", "A7", "67", "A5", "65", "64", "A4", _
                 "6C", "AC", "AD", "6D", "AF", "6F", "6E", "AE", "AA", "6A", "6B", "AB", "69", "A9", "A8", "68", _
                 "78", "B8", "B9", "79", "BB", "7B", "7A", "BA", "BE", "7E", "7F", "BF", "7D", "BD", "BC", "7C", _
                 "B4", "74", "75", "B5", "77", "B7", "B6", "76", "72", "B2", "B3", "73", "B1", "71", "70", "B0", _
                 "50", "90", "91", "51", "93", "53", "52", "92", "96", "56", "57", "97", "55", "95", "94", "54", _
                 "9C", "5C", "5D", "9D", "5F", "9F", "9E", "5E", "5A", "9A", "9B", "5B", "99", "59", "58", "98", _
                 "88", "48", "49", "89", "4B", "8B", "8A", "4A", "4E", "8E", "8F", "4F", "8D", "4D", "4C", "8C", _
                 "44", "84", "85", "45", "87", "47", "46", "86", "82", "42", "43", "83", "41", "81", "80", "40"}

        ' Both halves start at &HFF. With no input bytes the loop below is skipped and the result
        ' is "FFFF".
        CRC_First = &HFF : CRC_Rear = &HFF
        bit_Rate = 2
        ' The byte count is the number of characters divided by 2. For example, the 12-character
        ' request "01030000000A" gives 6 bytes.
        CountBit = Microsoft.VisualBasic.Len(dataStr) / bit_Rate


        Dim i As Integer
        Dim Data_Value As Integer
        Dim Data_First As Integer
        Dim Data_Rear As Integer
        Dim Data_Index As Integer
        For i = 0 To CountBit - 1 Step 1
            Data_Value = Val("&h" & Mid(dataStr, 1 + i * bit_Rate, 2))
            ' Both operands are at most 255, so the index stays inside the tables. For example,
            ' with CRC_First still &HFF and a first byte "01", Data_Index = &HFF Xor &H01 = &HFE,
            ' which is entry 254.
            Data_Index = CRC_First Xor Data_Value
            Data_First = CRC_Rear Xor Val("&h" & CRC_FirstTable(Data_Index))
            Data_Rear = Val("&h" & CRC_RearTable(Data_Index))
            CRC_First = Data_First
            CRC_Rear = Data_Rear
        Next


        ' CRC_First is emitted before CRC_Rear, each padded to two uppercase hex digits, and
        ' callers append these four characters straight after the frame. The uppercase form
        ' matters because BinaryMode_Transceiver compares it as text with the CRC it received.
        Return Microsoft.VisualBasic.Right("00" & Hex(CRC_First Mod 256), bit_Rate) & Microsoft.VisualBasic.Right("00" & Hex(CRC_Rear), bit_Rate)
    End Function

    ''' <summary>
    ''' Reads iCoilCount coils from iStation with function 01. For example, station 1, coil 0 and 10
    ''' coils give "01010000000A" plus CRC. It returns only the coil-data hex, or "" with
    ''' g_strErrMessage set, and retries up to g_iLimit more times while g_flgRedo is True.
    ''' </summary>
    Public Function Modbus01H_RTU_Ctrl(ByVal iStation As Integer, ByVal iStartCoil As Integer, ByVal iCoilCount As Integer, Optional ByVal flgFromAll As Boolean = False) As String
        '[Rx]1+1+1+ 軟 8*((N + 7)\ 8)+2 = 5+(N+7)\8
        Dim sStation As String
        Dim sStartCoil As String
        Dim sCoilCount As String
        Dim sFunCode As String

        Dim sTx, sCRC16, sTxCRC16 As String
        Dim iTxLen As Integer
        Dim iRetDataLen As Integer '20130808
        ' The station is two hex digits and the address and count four, left-padded with zeros.
        ' Right keeps only the last digits, so values above &HFF or &HFFFF lose their high digits.
        sStation = Microsoft.VisualBasic.Right("0" & (Hex(iStation)), 2)

        sStartCoil = Microsoft.VisualBasic.Right("000" & (Hex(iStartCoil)), 4)

        sCoilCount = Microsoft.VisualBasic.Right("000" & (Hex(iCoilCount)), 4)
        sFunCode = "01"

        sTx = sStation & sFunCode & sStartCoil & sCoilCount
        sCRC16 = CRC16(sTx)
        sTxCRC16 = sTx & sCRC16
        iTxLen = Microsoft.VisualBasic.Len(sTxCRC16) / 2
        ' This is the expected reply size in bytes. BinaryMode_Transceiver treats any other byte
        ' count as a short reply, unless it is a 5-byte exception reply.
        iRetDataLen = 5 + Ceil(iCoilCount, 8)
        Dim sRx As String
        ' Cleared before the first attempt, because BinaryMode_Transceiver abandons the exchange
        ' with "Stop polling" whenever this flag is True.
        g_flgForcedLeave = False
        ' BinaryMode_Transceiver also reads m_iCount to lengthen its post-write wait and its time
        ' limit on each retry, so it has to be reset here before the loop.
        m_iCount = 0
        Do
            sRx = BinaryMode_Transceiver("01H", sTxCRC16, iRetDataLen, flgFromAll)
            ' Stop and disconnect results end the loop at once instead of counting as failed
            ' attempts.
            If g_strErrMessage = "Stop polling" Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_iSignalFrom = 1 And g_flgCmdPressing = True Then
                g_strErrMessage = "Stop polling"
                g_flgForcedLeave = True
                Return ""
            End If
            ' Skips six hex characters (station, function code and byte count) and then takes two
            ' characters per data byte. For example, 10 coils give (10+7)\8 = 2 bytes, which is 4
            ' characters from position 7.
            If g_strErrMessage = "OK" And sRx <> "" Then Return Mid(sRx, 7, ((iCoilCount + 7) \ 8) * 2) '20130808 Mod
            ' With g_iLimit 2 this allows attempts at m_iCount 0, 1 and 2 before giving up. If
            ' g_flgRedo is False, only one attempt is made.
            If m_iCount >= g_iLimit Or g_flgRedo = False Then Exit Do
            m_iCount = m_iCount + 1
        Loop
        ' Reached only when the attempts run out. The result is reported as "Timeout" whatever the
        ' last failure was, whether a CRC error, an exception or a short reply.
        g_flgForcedLeave = True
        g_strErrMessage = "Timeout"
        Return ""
    End Function


    ''' <summary>
    ''' Sends one function 02 request with no retry loop. It does not reset m_iCount or
    ''' g_flgForcedLeave, so the transceiver uses whatever values earlier calls left.
    ''' </summary>
    Public Function Modbus02H_RTU_Ctrl(ByVal iStation As Integer, ByVal sStartCoil As String, ByVal iCoilCount As Integer) As String
        '[Rx]1+1+1+ 軟(N + 7) \ 8 + 2 = 5+(N+7)\8
        Dim sStation As String
        Dim sCoilCount As String
        Dim sFunCode As String

        Dim sTx, sCRC16, sTxCRC16 As String
        Dim iTxLen As Integer
        Dim iRetDataLen As Integer '20130808
        sStation = Microsoft.VisualBasic.Right("0" & (Hex(iStation)), 2)
        ' sStartCoil arrives as a string and is passed to Hex, which converts it as a decimal
        ' number. For example, "16" becomes "0010".
        sStartCoil = Microsoft.VisualBasic.Right("000" & (Hex(sStartCoil)), 4)
        sCoilCount = Microsoft.VisualBasic.Right("000" & (Hex(iCoilCount)), 4)
        sFunCode = "02"

        sTx = sStation & sFunCode & sStartCoil & sCoilCount
        sCRC16 = CRC16(sTx)
        sTxCRC16 = sTx & sCRC16
        iTxLen = Microsoft.VisualBasic.Len(sTxCRC16) / 2
        iRetDataLen = 5 + Ceil(iCoilCount, 8)
        Dim sRx As String
        sRx = BinaryMode_Transceiver("02H", sTxCRC16, iRetDataLen)
        ' Unlike the looping wrappers, this one treats "Timeout" as a failure directly.
        If g_strErrMessage = "Stop polling" Or g_strErrMessage = "Timeout" Then
            Return ""
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
            Return ""
        ElseIf g_iSignalFrom = 1 And g_flgCmdPressing = True Then
            g_strErrMessage = "Stop polling"
            Return ""
        Else
            ' Other failures, such as a CRC error or an exception reply, leave sRx empty. Mid of
            ' an empty string is "", so the caller still gets "" in those cases.
            Return Mid(sRx, 7, ((iCoilCount + 7) \ 8) * 2) '20130808 Mod
        End If
    End Function

    ''' <summary>
    ''' Reads iRegisterCount holding registers with function 03, using the same retry scheme as
    ''' Modbus01H_RTU_Ctrl. flgFromAll lets the transceiver stop when polling of all stations is
    ''' switched off.
    ''' </summary>
    Public Function Modbus03H_RTU_Ctrl(ByVal iStation As Integer, ByVal iStartRegister As Integer, ByVal iRegisterCount As Integer, Optional ByVal flgFromAll As Boolean = False) As String
        '[Rx]1+1+1+ iRegisterCount*2+2= 5+iRegisterCount*2
        Dim sStation As String
        Dim sStartRegister As String
        Dim sRegisterCount As String
        Dim sFunCode As String

        Dim sTx, sCRC16, sTxCRC16 As String
        Dim iTxLen As Integer
        Dim iRetDataLen As Integer '20130808
        sStation = Microsoft.VisualBasic.Right("0" & (Hex(iStation)), 2)
        sStartRegister = Microsoft.VisualBasic.Right("000" & (Hex(iStartRegister)), 4)
        sRegisterCount = Microsoft.VisualBasic.Right("000" & (Hex(iRegisterCount)), 4)
        sFunCode = "03"

        sTx = sStation & sFunCode & sStartRegister & sRegisterCount
        sCRC16 = CRC16(sTx)
        sTxCRC16 = sTx & sCRC16
        iTxLen = Microsoft.VisualBasic.Len(sTxCRC16) / 2 '20130808 Mod iTxLen + 2
        ' The reply holds three header bytes, two bytes per register and two CRC bytes. For
        ' example, 3 registers expect 11 bytes.
        iRetDataLen = 5 + iRegisterCount * 2
        Dim sRx As String
        g_flgForcedLeave = False
        m_iCount = 0
        Do
            sRx = BinaryMode_Transceiver("03H", sTxCRC16, iRetDataLen, flgFromAll)
            If g_strErrMessage = "Stop polling" Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_iSignalFrom = 1 And g_flgCmdPressing = True Then
                g_strErrMessage = "Stop polling"
                g_flgForcedLeave = True
                Return ""
            End If
            ' Takes four hex characters per register after the six-character header. For example,
            ' 3 registers return 12 characters from position 7.
            If g_strErrMessage = "OK" And sRx <> "" Then Return Mid(sRx, 7, 4 * iRegisterCount) '20130808 Mod
            If m_iCount >= g_iLimit Or g_flgRedo = False Then Exit Do
            m_iCount = m_iCount + 1
        Loop
        g_flgForcedLeave = True
        g_strErrMessage = "Timeout"
        Return ""
    End Function

    '20120321 Modify for AV Box
    Public Function Modbus05H_RTU_Ctrl(ByVal iStation As Integer, ByVal iContactCoil As Integer, ByVal sSetData As String) As String
        '[Tx]1+1+1+2+2+ 2 = 8
        '[Rx]1+1+1+2+2+ 2 = 8
        Dim sStation As String
        Dim sContactCoil As String
        Dim sFunCode As String

        Dim sTx, sCRC16, sTxCRC16 As String
        Dim iTxLen As Integer
        Dim iRetDataLen As Integer '20130808
        sStation = Microsoft.VisualBasic.Right("0" & (Hex(iStation)), 2)
        sContactCoil = Microsoft.VisualBasic.Right("000" & (Hex(iContactCoil)), 4)

        'sSetData input by AP
        sFunCode = "05"

        ' sSetData comes from the caller as hex and is followed by a fixed "00". A two-character
        ' value such as "FF" therefore gives a 6-byte body and, with the CRC, the 8-byte frame.
        sTx = sStation & sFunCode & sContactCoil & sSetData & "00"
        sCRC16 = CRC16(sTx)
        sTxCRC16 = sTx & sCRC16
        iTxLen = 8
        iRetDataLen = 8 '20130808 Add
        Dim sRx As String
        g_flgForcedLeave = False
        m_iCount = 0
        Do
            ' These retries ignore g_flgRedo and skip the button-press stop check that the read
            ' wrappers apply.
            sRx = BinaryMode_Transceiver("05H", sTxCRC16, iRetDataLen) '20130808 Mod iTxLen to iRetDataLen
            If g_strErrMessage = "Stop polling" Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
                g_flgForcedLeave = True
                Return ""
            End If
            ' Characters 9 to 12 are bytes 5 and 6 of the 8-byte reply, its value field.
            If g_strErrMessage = "OK" And sRx <> "" Then Return Mid(sRx, 9, 4) '20130808 Mod
            If m_iCount >= g_iLimit Then Exit Do
            m_iCount = m_iCount + 1
            ' Adds a pause between attempts that grows with the attempt number, on top of the wait
            ' inside BinaryMode_Transceiver. For example, with m_iCount 2 it is three times
            ' Delay(baud rate) plus 10 ms.
            Modbus_Delay((Delay(frmMain.SerialPort1.BaudRate) * (m_iCount + 1)) + 10)
        Loop
        g_flgForcedLeave = True
        g_strErrMessage = "Timeout"
        Return ""
    End Function

    '20130228 Add to 06H for Start Flash Writing
    Public Function Modbus06H_RTU_Ctrl(ByVal iStation As Integer, ByVal iStartRegister As Integer, ByVal sSetData As String, ByVal isAudio As Boolean) As String
        '[Tx]1+1+1+2+2+ 2 = 8
        '[Rx]1+1+1+2+2+ 2 = 8
        Dim sStation As String
        Dim sStartRegister As String
        Dim sFunCode As String

        Dim sTx, sCRC16, sTxCRC16 As String
        Dim iTxLen As Integer
        Dim iRetDataLen As Integer '20130808
        sStation = Microsoft.VisualBasic.Right("0" & (Hex(iStation)), 2)
        sStartRegister = Microsoft.VisualBasic.Right("000" & (Hex(iStartRegister)), 4)

        'sSetData input by AP
        sFunCode = "06"

        ' Non-audio values arrive as decimal text and are converted to four hex digits, so "1000"
        ' becomes "03E8". Audio values must already be four hex digits to make the 8-byte frame.
        If Not isAudio Then '20130915
            sSetData = Microsoft.VisualBasic.Right("000" & (Hex(sSetData)), 4)
        End If

        sTx = sStation & sFunCode & sStartRegister & sSetData
        sCRC16 = CRC16(sTx)
        sTxCRC16 = sTx & sCRC16
        iTxLen = 8
        iRetDataLen = 8 '20131106
        Dim sRx As String
        g_flgForcedLeave = False
        m_iCount = 0
        Do
            sRx = BinaryMode_Transceiver("06H", sTxCRC16, iRetDataLen) '20130808 mod iTxLen
            If g_strErrMessage = "Stop polling" Then
                g_flgForcedLeave = True
                Return ""
            ElseIf g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
                g_flgForcedLeave = True
                Return ""
            End If
            ' Parses the reply the same way as function 05: bytes 5 and 6 of the 8-byte reply.
            If g_strErrMessage = "OK" And sRx <> "" Then Return Mid(sRx, 9, 4) '20130808 Add
            If m_iCount >= g_iLimit Then Exit Do
            m_iCount = m_iCount + 1
            ' Uses the same growing pause between attempts as Modbus05H_RTU_Ctrl.
            Modbus_Delay((Delay(frmMain.SerialPort1.BaudRate) * (m_iCount + 1)) + 10)
        Loop
        g_flgForcedLeave = True
        g_strErrMessage = "Timeout"
        Return ""
    End Function

    '20130402
    '20130603 Mark for empty sub
    Public Function Modbus0FH_Force_MultiCoils(ByVal station As Integer, ByVal StartCoil As String, ByVal N As Integer, ByVal preset_data As String, ByVal DelayT As Integer) As String
        ' Returns "" for every input without sending a frame.
        Return ""
    End Function

    ''' <summary>
    ''' Writes iRegisterCount registers with function 10. sSetData must hold four hex characters per
    ''' register, because the count fields are computed from iRegisterCount, not from sSetData.
    ''' </summary>
    Public Function Modbus10H_RTU_Ctrl(ByVal iStation As Integer, ByVal sStartRegister As String, _
                ByVal iRegisterCount As Integer, ByVal sSetData As String) As String
        '[Tx]1+1+1+2+2+1+(2*N)+ 2 = 9+2N
        '[Rx]1+1+1+ 軟2+ 2 = 8
        Dim sStation As String
        Dim sRegisterCount As String
        Dim sBytesCount As String
        Dim sFunCode As String

        Dim sTx, sCRC16, sTxCRC16 As String
        Dim iTxLen As Integer
        Dim iRetDataLen As Integer '20130808
        sStation = Microsoft.VisualBasic.Right("0" & (Hex(iStation)), 2)
        sStartRegister = Microsoft.VisualBasic.Right("000" & (Hex(sStartRegister)), 4)
        sRegisterCount = Microsoft.VisualBasic.Right("000" & (Hex(iRegisterCount)), 4)
        ' The byte count is two per register, written as two hex digits. For example, 2 registers
        ' give the count "0002" and the byte count "04".
        sBytesCount = Microsoft.VisualBasic.Right("0" & (Hex(iRegisterCount * 2)), 2)
        'sSetData input by AP
        sFunCode = "10"

        sTx = sStation & sFunCode & sStartRegister & sRegisterCount & sBytesCount & sSetData
        sCRC16 = CRC16(sTx)
        sTxCRC16 = sTx & sCRC16
        iTxLen = Microsoft.VisualBasic.Len(sTxCRC16) / 2
        iRetDataLen = 8 '20130808 Add
        Dim sRx As String
        g_flgForcedLeave = False
        m_iCount = 0
        Do
            ' Unlike the 05 and 06 wrappers, these loops neither pause between attempts nor set
            ' g_flgForcedLeave when they return. They stop on g_iLimit only, not on g_flgRedo.
            sRx = BinaryMode_Transceiver("10H", sTxCRC16, iRetDataLen)
            If g_strErrMessage = "Stop polling" Then
                Return ""
            ElseIf g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
                Return ""
            End If
            ' Returns reply text starting after the first three bytes. The expected reply length
            ' stays fixed at 8 bytes whatever iRegisterCount is.
            If g_strErrMessage = "OK" And sRx <> "" Then Return Microsoft.VisualBasic.Mid(sRx, 7, 4 * iRegisterCount) '20130808 Add
            If m_iCount >= g_iLimit Then Exit Do
            m_iCount = m_iCount + 1
        Loop
        g_strErrMessage = "Timeout"
        Return ""
    End Function

    '20121231 Add the sub
    Public Function ModbusDCH_RTU_Ctrl(ByVal iStation As Integer, ByVal sStartRegister As String, _
                ByVal iRegisterCount As Integer, ByVal sSetData As String) As String
        '[Tx]1+1+1+2+2+1+(2*N)+ 2 = 9+2N
        '[Rx]1+1+1+ 軟2+ 2 = 8
        Dim sStation As String
        ' Uses the same frame layout and retry scheme as Modbus10H_RTU_Ctrl, with function code
        ' DC. The code is passed to the transceiver as "DCH".
        Dim sRegisterCount As String
        Dim sBytesCount As String
        Dim sFunCode As String

        Dim sTx, sCRC16, sTxCRC16 As String
        Dim iTxLen As Integer
        Dim iRetDataLen As Integer '20130808
        sStation = Microsoft.VisualBasic.Right("0" & (Hex(iStation)), 2)
        sStartRegister = Microsoft.VisualBasic.Right("000" & (Hex(sStartRegister)), 4)
        sRegisterCount = Microsoft.VisualBasic.Right("000" & (Hex(iRegisterCount)), 4)
        sBytesCount = Microsoft.VisualBasic.Right("0" & (Hex(iRegisterCount * 2)), 2)
        'sSetData input by AP
        sFunCode = "DC"

        sTx = sStation & sFunCode & sStartRegister & sRegisterCount & sBytesCount & sSetData
        sCRC16 = CRC16(sTx)
        sTxCRC16 = sTx & sCRC16
        iTxLen = Microsoft.VisualBasic.Len(sTxCRC16) / 2
        iRetDataLen = 8 '20130808 Add
        Dim sRx As String
        g_flgForcedLeave = False
        m_iCount = 0
        Do
            sRx = BinaryMode_Transceiver("DCH", sTxCRC16, iRetDataLen)
            If g_strErrMessage = "Stop polling" Then
                Return ""
            ElseIf g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
                Return ""
            End If
            If g_strErrMessage = "OK" And sRx <> "" Then Return Microsoft.VisualBasic.Mid(sRx, 7, 4 * iRegisterCount) '20130808 Add
            If m_iCount >= g_iLimit Then Exit Do
            m_iCount = m_iCount + 1
        Loop
        g_strErrMessage = "Timeout"
        Return ""
    End Function

    '20130301 Add for Audio2 Panel Online/Upload/Play/Download/Cycle/Record/Stop...Command
    Public Function ModbusSelf_RTU_Ctrl(ByVal sAction As String, ByVal sData As String) As String
        '20130402
        ' 自訂 Audio Ctrl sAction=AudioCmd , sData = 1byte action command

        'g_sAudioCMD : "ClearSection", "Online", "ClearVoice", "Record", "StopRecord", "Upload"

        '20130408-------------------------------------

        'g_sAudioCMD : "Play", "Cycle", "Stop", "Louder", "Softer", "HEX101", "HEX103"

        '20130611 Add ----------------------------
        Dim sCRC16 As String
        ' sData is a complete request in hex text except for the CRC, which is appended here. No
        ' station or function code is added.
        sCRC16 = CRC16(sData)
        Dim sTxData As String = sData & sCRC16
        Dim iDataLen As Integer
        Dim iRetDataLen As Integer

        iDataLen = Len(sData)
        g_flgForcedLeave = False
        '-------------------------------
        Select Case sAction
            Case "ClearSection"
                '    >>xx xx xx xx xx xx crc(16Bits)
                '    <<xx xx xx xx xx xx crc(16Bits)
                iRetDataLen = 6
                g_iTimeout = 2000 '20130423
            Case "ClearVoice", "Record", "StopRecord"
                iRetDataLen = 6
                g_iTimeout = 200 '20130423
            Case "Download"
                '    >>xx xx xx xx xx xx crc(16Bits)
                '    <<xx xx xx xx xx xx crc(16Bits)
                iRetDataLen = 8
                g_iTimeout = 500 '20130423
            Case "Upload"
                '    >>xx xx xx xx xx xx crc(16Bits)
                '    <<...(xxH in 64 bytesxx) xx xx crc(16Bits)
                iRetDataLen = 40
                g_iTimeout = 1000 '20130423
            Case "Play", "Cycle", "Stop", "Louder", "Softer"
                '    >xx xx xx xx xx xx xx xx crc(16Bits)
                '    <xx xx xx xx xx xx xx xx crc(16Bits)
                iRetDataLen = 8
                g_iTimeout = 100 '20130423
        End Select
        '-----------

        Dim sRx As String
        ' Sent once, with no retry loop and without resetting m_iCount.
        sRx = BinaryMode_Transceiver("self", sTxData, iRetDataLen)
        If g_strErrMessage = "Stop polling" Or g_strErrMessage = "Timeout" Then
            Return ""
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " is disconnected" Then
            Return ""
        ElseIf sRx = "" Then

            Return ""
        End If
        ' Strips the four CRC characters and returns the rest of the reply, header bytes included.
        ' The transceiver has already rejected replies shorter than three bytes, so the length
        ' here is never negative.
        Return Mid(sRx, 1, Len(sRx) - 4)
    End Function
    '20130408 End---------------
    '-------------------------------------

    '20130315
    Public Function Modbus11H_Report_SlaveID(ByVal station As Integer, ByVal DelayT As Integer) As String

        '>> xx 11  crc
        '<< xx 11 ST(1Byte)
        Return ""
    End Function

    '20130725 Modify sTx format from ASCII to Binary text for CRC16 and Function Interface
    '20131108 Audio01 PlayMode Change consider iRetDataLen
    Private Function BinaryMode_Transceiver(ByVal sFunCode As String, ByVal sTx As String, ByVal iRetDataLen As Integer, Optional ByVal flgFromAll As Boolean = False) As String
        ' End shuts down the whole application at once when g_flgEnd is set, before anything is
        ' sent.
        If g_flgEnd Then End '20131004 add
        Dim iTxBufSize As Integer = 0 '20130312
        Dim iRxBufSize As Integer
        Dim sRxCRC16, sRxCRC16Cal As String
        Dim bRx() As Byte
        Dim bTx() As Byte '20130624
        Dim dblTimeMin, dblTimeMax As Long
        Dim iDelayT As Integer
        Dim sCombineErrMsg As String
        Dim lngTxLen As Long '20130624 Modify from Byte to Long

        sRxCRC16 = "" '20130109

        'convert ASCII to Binary
        Dim i As Integer
        Dim iCountBit As Integer
        iCountBit = Len(sTx)
        ' Uses two hex characters per byte. For example, a 16-character frame with CRC becomes 8
        ' bytes, sent in one Write.
        lngTxLen = iCountBit / 2 '20130624
        ReDim bTx(lngTxLen - 1)
        For i = 0 To lngTxLen - 1 '20130624
            bTx(i) = CByte(Val("&H" & Mid(sTx, i * 2 + 1, 2))) '20130624
        Next

        Try '20130104 '20130202 Add to before TX
            ' Both buffers are emptied first so that leftover bytes from an earlier exchange are
            ' not counted as part of this reply.
            frmMain.SerialPort1.DiscardInBuffer() '20130202
            frmMain.SerialPort1.DiscardOutBuffer() '20130510 '20130202

            frmMain.SerialPort1.Write(bTx, 0, lngTxLen) '20130624 iCountBit to lngTxLen

            ' Records the start time in milliseconds (Ticks are 100 ns, hence /10000). It is
            ' compared later with the time taken after the read.
            dblTimeMin = Microsoft.VisualBasic.Int(Now.Ticks / 10000) '20130708
            ' The thread blocks for this whole wait, and BytesToRead is sampled only once
            ' afterwards, so the reply must arrive within it. The wait grows per retry; for
            ' example, m_iCount 2 gives 3 × Delay(baud rate) + 10 ms.
            iDelayT = (Delay(frmMain.SerialPort1.BaudRate) * (m_iCount + 1)) + 10 '20130718 Mod +10
            Modbus_Delay(iDelayT) '20130107 Add Delay Function Monitor
        Catch ex As Exception
            ' Any failure to discard, write or wait is reported as a disconnected port. It is
            ' logged as RTU-01 to ErrMsg.log in the application's startup folder.
            g_strErrMessage = "COM" & g_iCOMPort & " is disconnected"
            sCombineErrMsg = Now & VB.Space(1) & g_iLogNumber & ", " & m_iCount & ", " & "RTU-01, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRxCRC16 & vbCrLf
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sCombineErrMsg, True, System.Text.Encoding.Default)
            Return ""
        End Try

        ' g_iTimeout is only compared with the measured write-to-read time further down and does
        ' not lengthen the wait itself. The controller path adds 120 to the text-box value.
        If g_flgSignalFromController = True Then '20130803
            g_iTimeout = CDbl(WindowsApplication1.frmMain.txtTimeout.Text) + 120 '20130624 +120 because + Delay(frmMain.SerialPort1.BaudRate) less than 20 ms
        ElseIf sFunCode = "self" Then '20130304 Add else if for Stop command
            ' For "self", g_iTimeout keeps the value ModbusSelf_RTU_Ctrl set, and an extra
            ' Wait(250) runs before reading.
            Wait(250)
        Else
            ' Replies longer than 100 bytes get a fixed limit of 3000 instead of the text-box
            ' value.
            If iRetDataLen > 100 Then '20130606 change Waveform 0020 8192x2+~
                g_iTimeout = 3000 '20130802
            Else
                g_iTimeout = WindowsApplication1.frmMain.txtTimeout.Text
            End If
        End If
        If g_isInSearching Then '20130813
            ' Lets the UI process pending events before the stop flags below are checked.
            Application.DoEvents()
        End If

        If g_flgEnd Then End '20131004 add
        ' The stop requests are checked in this order after the wait. Each sets "Stop polling" and
        ' returns "" without reading. Only the button-press case skips logging, and the
        ' forced-leave case logs only when g_iLogNumber is positive.
        If g_flgForcedLeave Then '20130107
            g_strErrMessage = "Stop polling" '20130119
            If g_iLogNumber > 0 Then '20130409
                sCombineErrMsg = Now & VB.Space(1) & g_iLogNumber & ", " & m_iCount & ",  RTU-02, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRxCRC16 & vbCrLf
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sCombineErrMsg, True, System.Text.Encoding.Default)
            End If
            BinaryMode_Transceiver = ""
        ElseIf g_iSignalFrom = 1 And g_flgCmdPressing = True Then '20130524 add the condition code
            g_strErrMessage = "Stop polling" '20130703

            BinaryMode_Transceiver = ""
        ElseIf g_iSignalFrom = eSignalFrom.eSearchCancel And g_isInSearching = False Then '20130819
            g_strErrMessage = "Stop polling" '20130819
            sCombineErrMsg = Now & VB.Space(1) & g_iLogNumber & ", " & m_iCount & ",  RTU-04, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRxCRC16 & vbCrLf
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sCombineErrMsg, True, System.Text.Encoding.Default)
            BinaryMode_Transceiver = "" '20130819

        ElseIf g_flgPollingAll = False And flgFromAll = True Then '20130624 Add the condition code
            g_strErrMessage = "Stop polling" '20130703
            sCombineErrMsg = Now & VB.Space(1) & g_iLogNumber & ", " & m_iCount & ",  RTU-05, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRxCRC16 & vbCrLf
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sCombineErrMsg, True, System.Text.Encoding.Default) '20130703
            BinaryMode_Transceiver = "" '20130703
        ElseIf g_flgStopQuerying Then
            g_strErrMessage = "Stop polling" '20130703
            sCombineErrMsg = Now & VB.Space(1) & g_iLogNumber & ", " & m_iCount & ",  RTU-06, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRxCRC16 & vbCrLf
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sCombineErrMsg, True, System.Text.Encoding.Default) '20130703
            BinaryMode_Transceiver = "" '20130703
        Else
            'Read SerialPort1
            Try '20130108 '20130202
                ' BytesToRead is taken once. If nothing has arrived, ReDim makes an empty array
                ' and the count read is 0.
                iRxBufSize = frmMain.SerialPort1.BytesToRead
                ReDim bRx(iRxBufSize - 1)
                sRxCRC16Cal = frmMain.SerialPort1.Read(bRx, 0, iRxBufSize)
                dblTimeMax = Microsoft.VisualBasic.Int(Now.Ticks / 10000) '20130604
            Catch ex As Exception
                g_strErrMessage = "COM" & g_iCOMPort & " is disconnected"
                sCombineErrMsg = Now & VB.Space(1) & g_iLogNumber & ", " & m_iCount & ",  RTU-07, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRxCRC16 & vbCrLf '20130802
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sCombineErrMsg, True, System.Text.Encoding.Default)
                Return ""
            End Try
            ' iTxBufSize starts at 0, so after this line it equals the number of bytes read.
            iTxBufSize = iTxBufSize + iRxBufSize '20130312
            For i = 0 To iRxBufSize - 1
                ' Each received byte becomes two uppercase hex characters, the same form that
                ' CRC16 and the callers use.
                sRxCRC16 = sRxCRC16 & Right("00" & Hex(bRx(i)), 2) '20130725
            Next
            ' A count other than iRetDataLen is accepted only as a 5-byte exception reply whose
            ' second byte is the function code plus &H80. For "03H", Val reads the hex digits up
            ' to the trailing H and gives 3, so &H83 is expected.
            If iTxBufSize <> iRetDataLen And Not (iTxBufSize = 5 And Val("&H" & Mid(sRxCRC16, 3, 2)) = Val("&H" & sFunCode) + Val("&H80")) Then '20130312 Mod
                ' Below the time limit and before the fourth attempt, a short reply sets
                ' g_strErrMessage to "Timeout" and returns "", and the caller retries. The limit grows 10 ms
                ' per retry, e.g. g_iTimeout 200 with m_iCount 2 gives 220 ms.
                If ((dblTimeMax - dblTimeMin) >= g_iTimeout + (m_iCount * 10) Or m_iCount >= 3) = False Then
                    g_strErrMessage = "Timeout"
                    Return "" '20130304 modify m_iCount * 20 to * 10
                End If
                ' Once the time limit has passed, or from the fourth attempt on, the short reply
                ' is also logged as RTU-08. The caller sees the same "" and "Timeout" as on the
                ' unlogged path above.
                g_strErrMessage = "Timeout" '20130304 add
                sCombineErrMsg = Now & VB.Space(1) & g_iLogNumber & ", " & m_iCount & ",  RTU-08, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRxCRC16 & vbCrLf
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sCombineErrMsg, True, System.Text.Encoding.Default)
                Return ""
            End If

            ' Reached only when the received byte count equalled iRetDataLen, or was a 5-byte exception reply.
            Dim sRxFunCode As String = Mid(sRxCRC16, 3, 2) '20130603
            If Len(sRxCRC16) > 0 Then
                ' In an exception reply the third byte is the exception code, and codes 1 to 11
                ' map to messages. Any other code leaves g_strErrMessage as it was, but the empty
                ' return still fails the callers' sRx <> "" test.
                If Val("&H" & sRxFunCode) = Val("&H" & sFunCode) + Val("&H80") Then '20130415
                    Dim iExceptionCode As Integer
                    iExceptionCode = Val("&H" & Mid(sRxCRC16, 5, 2)) '20130409
                    'Exception Code
                    '01 ILLEGAL FUNCTION 0x84 CRC 0x86 (Read)
                    '02 ILLEGAL FUNCTION 0x87 CRC 0xA2 (Write)
                    If iExceptionCode = 1 Then '20130409
                        g_strErrMessage = "Illegal Function - " & sFunCode
                    ElseIf iExceptionCode = 2 Then
                        g_strErrMessage = "Illegal Data Address"
                    ElseIf iExceptionCode = 3 Then
                        g_strErrMessage = "Illegal Data Value"
                    ElseIf iExceptionCode = 4 Then
                        g_strErrMessage = "Slave Device Failure"
                    ElseIf iExceptionCode = 5 Then
                        g_strErrMessage = "Acknowlegge"
                    ElseIf iExceptionCode = 6 Then
                        g_strErrMessage = "Slave Device Busy"
                    ElseIf iExceptionCode = 7 Then
                        g_strErrMessage = "Negative Acknowledge"
                    ElseIf iExceptionCode = 8 Then
                        g_strErrMessage = "Memory Parity Error"
                    ElseIf iExceptionCode = 9 Then
                        g_strErrMessage = "Undefined"
                    ElseIf iExceptionCode = 10 Then
                        g_strErrMessage = "Gateway Path Unavailable"
                    ElseIf iExceptionCode = 11 Then
                        g_strErrMessage = "Gateway Target Device Failed To Respond"
                    End If

                    sCombineErrMsg = Now & VB.Space(1) & g_iLogNumber & ", " & m_iCount & ",  RTU-09, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRxCRC16 & vbCrLf
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sCombineErrMsg, True, System.Text.Encoding.Default)
                    Return ""
                End If

                ' Fewer than five hex characters means fewer than three bytes. This guards the
                ' Left call below, which would get a negative length for a 2-character reply.
                If Len(sRxCRC16) < 5 Then '20130606
                    g_strErrMessage = "Timeout"
                    sCombineErrMsg = Now & VB.Space(1) & g_iLogNumber & ", " & m_iCount & ",  RTU-0A, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRxCRC16 & vbCrLf
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sCombineErrMsg, True, System.Text.Encoding.Default)
                    Return ""
                End If
                Dim sData As String '20130409
                Dim sCRC16Cal As String '20130409
                ' Everything except the last four characters is checked. For example, an 8-byte
                ' reply is 16 characters: the first 12 go to CRC16 and the last 4 are compared
                ' with the result as text.
                sData = Microsoft.VisualBasic.Left(sRxCRC16, Len(sRxCRC16) - 4) '20130603
                sCRC16Cal = CRC16(sData)
                If sCRC16Cal <> Microsoft.VisualBasic.Right(sRxCRC16, 4) Then '20130325 Mod
                    g_strErrMessage = "CRC Error" '20130318
                    sCombineErrMsg = Now & VB.Space(1) & g_iLogNumber & ", " & m_iCount & ",  RTU-0B, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRxCRC16 & vbCrLf
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sCombineErrMsg, True, System.Text.Encoding.Default)
                    Return ""
                End If
            Else
                ' A zero-length reply gets this far only when iRetDataLen was 0, such as a
                ' ModbusSelf_RTU_Ctrl action with no listed case.
                If Len(sRxCRC16) = 0 Then '20130523
                    g_strErrMessage = "Timeout"
                    sCombineErrMsg = Now & VB.Space(1) & g_iLogNumber & ", " & m_iCount & ",  RTU-0C, " & frmMain.SerialPort1.BaudRate & ", " & sFunCode & ", " & g_strErrMessage & ", " & sTx & ", " & sRxCRC16 & vbCrLf
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", sCombineErrMsg, True, System.Text.Encoding.Default)
                    Return ""
                End If
            End If

            ' Only a reply of the expected size with a matching CRC, or a zero-byte reply when
            ' iRetDataLen is 0, reaches here. The full hex reply, header and CRC included, is
            ' returned, and the callers slice the data out of it.
            g_strErrMessage = "OK" '20130602
            Return sRxCRC16
        End If
    End Function
    '20130107 Add Delay Function Monitor----------------------------------------------
    Private Sub Modbus_Delay(ByVal Tmsec As Integer)
        ' Busy-waits on the system clock, polling Now without sleeping. The calling thread, and
        ' any UI on it, does nothing else until more than Tmsec milliseconds have passed.
        Dim lngT1, lngT2 As Long '20130523 mark
        lngT1 = Microsoft.VisualBasic.Int(Now.Ticks / 10000) '20130523 mark
        Do
            lngT2 = Microsoft.VisualBasic.Int(Now.Ticks / 10000)
            ' The test is strictly greater, so even a wait of 0 lasts until the millisecond count
            ' changes.
            If (lngT2 - lngT1) > Tmsec Then Exit Do
        Loop
    End Sub

#End Region

#End Region

End Module
