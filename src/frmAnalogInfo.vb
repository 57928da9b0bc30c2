Imports WindowsApplication1.modGeneral
Imports WindowsApplication1.modSystem
Imports WindowsApplication1.modSerial
Imports WindowsApplication1.modComm
Imports WindowsApplication1.modGlobal
Imports WindowsApplication1.modDatabase
Imports WindowsApplication1.modHistalTrend

Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer

    Friend WithEvents bb8 As System.Windows.Forms.Button
    Friend WithEvents bb9 As System.Windows.Forms.Button
    Friend WithEvents bb10 As System.Windows.Forms.Button
    Friend WithEvents bb11 As System.Windows.Forms.Button
    Friend WithEvents bb12 As System.Windows.Forms.Button
    Friend WithEvents bb13 As System.Windows.Forms.Button
    Friend WithEvents bb15 As System.Windows.Forms.Button
    Friend WithEvents bb14 As System.Windows.Forms.Button
    Friend WithEvents bb0 As System.Windows.Forms.Button
    Friend WithEvents bb1 As System.Windows.Forms.Button
    Friend WithEvents bb2 As System.Windows.Forms.Button
    Friend WithEvents bb3 As System.Windows.Forms.Button
    Friend WithEvents bb4 As System.Windows.Forms.Button
    Friend WithEvents bb5 As System.Windows.Forms.Button
    Friend WithEvents bb7 As System.Windows.Forms.Button
    Friend WithEvents bb6 As System.Windows.Forms.Button
    Friend WithEvents bb120 As System.Windows.Forms.Button
    Friend WithEvents bb121 As System.Windows.Forms.Button
    Friend WithEvents bb122 As System.Windows.Forms.Button
    Friend WithEvents bb123 As System.Windows.Forms.Button
    Friend WithEvents bb124 As System.Windows.Forms.Button
    Friend WithEvents bb125 As System.Windows.Forms.Button
    Friend WithEvents bb127 As System.Windows.Forms.Button
    Friend WithEvents bb126 As System.Windows.Forms.Button
    Friend WithEvents bb112 As System.Windows.Forms.Button
    Friend WithEvents bb113 As System.Windows.Forms.Button
    Friend WithEvents bb114 As System.Windows.Forms.Button
    Friend WithEvents bb115 As System.Windows.Forms.Button
    Friend WithEvents bb116 As System.Windows.Forms.Button
    Friend WithEvents bb117 As System.Windows.Forms.Button
    Friend WithEvents bb119 As System.Windows.Forms.Button
    Friend WithEvents bb118 As System.Windows.Forms.Button
    Friend WithEvents bb104 As System.Windows.Forms.Button
    Friend WithEvents bb105 As System.Windows.Forms.Button
    Friend WithEvents bb106 As System.Windows.Forms.Button
    Friend WithEvents bb107 As System.Windows.Forms.Button
    Friend WithEvents bb108 As System.Windows.Forms.Button
    Friend WithEvents bb109 As System.Windows.Forms.Button
    Friend WithEvents bb111 As System.Windows.Forms.Button
    Friend WithEvents bb110 As System.Windows.Forms.Button
    Friend WithEvents bb96 As System.Windows.Forms.Button
    Friend WithEvents bb97 As System.Windows.Forms.Button
    Friend WithEvents bb98 As System.Windows.Forms.Button
    Friend WithEvents bb99 As System.Windows.Forms.Button
    Friend WithEvents bb100 As System.Windows.Forms.Button
    Friend WithEvents bb101 As System.Windows.Forms.Button
    Friend WithEvents bb103 As System.Windows.Forms.Button
    Friend WithEvents bb102 As System.Windows.Forms.Button
    Friend WithEvents bb88 As System.Windows.Forms.Button
    Friend WithEvents bb89 As System.Windows.Forms.Button
    Friend WithEvents bb90 As System.Windows.Forms.Button
    Friend WithEvents bb91 As System.Windows.Forms.Button
    Friend WithEvents bb92 As System.Windows.Forms.Button
    Friend WithEvents cmdSwitch7 As System.Windows.Forms.Button
    Friend WithEvents cmdPen7 As System.Windows.Forms.Button
    Friend WithEvents cmdAlarm10 As System.Windows.Forms.Button
    Friend WithEvents lblLowL10 As System.Windows.Forms.Label
    Friend WithEvents lblLowR10 As System.Windows.Forms.Label
    Friend WithEvents lblHighL10 As System.Windows.Forms.Label
    Friend WithEvents lblHighR10 As System.Windows.Forms.Label
    Friend WithEvents cmdSwitch10 As System.Windows.Forms.Button
    Friend WithEvents cmdPen10 As System.Windows.Forms.Button
    Friend WithEvents cmdAlarm9 As System.Windows.Forms.Button
    Friend WithEvents lblLowL9 As System.Windows.Forms.Label
    Friend WithEvents lblLowR9 As System.Windows.Forms.Label
    Friend WithEvents lblHighL9 As System.Windows.Forms.Label
    Friend WithEvents lblHighR9 As System.Windows.Forms.Label
    Friend WithEvents cmdSwitch9 As System.Windows.Forms.Button
    Friend WithEvents cmdPen9 As System.Windows.Forms.Button
    Friend WithEvents cmdAlarm8 As System.Windows.Forms.Button
    Friend WithEvents lblLowL8 As System.Windows.Forms.Label
    Friend WithEvents lblLowR8 As System.Windows.Forms.Label
    Friend WithEvents lblHighL8 As System.Windows.Forms.Label
    Friend WithEvents lblHighR8 As System.Windows.Forms.Label
    Friend WithEvents cmdSwitch8 As System.Windows.Forms.Button
    Friend WithEvents cmdPen8 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblRTStatusII As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdMainAlarm As System.Windows.Forms.Button
    Friend WithEvents cmdAudioFile As System.Windows.Forms.Button
    ''' <summary>
    ''' Same UI-thread rules as Timer1. Sound started from a tick keeps playing after the handler
    ''' returns.
    ''' </summary>
    Friend WithEvents TimerAlarm As System.Windows.Forms.Timer
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn

