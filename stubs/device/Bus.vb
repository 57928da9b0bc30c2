' Device stand-in: the modules and controllers and their memory, and the answer each gives to a
' Modbus request (the PDU: function code and data, without address or checksum). Every answer is
' computed from the request and the module's memory; nothing is canned.

''' <summary>One module or controller at one station, with its registers, coils and blocks.</summary>
Public Class DeviceModule
    Public Station As Integer
    Public Model As String
    Public Suffix As String
    Public Firmware As String
    Public Baud As Integer
    Public Parity As Char
    Public DataBits As Integer
    Public StopBits As Integer
    Public SetupMode As Boolean
    ''' <summary>Holding registers (also answered to function 04), 16-bit values.</summary>
    Public Registers(65535) As Integer
    Public Coils(65535) As Boolean
    ''' <summary>Blocks written by the self frames (54 Download, 55 Upload; 50 ClearSection erases).</summary>
    Public Blocks As New Dictionary(Of Integer, Byte())
    Public Recording As Boolean

    Public Overrides Function ToString() As String
        Return "(" & Station & ")" & Model & Suffix & " " & Baud & "," & Parity & "," & DataBits & "," & StopBits
    End Function
End Class

''' <summary>The stations of the modules file, the address space every module has, and the answers.</summary>
Public Class Bus
    Public Const BlockSize As Integer = 32
    Private ReadOnly m_Modules As New Dictionary(Of Integer, DeviceModule)
    Private ReadOnly m_RegisterRanges As New List(Of Integer())
    Private ReadOnly m_CoilRanges As New List(Of Integer())

    Public ReadOnly Property Modules As IEnumerable(Of DeviceModule)
        Get
            Return m_Modules.Values
        End Get
    End Property

    ''' <summary>
    ''' Reads the modules file: "registers lo-hi ...", "coils lo-hi ..." and one line per module:
    ''' station type suffix firmware line mode [register=hex,hex...]. See modules.txt.
    ''' </summary>
    Public Sub New(ByVal sFile As String)
        Dim iLine As Integer = 0
        For Each sRaw As String In IO.File.ReadAllLines(sFile)
            iLine += 1
            Dim sText As String = sRaw
            If sText.Contains("#") Then sText = sText.Substring(0, sText.IndexOf("#"c))
            Dim f() As String = sText.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If f.Length = 0 Then Continue For
            Try
                If f(0) = "registers" OrElse f(0) = "coils" Then
                    Dim ranges = If(f(0) = "registers", m_RegisterRanges, m_CoilRanges)
                    For i As Integer = 1 To f.Length - 1
                        Dim p() As String = f(i).Split("-"c)
                        ranges.Add(New Integer() {CInt(p(0)), CInt(p(p.Length - 1))})
                    Next
                Else
                    Dim m As DeviceModule = ParseModule(f)
                    If m_Modules.ContainsKey(m.Station) Then Throw New FormatException("station " & m.Station & " listed twice")
                    m_Modules.Add(m.Station, m)
                End If
            Catch ex As Exception
                Throw New FormatException(sFile & ":" & iLine & ": " & ex.Message, ex)
            End Try
        Next
        If m_RegisterRanges.Count = 0 Then m_RegisterRanges.Add(New Integer() {0, 65535})
        If m_CoilRanges.Count = 0 Then m_CoilRanges.Add(New Integer() {0, 65535})
    End Sub

    Private Function ParseModule(ByVal f() As String) As DeviceModule
        If f.Length < 6 Then Throw New FormatException("expected: station type suffix firmware line mode")
        Dim m As New DeviceModule
        m.Station = CInt(f(0))
        If m.Station < 0 OrElse m.Station > 247 Then Throw New FormatException("station out of 0-247")
        m.Model = f(1)
        If m.Model.Length <> 4 Then Throw New FormatException("type must be 4 digits")
        m.Suffix = If(f(2) = "-", "", f(2))
        m.Firmware = f(3)
        Dim line() As String = f(4).Split(","c)
        m.Baud = CInt(line(0))
        m.Parity = CChar(line(1).ToLowerInvariant())
        m.DataBits = CInt(line(2))
        m.StopBits = CInt(line(3))
        m.SetupMode = (f(5).ToLowerInvariant() = "setup")

        ' Identification: 210 type as 4 hex digits, 211 suffix as ASCII, 212 firmware hi.lo.
        m.Registers(210) = Convert.ToInt32(m.Model, 16)
        Dim sSuffix As String = (m.Suffix & ChrW(0) & ChrW(0)).Substring(0, 2)
        m.Registers(211) = (AscW(sSuffix(0)) << 8) Or AscW(sSuffix(1))
        Dim ver() As String = m.Firmware.Split("."c)
        m.Registers(212) = (Convert.ToInt32(ver(0), 16) << 8) Or Convert.ToInt32(ver(ver.Length - 1), 16)
        ' Communication settings as the modules' screens read them: 299 station, 300 protocol
        ' (0 RTU), 301 baud code, 302 parity (0 n, 1 o, 2 e), 303 stop bits (0 one, 1 two). A 4848
        ' keeps station, baud code, parity, data bits (0 seven, 1 eight) and stop bits at 220-224,
        ' so its 223 is not the mode; on a controller 300-306 are its clock (weekday, year ...
        ' second). The baud code is the one the module type's screen reads (a 3450 counts from 300).
        Dim iParity As Integer = "noe".IndexOf(m.Parity)
        If iParity < 0 Then Throw New FormatException("parity must be n, o or e")
        Dim codes() As Integer = If(m.Model = "3450", BaudCodes3450, BaudCodes)
        Dim iBaudCode As Integer = Array.IndexOf(codes, m.Baud)
        If iBaudCode < 0 Then Throw New FormatException("baud must be one of " & String.Join(" ", codes))
        If m.Model = "4848" Then
            m.Registers(220) = m.Station
            m.Registers(221) = iBaudCode
            m.Registers(222) = iParity
            m.Registers(223) = If(m.DataBits = 7, 0, 1)
            m.Registers(224) = m.StopBits - 1
        Else
            m.Registers(223) = If(m.SetupMode, 0, 1)
            If Not IsController(m.Model) Then
                m.Registers(299) = m.Station
                m.Registers(301) = iBaudCode
                m.Registers(302) = iParity
                m.Registers(303) = m.StopBits - 1
            End If
        End If
        ' Optional presets: register=hex[,hex...] fills consecutive registers.
        For i As Integer = 6 To f.Length - 1
            Dim kv() As String = f(i).Split("="c)
            Dim iReg As Integer = CInt(kv(0))
            For Each sVal As String In kv(1).Split(","c)
                m.Registers(iReg) = Convert.ToInt32(sVal, 16) And &HFFFF
                iReg += 1
            Next
        Next
        Return m
    End Function

    ''' <summary>Baud rates by their code in register 301 (221 on a 4848).</summary>
    Private Shared ReadOnly BaudCodes() As Integer = {1200, 2400, 4800, 9600, 14400, 19200, 28800, 38400, 57600, 115200, 230400, 460800, 921600}
    ''' <summary>The 3450's baud rates by their code in register 301.</summary>
    Private Shared ReadOnly BaudCodes3450() As Integer = {300, 600, 1200, 2400, 4800, 9600, 14400, 19200, 28800, 38400, 57600, 115200}

    ''' <summary>A controller's clock keeps its weekday (300, Sunday 0) with its date (301-303).</summary>
    Private Shared Sub KeepWeekday(ByVal m As DeviceModule)
        Dim iYear As Integer = m.Registers(301), iMonth As Integer = m.Registers(302), iDay As Integer = m.Registers(303)
        If iYear < 1 OrElse iYear > 9999 OrElse iMonth < 1 OrElse iMonth > 12 OrElse iDay < 1 OrElse iDay > Date.DaysInMonth(iYear, iMonth) Then Return
        m.Registers(300) = New Date(iYear, iMonth, iDay).DayOfWeek
    End Sub

    ''' <summary>The controllers, which the search adds without a line-setting check.</summary>
    Private Shared Function IsController(ByVal sModel As String) As Boolean
        Return {"1188", "1189", "2188", "2189", "5188", "5189", "5190", "5191", "5288", "5289", "5290",
                "5388", "5389", "5390", "6188", "6189"}.Contains(sModel)
    End Function

    Public Function Find(ByVal iStation As Integer) As DeviceModule
        Dim m As DeviceModule = Nothing
        m_Modules.TryGetValue(iStation, m)
        Return m
    End Function

    Private Shared Function Within(ByVal ranges As List(Of Integer()), ByVal iStart As Integer, ByVal iCount As Integer) As Boolean
        For Each r As Integer() In ranges
            If iStart >= r(0) AndAlso iStart + iCount - 1 <= r(1) Then Return True
        Next
        Return False
    End Function

    Private Shared Function Word(ByVal b() As Byte, ByVal i As Integer) As Integer
        Return (CInt(b(i)) << 8) Or b(i + 1)
    End Function

    Private Shared Function Fault(ByVal iFunction As Integer, ByVal iCode As Integer) As Byte()
        Return New Byte() {CByte((iFunction Or &H80) And &HFF), CByte(iCode)}
    End Function

    Private Shared Function Head(ByVal pdu() As Byte, ByVal iLength As Integer) As List(Of Byte)
        Return New List(Of Byte)(pdu.Take(iLength))
    End Function

    ''' <summary>
    ''' The module's answer to one request PDU, or an exception PDU (function + 80h, code):
    ''' 01 unknown function, 02 an address the module lacks, 03 a malformed request.
    ''' </summary>
    Public Function Answer(ByVal m As DeviceModule, ByVal pdu() As Byte) As Byte()
        If pdu.Length = 0 Then Return Nothing
        Dim fc As Integer = pdu(0)
        SyncLock m
            Select Case fc
                Case &H1, &H2 ' read coils (02 reads the same bits)
                    If pdu.Length <> 5 Then Return Fault(fc, 3)
                    Dim iAddr As Integer = Word(pdu, 1), n As Integer = Word(pdu, 3)
                    If n < 1 OrElse n > 2000 Then Return Fault(fc, 3)
                    If Not Within(m_CoilRanges, iAddr, n) Then Return Fault(fc, 2)
                    Dim r(1 + (n + 7) \ 8) As Byte
                    r(0) = CByte(fc) : r(1) = CByte((n + 7) \ 8)
                    For i As Integer = 0 To n - 1
                        If m.Coils(iAddr + i) Then r(2 + i \ 8) = r(2 + i \ 8) Or CByte(1 << (i Mod 8))
                    Next
                    Return r

                Case &H3, &H4 ' read registers
                    If pdu.Length <> 5 Then Return Fault(fc, 3)
                    Dim iAddr As Integer = Word(pdu, 1), n As Integer = Word(pdu, 3)
                    If n < 1 OrElse n > 125 Then Return Fault(fc, 3)
                    If Not Within(m_RegisterRanges, iAddr, n) Then Return Fault(fc, 2)
                    Dim r(1 + 2 * n) As Byte
                    r(0) = CByte(fc) : r(1) = CByte(2 * n)
                    For i As Integer = 0 To n - 1
                        r(2 + 2 * i) = CByte(m.Registers(iAddr + i) >> 8)
                        r(3 + 2 * i) = CByte(m.Registers(iAddr + i) And &HFF)
                    Next
                    Return r

                Case &H5 ' write one coil: FF00 on, 0000 off; the reply echoes the request
                    If pdu.Length <> 5 Then Return Fault(fc, 3)
                    Dim iAddr As Integer = Word(pdu, 1), iValue As Integer = Word(pdu, 3)
                    If iValue <> &HFF00 AndAlso iValue <> 0 Then Return Fault(fc, 3)
                    If Not Within(m_CoilRanges, iAddr, 1) Then Return Fault(fc, 2)
                    m.Coils(iAddr) = (iValue = &HFF00)
                    Return pdu

                Case &H6 ' write one register; the reply echoes the request
                    If pdu.Length <> 5 Then Return Fault(fc, 3)
                    Dim iAddr As Integer = Word(pdu, 1)
                    If Not Within(m_RegisterRanges, iAddr, 1) Then Return Fault(fc, 2)
                    m.Registers(iAddr) = Word(pdu, 3)
                    If IsController(m.Model) Then KeepWeekday(m)
                    Return pdu

                Case &HF ' write coils; the reply is the start and the count
                    If pdu.Length < 6 OrElse pdu.Length <> 6 + pdu(5) Then Return Fault(fc, 3)
                    Dim iAddr As Integer = Word(pdu, 1), n As Integer = Word(pdu, 3)
                    If n < 1 OrElse n > 1968 OrElse pdu(5) <> (n + 7) \ 8 Then Return Fault(fc, 3)
                    If Not Within(m_CoilRanges, iAddr, n) Then Return Fault(fc, 2)
                    For i As Integer = 0 To n - 1
                        m.Coils(iAddr + i) = (pdu(6 + i \ 8) And (1 << (i Mod 8))) <> 0
                    Next
                    Return Head(pdu, 5).ToArray()

                Case &H10, &HDC ' write registers; DC is the controllers' write (RTC, calibration)
                    If pdu.Length < 6 OrElse pdu.Length <> 6 + pdu(5) Then Return Fault(fc, 3)
                    Dim iAddr As Integer = Word(pdu, 1), n As Integer = Word(pdu, 3)
                    If n < 1 OrElse n > 123 OrElse pdu(5) <> 2 * n Then Return Fault(fc, 3)
                    ' The 5188-family frame carries the key 5188 in place of the address: its
                    ' registers start with the weekday at 300, as the RTC read (300, 7) has them.
                    Dim iTarget As Integer = If(fc = &HDC AndAlso iAddr = &H5188, 300, iAddr)
                    If Not Within(m_RegisterRanges, iTarget, n) Then Return Fault(fc, 2)
                    For i As Integer = 0 To n - 1
                        m.Registers(iTarget + i) = Word(pdu, 6 + 2 * i)
                    Next
                    If IsController(m.Model) Then KeepWeekday(m)
                    Return Head(pdu, 5).ToArray()

                Case &H50 ' ClearSection: erase every block; echo
                    If pdu.Length <> 3 Then Return Fault(fc, 3)
                    m.Blocks.Clear()
                    Return pdu

                Case &H51, &H52, &H53 ' ClearVoice, Record, StopRecord; echo
                    If pdu.Length <> 3 Then Return Fault(fc, 3)
                    m.Recording = (fc = &H52)
                    Return pdu

                Case &H54 ' Download: 54 0001 block data -> keeps the data; echoes the header
                    If pdu.Length < 5 OrElse pdu.Length > 5 + BlockSize Then Return Fault(fc, 3)
                    Dim block(BlockSize - 1) As Byte
                    For i As Integer = 0 To BlockSize - 1
                        block(i) = If(5 + i < pdu.Length, pdu(5 + i), CByte(&HFF))
                    Next
                    m.Blocks(Word(pdu, 3)) = block
                    Return Head(pdu, 5).ToArray()

                Case &H55 ' Upload: 55 0001 block -> header and the block's 32 bytes (FF erased)
                    If pdu.Length <> 5 Then Return Fault(fc, 3)
                    Dim r As List(Of Byte) = Head(pdu, 5)
                    Dim block() As Byte = Nothing
                    If m.Blocks.TryGetValue(Word(pdu, 3), block) Then
                        r.AddRange(block)
                    Else
                        r.AddRange(Enumerable.Repeat(CByte(&HFF), BlockSize))
                    End If
                    Return r.ToArray()

                Case &HF9 ' WiFi reboot: echoes the request, then the MAC registers 9273-9278
                    If Not Within(m_RegisterRanges, 9273, 6) Then Return Fault(fc, 2)
                    Dim r As New List(Of Byte)(pdu)
                    For i As Integer = 0 To 5
                        r.Add(CByte(m.Registers(9273 + i) >> 8))
                        r.Add(CByte(m.Registers(9273 + i) And &HFF))
                    Next
                    Return r.ToArray()

                Case &HE9 ' set MAC: E9 b1 000000 b2 b3 b4 b5 b6 000000 -> high bytes of 9273-9278; echo
                    If pdu.Length <> 13 Then Return Fault(fc, 3)
                    If Not Within(m_RegisterRanges, 9273, 6) Then Return Fault(fc, 2)
                    Dim mac() As Byte = {pdu(1), pdu(5), pdu(6), pdu(7), pdu(8), pdu(9)}
                    For i As Integer = 0 To 5
                        m.Registers(9273 + i) = (CInt(mac(i)) << 8) Or (m.Registers(9273 + i) And &HFF)
                    Next
                    Return pdu

                Case Else
                    Return Fault(fc, 1)
            End Select
        End SyncLock
    End Function

    ' ---- checksums ----

    ''' <summary>Modbus RTU CRC-16 (polynomial A001h, start FFFFh); sent low byte first.</summary>
    Public Shared Function Crc16(ByVal b As IList(Of Byte), ByVal iCount As Integer) As Integer
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To iCount - 1
            crc = crc Xor b(i)
            For j As Integer = 1 To 8
                If (crc And 1) <> 0 Then crc = (crc >> 1) Xor &HA001 Else crc >>= 1
            Next
        Next
        Return crc
    End Function

    ''' <summary>Modbus ASCII LRC: the byte sum, negated.</summary>
    Public Shared Function Lrc(ByVal b As IList(Of Byte), ByVal iCount As Integer) As Byte
        Dim iSum As Integer = 0
        For i As Integer = 0 To iCount - 1
            iSum += b(i)
        Next
        Return CByte((-iSum) And &HFF)
    End Function
End Class
