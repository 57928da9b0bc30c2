Imports System.Diagnostics

''' <summary>Device part: the program's Win32 Declares resolve on this machine, and its serial path
''' (Open_CommMDI on COM3, modModbusRTU/modModbusASCII) reaches the modules of the device stand-in
''' (stubs/device-up.sh, stubs/device/modules.txt): the test process runs with LD_PRELOAD of
''' stubs/native/libwin32.so, as stubs/start.sh runs the program.</summary>
Public Class DeviceTests

    Private Shared ReadOnly m_Up As New Lazy(Of String)(AddressOf StartDevice)

    ''' <summary>Starts the device side (idempotent) with COM3 linked in this test's folders.</summary>
    Private Shared Function StartDevice() As String
        ' The repository holds the test's folder (tests/bin/...) or the folder it runs in.
        Dim root As String = Nothing
        For Each sFrom In {AppDomain.CurrentDomain.BaseDirectory, Environment.CurrentDirectory}
            Dim d = New IO.DirectoryInfo(sFrom)
            Do While root Is Nothing AndAlso d IsNot Nothing
                If IO.File.Exists(IO.Path.Combine(d.FullName, "stubs", "device-up.sh")) Then root = d.FullName
                d = d.Parent
            Loop
        Next
        Assert.True(root IsNot Nothing, "stubs/device-up.sh not found")
        Dim psi As New ProcessStartInfo("sh", IO.Path.Combine(root, "stubs", "device-up.sh")) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        psi.EnvironmentVariables("DEVICE_LINK_DIRS") = AppDomain.CurrentDomain.BaseDirectory & " " & Environment.CurrentDirectory
        Using p = Process.Start(psi)
            Dim sOut = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            Assert.True(p.ExitCode = 0, sOut)
            Return sOut
        End Using
    End Function

    ''' <summary>Opens COM3 as the program does, at the given line setting.</summary>
    Private Shared Sub OpenCom3(iBaud As Integer, sParity As String)
        Dim unused = m_Up.Value
        Ui.MainForm()
        Ui.Run(Sub()
                   If SerialPort1.IsOpen Then SerialPort1.Close()
                   g_isEthernetConnected = False : g_strClientType = ""
                   g_isInSearching = False : g_flgStopQuerying = False : g_iSignalFrom = 0
                   g_iCOMPort = 3
                   Assert.True(Open_CommMDI(iBaud, sParity, 8, 1, False) = 0, "COM3: " & WindowsApplication1.My.MyProject.Forms.frmNone.lblMessage.Text & " (LD_PRELOAD of stubs/native/libwin32.so?)")
               End Sub)
    End Sub

    <Fact>
    Public Sub SerialRtuAndAsciiReadTheModuleTypeAndReadBackAWrite()
        OpenCom3(9600, "n")
        Try
            ' Station 11 is a 1060, station 12 a 1060N: type, suffix, firmware at 210-212.
            Assert.Equal("106000000102", Ui.Run(Function() modModbusRTU.Modbus03H_RTU(11, 210, 3)))
            Assert.Equal("10604E000102", Ui.Run(Function() modModbusASCII.Modbus03H_ASCII(12, 210, 3)))
            Ui.Run(Function() modModbusRTU.Modbus06H_RTU(11, 100, "4660"))
            Assert.Equal("OK", g_strErrMessage)
            Assert.Equal("1234", Ui.Run(Function() modModbusASCII.Modbus03H_ASCII(11, 100, 1)))
            ' An address the module lacks gets an exception reply.
            Assert.Equal("", Ui.Run(Function() modModbusRTU.Modbus03H_RTU(11, 20000, 1)))
            Assert.Equal("Illegal Data Address", g_strErrMessage)
        Finally
            Ui.Run(Sub() SerialPort1.Close())
        End Try
    End Sub

    <Fact>
    Public Sub OnlyTheModuleWithThePortsLineSettingAnswers()
        OpenCom3(19200, "e")
        Try
            ' Station 38 (a 1010) talks 19200,e,8,1; station 11 talks 9600,n,8,1.
            Assert.Equal("1010", Strings.Left(Ui.Run(Function() modModbusRTU.Modbus03H_RTU(38, 210, 3)), 4))
            Assert.Equal("", Ui.Run(Function() modModbusRTU.Modbus03H_RTU(11, 210, 3)))
        Finally
            Ui.Run(Sub() SerialPort1.Close())
        End Try
    End Sub
End Class
