' Device stand-in: frames on the wire. A FrameReader takes the bytes of one link (the serial line,
' one TCP connection, one UDP datagram), cuts them into requests, has the bus answer each and
' sends the answer back in the same framing:
'   RTU    address + PDU + CRC16 (low byte first)
'   ASCII  ":" + hex(address + PDU + LRC) + CR LF
'   MBAP   transaction, protocol 0, length, unit + PDU (Modbus TCP)
' A station no module stands at gets no answer, as on a real bus.

Public Enum LinkKind
    ''' <summary>RTU or ASCII frames: the serial line, RTU over TCP, RTU over UDP.</summary>
    Serial
    ''' <summary>Modbus TCP (MBAP). A frame without an MBAP header is the program's bare RTU
    ''' frame (its F9, E9 and DC functions over "TCP" send one without CRC) and gets an RTU answer.</summary>
    Mbap
End Enum

Public Class FrameReader
    Private ReadOnly m_Bus As Bus
    Private ReadOnly m_Kind As LinkKind
    Private ReadOnly m_Send As Action(Of Byte())
    Private ReadOnly m_Name As String
    Private ReadOnly m_Buffer As New List(Of Byte)
    Private m_LastTicks As Long
    ''' <summary>When set, a module answers only if this says the link's line setting is its own.</summary>
    Public LineFilter As Func(Of DeviceModule, Boolean)
    Public Shared Verbose As Boolean

    Public Sub New(ByVal bus As Bus, ByVal kind As LinkKind, ByVal sName As String, ByVal send As Action(Of Byte()))
        m_Bus = bus : m_Kind = kind : m_Name = sName : m_Send = send
    End Sub

    ''' <summary>Takes received bytes; answers every complete request among them.</summary>
    Public Sub Feed(ByVal data() As Byte, ByVal iCount As Integer)
        Dim lNow As Long = Environment.TickCount
        ' RTU: a silence of more than a few character times ends a frame, so a leftover fragment
        ' is dropped before a new frame starts.
        If m_Kind = LinkKind.Serial AndAlso m_Buffer.Count > 0 AndAlso lNow - m_LastTicks > 20 Then m_Buffer.Clear()
        m_LastTicks = lNow
        For i As Integer = 0 To iCount - 1
            m_Buffer.Add(data(i))
        Next
        Do
        Loop While If(m_Kind = LinkKind.Mbap, TakeMbap(), TakeSerial())
    End Sub

    Private Shared Function HexOf(ByVal b As IEnumerable(Of Byte)) As String
        Return String.Concat(b.Select(Function(x) x.ToString("X2")))
    End Function

    Private Sub Log(ByVal sWhat As String, ByVal b As IEnumerable(Of Byte))
        If Verbose Then Console.Error.WriteLine(m_Name & " " & sWhat & " " & HexOf(b))
    End Sub

    Private Function Take(ByVal iCount As Integer) As Byte()
        Dim b() As Byte = m_Buffer.Take(iCount).ToArray()
        m_Buffer.RemoveRange(0, iCount)
        Return b
    End Function

    ''' <summary>The answer (address + PDU) of the module at frame(0), or Nothing.</summary>
    Private Function Serve(ByVal frame() As Byte) As Byte()
        If frame.Length < 2 Then Return Nothing
        Dim m As DeviceModule = m_Bus.Find(frame(0))
        If m Is Nothing Then Return Nothing
        If LineFilter IsNot Nothing AndAlso Not LineFilter(m) Then
            Log("(line setting differs from " & m.ToString() & ")", frame)
            Return Nothing
        End If
        Dim pdu() As Byte = m_Bus.Answer(m, frame.Skip(1).ToArray())
        If pdu Is Nothing Then Return Nothing
        Dim r As New List(Of Byte)
        r.Add(frame(0))
        r.AddRange(pdu)
        Return r.ToArray()
    End Function

    Private Sub SendRtu(ByVal reply() As Byte)
        Dim crc As Integer = Bus.Crc16(reply, reply.Length)
        Dim b As New List(Of Byte)(reply)
        b.Add(CByte(crc And &HFF))
        b.Add(CByte(crc >> 8))
        Log("tx", b)
        m_Send(b.ToArray())
    End Sub

    ''' <summary>Request length of an RTU frame from its function code: 0 = more bytes needed,
    ''' -1 = not known from the code (found by its CRC).</summary>
    Private Function RtuLength() As Integer
        If m_Buffer.Count < 2 Then Return 0
        Select Case m_Buffer(1)
            Case &H1 To &H6, &H55
                Return 8
            Case &HF, &H10, &HDC
                Return If(m_Buffer.Count < 7, 0, 9 + m_Buffer(6))
            Case &H50 To &H53
                Return 6
            Case &HE9
                Return 16
            Case Else
                Return -1
        End Select
    End Function

    ''' <summary>Takes one RTU or ASCII frame and answers it; False when none is complete.</summary>
    Private Function TakeSerial() As Boolean
        If m_Buffer.Count = 0 Then Return False
        If m_Buffer(0) = AscW(":"c) Then
            Dim iEnd As Integer = m_Buffer.IndexOf(CByte(10))
            If iEnd < 0 Then Return False
            Dim sLine As String = System.Text.Encoding.ASCII.GetString(Take(iEnd + 1)).Trim()
            Log("rx", System.Text.Encoding.ASCII.GetBytes(sLine))
            Dim sHex As String = sLine.Substring(1)
            If sHex.Length < 6 OrElse sHex.Length Mod 2 <> 0 Then Return True
            Dim b(sHex.Length \ 2 - 1) As Byte
            For i As Integer = 0 To b.Length - 1
                If Not Byte.TryParse(sHex.Substring(2 * i, 2), Globalization.NumberStyles.HexNumber, Nothing, b(i)) Then Return True
            Next
            If Bus.Lrc(b, b.Length - 1) <> b(b.Length - 1) Then Return True
            Dim reply() As Byte = Serve(b.Take(b.Length - 1).ToArray())
            If reply IsNot Nothing Then
                Dim sOut As String = ":" & HexOf(reply) & Bus.Lrc(reply, reply.Length).ToString("X2") & vbCrLf
                Log("tx", System.Text.Encoding.ASCII.GetBytes(sOut.TrimEnd()))
                m_Send(System.Text.Encoding.ASCII.GetBytes(sOut))
            End If
            Return True
        End If

        Dim n As Integer = RtuLength()
        If n = 0 Then Return False
        If n < 0 Then
            ' Longest first: the whole buffer is usually exactly one frame.
            For iLen As Integer = m_Buffer.Count To 4 Step -1
                If Bus.Crc16(m_Buffer, iLen - 2) = (m_Buffer(iLen - 2) Or (CInt(m_Buffer(iLen - 1)) << 8)) Then
                    n = iLen
                    Exit For
                End If
            Next
            If n < 0 Then Return False
        End If
        If m_Buffer.Count < n Then Return False
        Dim frame() As Byte = Take(n)
        Log("rx", frame)
        If Bus.Crc16(frame, n - 2) <> (frame(n - 2) Or (CInt(frame(n - 1)) << 8)) Then Return True
        Dim answer() As Byte = Serve(frame.Take(n - 2).ToArray())
        If answer IsNot Nothing Then SendRtu(answer)
        Return True
    End Function

    ''' <summary>Takes one Modbus TCP frame (or a bare RTU frame) and answers it.</summary>
    Private Function TakeMbap() As Boolean
        If m_Buffer.Count < 6 Then Return False
        Dim iProtocol As Integer = (CInt(m_Buffer(2)) << 8) Or m_Buffer(3)
        Dim iLength As Integer = (CInt(m_Buffer(4)) << 8) Or m_Buffer(5)
        If iProtocol = 0 AndAlso iLength >= 2 AndAlso iLength <= 254 Then
            If m_Buffer.Count < 6 + iLength Then Return False
            Dim frame() As Byte = Take(6 + iLength)
            Log("rx", frame)
            Dim answer() As Byte = Serve(frame.Skip(6).ToArray())
            If answer Is Nothing Then Return True
            ' The program's DC over Modbus TCP reads an 8-byte answer: header, unit and function.
            If answer(1) = &HDC Then answer = answer.Take(2).ToArray()
            Dim b As New List(Of Byte) From {frame(0), frame(1), 0, 0, CByte(answer.Length >> 8), CByte(answer.Length And &HFF)}
            b.AddRange(answer)
            Log("tx", b)
            m_Send(b.ToArray())
            Return True
        End If
        ' No MBAP header: a bare frame, address + PDU without CRC, all that has arrived.
        Dim bare() As Byte = Take(m_Buffer.Count)
        Log("rx", bare)
        Dim reply() As Byte = Serve(bare)
        If reply IsNot Nothing Then SendRtu(reply)
        Return False
    End Function
End Class
