' Device stand-in (not part of the program): simulates the I/O modules, time switches and
' controllers listed in modules.txt on every path the program has, all on this machine:
'   - Modbus RTU and ASCII on a serial line: the pty that socat pairs with the program's COMn
'     (stubs/device-up.sh); a module answers only while the program's port has its line setting;
'   - Modbus TCP (MBAP) and RTU frames over TCP on 127.0.0.1;
'   - the same two over UDP, answered to 127.0.0.1 on the program's receive (Rx) port.
' Usage: mono DeviceStandIn.exe --modules modules.txt [--serial PTY --line-of COMn]
'        [--tcp 5020] [--rtu-tcp 5021] [--udp 5020] [--rtu-udp 5021] [--udp-reply 2000] [--verbose]
' A port given as 0 is not opened. "ready" is printed once every listener is up.
Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Threading

Module Program

    Function Main(ByVal args() As String) As Integer
        Dim opt As New Dictionary(Of String, String) From {
            {"--modules", "modules.txt"}, {"--serial", ""}, {"--line-of", ""},
            {"--tcp", "5020"}, {"--rtu-tcp", "5021"}, {"--udp", "5020"}, {"--rtu-udp", "5021"}, {"--udp-reply", "2000"}}
        Dim i As Integer = 0
        While i < args.Length
            If args(i) = "--verbose" Then
                FrameReader.Verbose = True
            ElseIf opt.ContainsKey(args(i)) AndAlso i + 1 < args.Length Then
                opt(args(i)) = args(i + 1)
                i += 1
            Else
                Console.Error.WriteLine("unknown argument: " & args(i))
                Return 2
            End If
            i += 1
        End While

        Dim bus As New Bus(opt("--modules"))
        For Each m As DeviceModule In bus.Modules
            Console.WriteLine("station " & m.ToString())
        Next
        If opt("--serial") <> "" Then
            Dim line As New SerialLine(bus, opt("--serial"), opt("--line-of"))
            Start(AddressOf line.Run)
            Console.WriteLine("serial " & opt("--serial") & If(opt("--line-of") <> "", " (line setting of " & opt("--line-of") & ")", ""))
        End If
        ServeTcp(bus, CInt(opt("--tcp")), LinkKind.Mbap)
        ServeTcp(bus, CInt(opt("--rtu-tcp")), LinkKind.Serial)
        ServeUdp(bus, CInt(opt("--udp")), LinkKind.Mbap, CInt(opt("--udp-reply")))
        ServeUdp(bus, CInt(opt("--rtu-udp")), LinkKind.Serial, CInt(opt("--udp-reply")))
        Console.WriteLine("ready")
        Console.Out.Flush()
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function

    Private Sub Start(ByVal work As ThreadStart)
        Dim t As New Thread(work)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub ServeTcp(ByVal bus As Bus, ByVal iPort As Integer, ByVal kind As LinkKind)
        If iPort <= 0 Then Return
        Dim listener As New TcpListener(IPAddress.Loopback, iPort)
        listener.Start()
        Console.WriteLine(If(kind = LinkKind.Mbap, "modbus-tcp", "rtu-over-tcp") & " 127.0.0.1:" & iPort)
        Start(Sub()
                  Do
                      Dim client As TcpClient = listener.AcceptTcpClient()
                      Start(Sub() ServeConnection(bus, client, kind, "tcp:" & iPort))
                  Loop
              End Sub)
    End Sub

    Private Sub ServeConnection(ByVal bus As Bus, ByVal client As TcpClient, ByVal kind As LinkKind, ByVal sName As String)
        Try
            client.NoDelay = True
            Dim s As NetworkStream = client.GetStream()
            Dim reader As New FrameReader(bus, kind, sName, Sub(b) s.Write(b, 0, b.Length))
            Dim buf(4095) As Byte
            Do
                Dim n As Integer = s.Read(buf, 0, buf.Length)
                If n <= 0 Then Exit Do
                reader.Feed(buf, n)
            Loop
        Catch ex As Exception
            If FrameReader.Verbose Then Console.Error.WriteLine(sName & " " & ex.Message)
        Finally
            client.Close()
        End Try
    End Sub

    Private Sub ServeUdp(ByVal bus As Bus, ByVal iPort As Integer, ByVal kind As LinkKind, ByVal iReplyPort As Integer)
        If iPort <= 0 Then Return
        Dim udp As New UdpClient(New IPEndPoint(IPAddress.Loopback, iPort))
        Dim replyTo As New IPEndPoint(IPAddress.Loopback, iReplyPort)
        Console.WriteLine(If(kind = LinkKind.Mbap, "modbus-udp", "rtu-over-udp") & " 127.0.0.1:" & iPort & " -> 127.0.0.1:" & iReplyPort)
        Start(Sub()
                  Do
                      Try
                          Dim remote As IPEndPoint = Nothing
                          Dim d() As Byte = udp.Receive(remote)
                          ' One datagram is one frame.
                          Dim reader As New FrameReader(bus, kind, "udp:" & iPort, Sub(b) udp.Send(b, b.Length, replyTo))
                          reader.Feed(d, d.Length)
                      Catch ex As SocketException
                          If FrameReader.Verbose Then Console.Error.WriteLine("udp:" & iPort & " " & ex.Message)
                      End Try
                  Loop
              End Sub)
    End Sub
End Module

