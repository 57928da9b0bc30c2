' Holds the state of the audio settings form, with three separate sets of DirectShow interfaces so
' that playing, recording and a temporary graph can each be controlled apart, plus file names,
' timing values and status flags; the constructor only builds the designer controls.
Partial Public Class frmAudioSettings
    Public f_sProtocol As String
    Public f_iStation As Integer
    ''' <summary>
    ''' Interfaces for the playback graph: volume, run/stop, and position.
    ''' </summary>
    Private objAudioPlay As QuartzTypeLib.IBasicAudio
    Private objControlPlay As QuartzTypeLib.IMediaControl
    Private objPositionPlay As QuartzTypeLib.IMediaPosition

    ''' <summary>
    ''' The temporary set has control and position but no IBasicAudio, so its volume cannot be set
    ''' through these fields.
    ''' </summary>
    Private objControlTemp As QuartzTypeLib.IMediaControl
    Private objPositionTemp As QuartzTypeLib.IMediaPosition

    ''' <summary>
    ''' Interfaces for the recording graph, kept apart from the playback set.
    ''' </summary>
    Private objAudioRecord As QuartzTypeLib.IBasicAudio
    Private objControlRecord As QuartzTypeLib.IMediaControl
    Private objPositionRecord As QuartzTypeLib.IMediaPosition

    Private m_sTabFName As String
    Private m_sAudFName As String
    Private m_iDuration As Integer
    Private m_iMin As Integer
    Private m_iSec As Integer
    Private m_flgPlaying As Boolean
    Private m_isKeyDown As Boolean
    Private m_flgExitDo As Boolean
    Private m_flgCancel As Boolean
    Private m_strStatus As String
    Private m_flgExitValueChanged As Boolean
    Private m_sFormTitle As String = "Audio Settings - "
    Public f_sNewFName As String = "NewFile.tab"
    Private m_iTotalDuration As Integer

    Private m_lngBaseTick As Long
    Private m_iDiffTick As Integer
    Private m_iDiffRef As Integer
    Private m_isRecording As Boolean

    ''' <summary>
    ''' In VB.NET all three of these variables are typed String, not just the last.
    ''' </summary>
    Private m_sStation, m_sData, m_sRet As String


#Region "Data Type Structures"


#End Region

    Private arrFiles() As structFile

    Private m_iSelectedIndex As Integer
    Private m_iRowCount As Integer
    ''' <summary>
    ''' InitializeComponent must run before any control on the form is used.
    ''' </summary>
    Public Sub New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


End Class