#End Region

#Region " variables "

    ''' <summary>
    ''' These are the decimal forms of the Win32 values: 70 is 0x46. WM_WINDOWPOSCHANGING's lParam
    ''' points to a WINDOWPOS structure that a handler can change before a move or resize takes
    ''' effect. No WinForms event carries these messages, so they are seen only in WndProc or a
    ''' message filter.
    ''' </summary>
    Private Const WM_WINDOWPOSCHANGING As Integer = 70
    ''' <summary>
    ''' 274 is 0x112. The system command arrives in wParam, not lParam.
    ''' </summary>
    Private Const WM_SYSCOMMAND As Integer = 274
    ''' <summary>
    ''' 61472 is 0xF020. Windows uses the low four bits of a WM_SYSCOMMAND wParam internally, so a
    ''' test against this value matches every minimize request only after wParam is masked with
    ''' &amp;HFFF0.
    ''' </summary>
    Private Const SC_MINIMIZE As Integer = 61472

    'These variables below are used to record the protocol information via serial port
    'as it redirects to other dialogboxes
    Public f_sProtocol As String
    ''' <summary>
    ''' Public, so any form holding this instance can read and change these. A value stays until it
    ''' is overwritten, including one left by an earlier connection.
    ''' </summary>
    Public f_iBaudRate As Integer
    Public f_iStation As Integer
    Public f_sSettings As String
    Public f_sModuleType As String

    'to denote it is going to read serial number information
    'procedure is still running or not
    Private m_flgPollingErr As Boolean

    Public f_sDatabaseFile As String
    ''Used in the loop of deleting some handle and pointers in the database. There're three level for loop,

    Private m_isFromResize As Boolean

    Private m_flgExitTabChanged As Boolean
    Private m_sSNum As String

    Private m_flgTabControllerLoaded As Boolean
    Private m_flgTabDatabaseLoaded As Boolean
    Private m_flgTabHistTrendLoaded As Boolean
    Private m_flgTabRTTrendLoaded As Boolean

    ''Theses varibles declared here are used for the Auxiliary Memory
    ''and sub-auxiliary memory as well
    ''By using the index array control, we can clearly find the coordination
    ''is right or wrong, by checking its index number

    ''' <summary>
    ''' String fields start as Nothing. Calling a member such as .Length or .Trim on one before it
    ''' is assigned throws NullReferenceException. VB's Len and Trim functions accept Nothing.
    ''' </summary>
    Private m_sWeekday As String
    Private m_sYear As String
    Private m_sMonth As String
    Private m_sDay As String
    Private m_sHour As String
    Private m_sMin As String
    Private m_sSec As String
    ''On 20 Oct. 2007
    Private m_sConnect As String
    Private m_sStatsMsg As String
    Private m_iIntervalSecond As Integer

    ''' <summary>
    ''' Integer fields start at 0 until assigned, so a 0 here cannot be told apart from a reading of
    ''' 0.
    ''' </summary>
    Private m_iAQ0 As Integer
    Private m_iAQ1 As Integer
    Private m_iAI0 As Integer
    Private m_iAI1 As Integer
    Private m_iAI2 As Integer
    Private m_iAI3 As Integer
    Private m_iAI4 As Integer
    Private m_iAI5 As Integer
    Private m_iAI6 As Integer
    Private m_iAI7 As Integer
    Private m_flgAI7 As Boolean
    ''' <summary>
    ''' While m_Reader is open its connection is busy, so the reader has to be closed before
    ''' m_Command runs again or the connection closes. The reader is forward-only. Read returns
    ''' False once rows run out, and on an empty result it returns False on the first call.
    ''' </summary>
    Private m_Command As OleDbCommand
    Private m_Reader As OleDbDataReader
    Private m_flgMandatoryStop As Boolean
    Private m_sSql As String

    Private m_flgExportingToExcel As Boolean
    Private m_flgJustLoaded As Boolean

    ''Use to check the timer interval is stable or not
    Public f_sPreSettings As String
    ''  Used to save the setting for Analog Monitor function
    '' This variable declared here is used for check the variable is
    '' just loaded or not before monitor button is clicked
    Private m_sFirmware As String
    ''Record the firmware version got from the Analog Protocol
    ''This variable is denoted to the table name in the Analog protocol
    ''When there is new version firmware, we only have to add the forward submenu in database
    ''We don't need to change the coding in the program
    Private m_sTable As String

    Private m_iRet As Integer
    Private m_sTemp As String
    Private m_sInsert As String
    Private m_sLastDBFile As String
    Private m_iInterTemp As Integer
    Private m_iHistMinTemp As Integer
    Private m_iHistMaxTemp As Integer
    ''Added variables on April 21, 2008
    Private m_flgWriteToDB As Boolean
    Private m_lngLastWrite As Long

    Private m_flgExitDisplayValueChanged As Boolean

    Private m_iQueryCount As Integer
    Private m_iHistTrendLength As Integer
    Public f_sData As String
    Public f_iMax As Integer
    Public f_iHigh As Integer
    ''' <summary>
    ''' Public like the f_ fields. f_flgCancel starts as False and afterwards keeps whatever the
    ''' last writer left in it.
    ''' </summary>
    Public LowValue As Integer
    Public f_flgCancel As Boolean

    Private m_flgMainSwitchOnOff As Boolean
    Private m_flgMainAlarmOnOff As Boolean
    Private m_ChartSpace As AxOWC11.AxChartSpace
    ''' <summary>
    ''' COM reference to a chart that lives inside a chart space. It stays usable only while that
    ''' chart and its host control exist. After the charts are cleared or the control is recreated,
    ''' it has to be fetched again.
    ''' </summary>
    Private m_ChartRealTime As Microsoft.Office.Interop.Owc11.ChChart
    Private m_sAudioFile As String
    ''' <summary>
    ''' IBasicAudio.Volume runs in hundredths of a decibel, from -10000 (silent) to 0 (full volume).
    ''' For example, -2000 is 20 dB below full. These are COM references and keep the DirectShow
    ''' objects alive until they are dropped and collected or released with
    ''' Marshal.ReleaseComObject.
    ''' </summary>
    Private objAudioPlay As QuartzTypeLib.IBasicAudio
    ''' <summary>
    ''' IMediaControl.Run returns at once while the clip plays on. Stop halts playback but does not
    ''' seek back to the start.
    ''' </summary>
    Private objControlPlay As QuartzTypeLib.IMediaControl
    ''' <summary>
    ''' CurrentPosition is a Double in seconds. Setting it to 0 rewinds the clip, so a sound stopped
    ''' part-way starts from the beginning when it is run again.
    ''' </summary>
    Private objPositionPlay As QuartzTypeLib.IMediaPosition

#End Region

End Class