''' <summary>
''' The serial line: the stand-in's end of the socat pty pair. The program's end (its COMn) is
''' held open only to read its termios, which carries the line setting the program set: baud,
''' stop bits and PARODD as set; PARENB and 7 data bits as INPCK and ISTRIP (a pty keeps no
''' parity or data bits; the Win32 stand-in's tcsetattr carries them so).
''' </summary>
Public Class SerialLine
    Private Const O_RDONLY As Integer = 0, O_RDWR As Integer = 2, O_NOCTTY As Integer = &H100, O_NONBLOCK As Integer = &H800
    Private Const TERMIOS_SIZE As Integer = 60 ' glibc struct termios on x86_64

    <DllImport("libc", EntryPoint:="open", SetLastError:=True)>
    Private Shared Function sys_open(ByVal path As String, ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc", EntryPoint:="read", SetLastError:=True)>
    Private Shared Function sys_read(ByVal fd As Integer, ByVal buf() As Byte, ByVal count As IntPtr) As IntPtr
    End Function
    <DllImport("libc", EntryPoint:="write", SetLastError:=True)>
    Private Shared Function sys_write(ByVal fd As Integer, ByVal buf() As Byte, ByVal count As IntPtr) As IntPtr
    End Function
    <DllImport("libc", EntryPoint:="tcgetattr", SetLastError:=True)>
    Private Shared Function tcgetattr(ByVal fd As Integer, ByVal termios() As Byte) As Integer
    End Function
    <DllImport("libc", EntryPoint:="tcsetattr", SetLastError:=True)>
    Private Shared Function tcsetattr(ByVal fd As Integer, ByVal actions As Integer, ByVal termios() As Byte) As Integer
    End Function
    <DllImport("libc", EntryPoint:="cfmakeraw")>
    Private Shared Sub cfmakeraw(ByVal termios() As Byte)
    End Sub

    Private ReadOnly m_Bus As Bus
    Private ReadOnly m_sPath As String
    Private ReadOnly m_sLineOf As String
    Private m_fdLine As Integer = -1

    Public Sub New(ByVal bus As Bus, ByVal sPath As String, ByVal sLineOf As String)
        m_Bus = bus : m_sPath = sPath : m_sLineOf = sLineOf
    End Sub

    ''' <summary>Baud of a termios CBAUD code.</summary>
    Private Shared Function BaudOf(ByVal iCode As Integer) As Integer
        Select Case iCode
            Case &O7 : Return 300
            Case &O10 : Return 600
            Case &O11 : Return 1200
            Case &O12 : Return 1800
            Case &O13 : Return 2400
            Case &O14 : Return 4800
            Case &O15 : Return 9600
            Case &O16 : Return 19200
            Case &O17 : Return 38400
            Case &O10001 : Return 57600
            Case &O10002 : Return 115200
            Case &O10003 : Return 230400
            Case &O10004 : Return 460800
            Case &O10005 : Return 500000
            Case &O10006 : Return 576000
            Case &O10007 : Return 921600
            Case Else : Return 0
        End Select
    End Function

    ''' <summary>True when the program's port has the module's line setting (or cannot be read).</summary>
    Private Function Matches(ByVal m As DeviceModule) As Boolean
        If m_fdLine < 0 AndAlso m_sLineOf <> "" Then m_fdLine = sys_open(m_sLineOf, O_RDONLY Or O_NOCTTY Or O_NONBLOCK)
        If m_fdLine < 0 Then Return True
        Dim t(TERMIOS_SIZE - 1) As Byte
        If tcgetattr(m_fdLine, t) <> 0 Then Return True
        Dim iFlag As UInteger = BitConverter.ToUInt32(t, 0), cFlag As UInteger = BitConverter.ToUInt32(t, 8)
        Dim iBaud As Integer = BaudOf(CInt(cFlag And &O10017UI))
        Dim cParity As Char = "n"c
        If (cFlag And &O400UI) <> 0 OrElse (iFlag And &O20UI) <> 0 Then cParity = If((cFlag And &O1000UI) <> 0, "o"c, "e"c)
        Dim iData As Integer = If((cFlag And &O60UI) = &O40UI OrElse (iFlag And &O40UI) <> 0, 7, 8)
        Dim iStop As Integer = If((cFlag And &O100UI) <> 0, 2, 1)
        Return iBaud = m.Baud AndAlso cParity = m.Parity AndAlso iData = m.DataBits AndAlso iStop = m.StopBits
    End Function

    Public Sub Run()
        Dim fd As Integer = sys_open(m_sPath, O_RDWR Or O_NOCTTY)
        If fd < 0 Then
            Console.Error.WriteLine("cannot open " & m_sPath & " (errno " & Marshal.GetLastWin32Error() & ")")
            Environment.Exit(1)
        End If
        Dim t(TERMIOS_SIZE - 1) As Byte
        If tcgetattr(fd, t) = 0 Then
            cfmakeraw(t)
            tcsetattr(fd, 0, t)
        End If
        If m_sLineOf <> "" Then m_fdLine = sys_open(m_sLineOf, O_RDONLY Or O_NOCTTY Or O_NONBLOCK)
        Dim reader As New FrameReader(m_Bus, LinkKind.Serial, "serial",
                                      Sub(b) sys_write(fd, b, New IntPtr(b.Length)))
        reader.LineFilter = AddressOf Matches
        Dim buf(4095) As Byte
        Do
            Dim n As Integer = sys_read(fd, buf, New IntPtr(buf.Length)).ToInt32()
            If n > 0 Then
                reader.Feed(buf, n)
            Else
                Thread.Sleep(50)
            End If
        Loop
    End Sub
End Class
