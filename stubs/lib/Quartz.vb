' Stand-in for DirectShow's QuartzTypeLib (FilgraphManager with IMediaControl, IBasicAudio and
' IMediaPosition), because DirectShow is a Windows COM library that cannot be had under Mono.
' It is a plain audio device: RenderFile keeps the file and reads its length from the WAV header,
' Run/Pause/Stop keep the play state, and CurrentPosition follows the clock while running, up to
' StopTime (the clip's end unless set). No sound is made.
Namespace Global.QuartzTypeLib

    Public Interface IMediaControl
        Sub RenderFile(ByVal strFilename As String)
        Sub Run()
        Sub Pause()
        Sub [Stop]()
        Sub StopWhenReady()
    End Interface

    Public Interface IBasicAudio
        ''' <summary>Hundredths of a decibel, -10000 (silent) to 0 (full).</summary>
        Property Volume() As Integer
    End Interface

    Public Interface IMediaPosition
        ReadOnly Property Duration() As Double
        Property CurrentPosition() As Double
        Property StopTime() As Double
    End Interface

    Public Class FilgraphManager
        Implements IMediaControl, IBasicAudio, IMediaPosition

        Private m_sFile As String
        Private m_dDuration As Double
        Private m_dStopTime As Double
        Private m_dPosition As Double
        Private m_iVolume As Integer
        Private m_flgRunning As Boolean
        Private m_dtStarted As DateTime

        ''' <summary>
        ''' Keeps the file and reads its duration from the RIFF/WAVE header: the data chunk's size
        ''' divided by the fmt chunk's average bytes per second. A file that is not a WAV file throws,
        ''' as DirectShow does for a file it cannot render.
        ''' </summary>
        Public Sub RenderFile(ByVal strFilename As String) Implements IMediaControl.RenderFile
            Dim sPath As String = strFilename
            If Not IO.File.Exists(sPath) Then sPath = strFilename.Replace("\"c, "/"c)
            Using br As New IO.BinaryReader(IO.File.OpenRead(sPath))
                If br.BaseStream.Length < 12 OrElse New String(br.ReadChars(4)) <> "RIFF" Then Throw New System.Runtime.InteropServices.COMException("Cannot render " & strFilename, &H80040265)
                br.ReadInt32()
                If New String(br.ReadChars(4)) <> "WAVE" Then Throw New System.Runtime.InteropServices.COMException("Cannot render " & strFilename, &H80040265)
                Dim iBytesPerSec As Integer = 0
                Dim lData As Long = -1
                While br.BaseStream.Position + 8 <= br.BaseStream.Length
                    Dim sId As String = New String(br.ReadChars(4))
                    Dim lSize As Long = br.ReadUInt32()
                    Dim lNext As Long = br.BaseStream.Position + lSize + (lSize And 1)
                    If sId = "fmt " Then
                        br.ReadInt16() : br.ReadInt16() : br.ReadInt32()
                        iBytesPerSec = br.ReadInt32()
                    ElseIf sId = "data" Then
                        lData = Math.Min(lSize, br.BaseStream.Length - br.BaseStream.Position)
                        Exit While
                    End If
                    br.BaseStream.Position = lNext
                End While
                If iBytesPerSec <= 0 OrElse lData < 0 Then Throw New System.Runtime.InteropServices.COMException("Cannot render " & strFilename, &H80040265)
                m_dDuration = lData / iBytesPerSec
            End Using
            m_sFile = strFilename
            m_dStopTime = m_dDuration
            m_dPosition = 0
            m_flgRunning = False
        End Sub

        Public Sub Run() Implements IMediaControl.Run
            If m_sFile Is Nothing Then Throw New System.Runtime.InteropServices.COMException("No file rendered", &H80040209)
            m_dPosition = CurrentPosition
            If m_dPosition >= m_dStopTime Then m_dPosition = m_dStopTime
            m_dtStarted = DateTime.Now
            m_flgRunning = True
        End Sub

        Public Sub Pause() Implements IMediaControl.Pause
            m_dPosition = CurrentPosition
            m_flgRunning = False
        End Sub

        Public Sub [Stop]() Implements IMediaControl.Stop
            m_dPosition = CurrentPosition
            m_flgRunning = False
        End Sub

        Public Sub StopWhenReady() Implements IMediaControl.StopWhenReady
            [Stop]()
        End Sub

        Public Property Volume() As Integer Implements IBasicAudio.Volume
            Get
                Return m_iVolume
            End Get
            Set(ByVal value As Integer)
                If value < -10000 OrElse value > 0 Then Throw New ArgumentException("Volume out of range -10000..0")
                m_iVolume = value
            End Set
        End Property

        Public ReadOnly Property Duration() As Double Implements IMediaPosition.Duration
            Get
                Return m_dDuration
            End Get
        End Property

        Public Property CurrentPosition() As Double Implements IMediaPosition.CurrentPosition
            Get
                If Not m_flgRunning Then Return m_dPosition
                Return Math.Min(m_dStopTime, m_dPosition + (DateTime.Now - m_dtStarted).TotalSeconds)
            End Get
            Set(ByVal value As Double)
                m_dPosition = Math.Max(0, Math.Min(m_dDuration, value))
                m_dtStarted = DateTime.Now
            End Set
        End Property

        Public Property StopTime() As Double Implements IMediaPosition.StopTime
            Get
                Return m_dStopTime
            End Get
            Set(ByVal value As Double)
                m_dStopTime = Math.Max(0, Math.Min(m_dDuration, value))
            End Set
        End Property
    End Class

    Public Class FilgraphManagerClass
        Inherits FilgraphManager
    End Class

End Namespace
