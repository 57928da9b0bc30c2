Imports System.Threading
Imports System.Collections.Concurrent

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs test code on one UI thread with a message loop, as the program runs: the default
''' form instances (My.Forms) belong to that thread's own context and its timers tick while a test
''' waits. Work is handed over through a queue that a timer of the thread empties (Control.Invoke
''' would run it in the test thread's context, where Mono's VB runtime keeps other default instances).</summary>
Public Module Ui
    Private m_Started As Boolean
    Private ReadOnly m_Ready As New ManualResetEvent(False)
    Private ReadOnly m_Work As New BlockingCollection(Of Tuple(Of Func(Of Object), ManualResetEvent, Object()))
    ''' <summary>The texts of the message boxes the program showed; each is answered with MsgBoxAnswer.</summary>
    Public ReadOnly Messages As New List(Of String)
    Public MsgBoxAnswer As DialogResult = DialogResult.No
    ''' <summary>Exceptions the program's event handlers let through (Mono would otherwise exit).</summary>
    Public ReadOnly Errors As New List(Of Exception)

    Private Sub Start()
        If m_Started Then Return
        m_Started = True
        Dim t As New Thread(Sub()
                                Dim pump As New System.Windows.Forms.Timer With {.Interval = 10}
                                AddHandler Application.ThreadException, Sub(o, e) Errors.Add(e.Exception)
                                AddHandler pump.Tick, Sub()
                                                          For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                                              Messages.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                                                              box.DialogResult = MsgBoxAnswer
                                                              box.Close()
                                                          Next
                                                          Dim w As Tuple(Of Func(Of Object), ManualResetEvent, Object()) = Nothing
                                                          While m_Work.TryTake(w)
                                                              Try
                                                                  w.Item3(0) = w.Item1()()
                                                              Catch ex As Exception
                                                                  w.Item3(1) = ex
                                                              End Try
                                                              w.Item2.Set()
                                                          End While
                                                      End Sub
                                pump.Start()
                                m_Ready.Set()
                                Application.Run()
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        m_Ready.WaitOne()
    End Sub

    Public Function Run(Of T)(f As Func(Of T)) As T
        Start()
        Dim done As New ManualResetEvent(False)
        Dim result(1) As Object
        m_Work.Add(Tuple.Create(Of Func(Of Object), ManualResetEvent, Object())(Function() f(), done, result))
        done.WaitOne()
        If result(1) IsNot Nothing Then Throw New Exception("On the UI thread: " & result(1).ToString())
        Return CType(result(0), T)
    End Function

    Public Sub Run(a As Action)
        Run(Function()
                a()
                Return True
            End Function)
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
