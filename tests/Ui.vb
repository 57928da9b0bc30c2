Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs test code on one UI thread with a message loop, as the program runs: the default
''' form instances (My.Forms) belong to that thread and its timers tick while a test waits.</summary>
Public Module Ui
    Private m_Host As Form
    Private ReadOnly m_Ready As New ManualResetEvent(False)

    Private Sub Start()
        If m_Host IsNot Nothing Then Return
        Dim t As New Thread(Sub()
                                m_Host = New Form With {.ShowInTaskbar = False, .Opacity = 0}
                                AddHandler m_Host.Load, Sub() m_Ready.Set()
                                Application.Run(m_Host)
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        m_Ready.WaitOne()
    End Sub

    Public Function Run(Of T)(f As Func(Of T)) As T
        Start()
        Return CType(m_Host.Invoke(f), T)
    End Function

    Public Sub Run(a As Action)
        Start()
        m_Host.Invoke(a)
    End Sub

    ''' <summary>Waits, with the UI thread's message loop running, until the condition holds on it.</summary>
    Public Function WaitFor(cond As Func(Of Boolean), Optional ms As Integer = 5000) As Boolean
        Dim sw = Diagnostics.Stopwatch.StartNew()
        Do
            If Run(cond) Then Return True
            Thread.Sleep(50)
        Loop While sw.ElapsedMilliseconds < ms
        Return False
    End Function

    ''' <summary>The program's main window, started as the program starts it (frmMainMDI's Load runs once).</summary>
    Public Function MainForm() As frmMainMDI
        Return Run(Function()
                       Dim f = WindowsApplication1.My.MyProject.Forms.frmMainMDI
                       If Not f.Visible Then f.Show()
                       Return f
                   End Function)
    End Function
End Module
