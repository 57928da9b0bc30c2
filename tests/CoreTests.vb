Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>Core part: start page, Modbus RTU framing and transport (over TCP_RTU on 127.0.0.1),
''' the one-register editor and the Type B table.</summary>
Public Class CoreTests

    ''' <summary>A one-client RTU peer on 127.0.0.1: logs each request as hex and answers it by the rule.</summary>
    Private Class RtuPeer
        Private ReadOnly m_Listener As New TcpListener(IPAddress.Loopback, 0)
        Public ReadOnly Frames As New List(Of String)

        Public Sub New(answer As Func(Of Byte(), Byte()))
            m_Listener.Start()
            Dim t As New Thread(Sub()
                                    Try
                                        Dim s = m_Listener.AcceptTcpClient().GetStream()
                                        Dim buf(511) As Byte
                                        Do
                                            Dim n = s.Read(buf, 0, buf.Length)
                                            If n <= 0 Then Exit Do
                                            Dim req = buf.Take(n).ToArray()
                                            SyncLock Frames
                                                Frames.Add(BitConverter.ToString(req).Replace("-", ""))
                                            End SyncLock
                                            Dim rep = answer(req)
                                            If rep IsNot Nothing Then s.Write(rep, 0, rep.Length)
                                        Loop
                                    Catch ex As Exception
                                    End Try
                                End Sub)
            t.IsBackground = True
            t.Start()
            g_TcpClient = New TcpClient()
            g_TcpClient.Connect(IPAddress.Loopback, CType(m_Listener.LocalEndpoint, IPEndPoint).Port)
            g_isEthernetConnected = True
            g_strClientType = "TCP_RTU"
            g_isInSearching = False
            g_flgStopQuerying = False
            g_iSignalFrom = 0
        End Sub
    End Class

    Private Shared Function WithCrc(ParamArray b() As Byte) As Byte()
        Dim crc As Integer = &HFFFF
        For Each x In b
            crc = crc Xor x
            For i = 1 To 8
                crc = If((crc And 1) = 1, (crc >> 1) Xor &HA001, crc >> 1)
            Next
        Next
        Return b.Concat({CByte(crc And &HFF), CByte(crc >> 8)}).ToArray()
    End Function

    <Fact>
    Public Sub StartShowsTheInfoPageWithTheSupportedSeries()
        Ui.MainForm()
        Assert.True(Ui.Run(Function() g_frmActiveForm Is WindowsApplication1.My.MyProject.Forms.frmInfo))
        Dim text = Ui.Run(Function() WindowsApplication1.My.MyProject.Forms.frmInfo.lblInfo.Text)
        Assert.Contains(LoadLangString("0040"), text)
        Assert.Contains(LoadLangString("0049"), text)
    End Sub

    <Fact>
    Public Sub Read03HSendsACrcFrameAndReturnsTheRegisters()
        Ui.MainForm()
        Dim peer As New RtuPeer(Function(req) WithCrc(req(0), 3, 6, &H10, &H60, 0, &H2, &H4E, 0))
        Dim sData = Ui.Run(Function() modModbusRTU.Modbus03H_RTU(1, 210, 3))
        Assert.Equal("OK", g_strErrMessage)
        Assert.Equal("106000024E00", sData)
        ' 01 03 00D2 0003 and its CRC, low byte first.
        Assert.Equal("010300D20003A5F2", peer.Frames(0))
    End Sub

    <Fact>
    Public Sub ExceptionReplyGivesItsTextAndBadCrcIsRefused()
        Ui.MainForm()
        Dim answers As New Queue(Of Byte())({WithCrc(1, &H83, 2), WithCrc(1, &H83, 2), WithCrc(1, &H83, 2), WithCrc(1, &H83, 2)})
        Dim peer As New RtuPeer(Function(req) answers.Dequeue())
        Assert.Equal("", Ui.Run(Function() modModbusRTU.Modbus03H_RTU(1, 999, 1)))
        Assert.Equal("Illegal Data Address", g_strErrMessage)
        ' A read that got an answer is retried 3 more times (g_iLimitPolling), then given up.
        Assert.Equal(4, peer.Frames.Count)

        Dim bad As New RtuPeer(Function(req) {1, 6, 0, &H40, 0, &H64, 0, 0})
        Assert.Equal("", Ui.Run(Function() modModbusRTU.Modbus06H_RTU(1, 64, "100")))
        Assert.Equal("CRC Error", g_strErrMessage)
        ' Decimal "100" goes out as 0064; a write is tried 4 times.
        Assert.StartsWith("010600400064", bad.Frames(0))
        Assert.Equal(4, bad.Frames.Count)
    End Sub

    <Fact>
    Public Sub ForceAMDataWrites32BitsLowWordFirstWith06H()
        Ui.MainForm()
        Dim peer As New RtuPeer(Function(req) WithCrc(req.Take(6).ToArray()))
        Ui.Run(Sub()
                   Dim f = WindowsApplication1.My.MyProject.Forms.frmForceAMData
                   f.f_iStation = 1 : f.f_sProtocol = "RTU" : f.f_iAddr = 424
                   f.f_ulngRangeLo = 0 : f.f_ulngRangeHi = &HFFFFFFFFUI
                   f.f_iUpdateLen = 8 : f.f_iBits = 32 : f.f_ulngValue = 131073
                   f.Show()
                   f.cmdWrite.PerformClick()
               End Sub)
        Assert.Equal("OK", g_strErrMessage)
        Assert.Equal(2, peer.Frames.Count)
        Assert.StartsWith("010601A80001", peer.Frames(0))
        Assert.StartsWith("010601A90002", peer.Frames(1))
    End Sub

    <Fact>
    Public Sub TypeBTableGivesThePublishedVoltages()
        Ui.MainForm()
        Dim rows = Ui.Run(Function()
                              Dim f = WindowsApplication1.My.MyProject.Forms.frmHelpWide
                              f.f_sPass = "TypeB"
                              f.Show()
                              Dim r = {f.GridT1.RowCount, f.GridT1.Rows(100).Cells(2).Value, f.GridT1.Rows(1000).Cells(2).Value, f.GridT1.Rows(1800).Cells(2).Value}
                              f.Dispose()
                              Return r
                          End Function)
        Assert.Equal(New Object() {1801, "0.033", "4.834", "13.591"}, rows)
    End Sub
End Class
