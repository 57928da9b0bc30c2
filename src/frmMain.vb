' Declares the state of the main Windows Forms window: Win32 imports for launching a file and for
' reading or setting locale data, a Dispose override that releases the form's component container,
' the controls it exposes as fields, and the fields that carry connection, database and module
' state between event handlers. Every control field is Friend WithEvents, so methods bound with
' Handles clauses attach whenever a control is assigned to one. The OleDb connection, command and
' reader fields and the Shared serial port object live at class level, so they persist across
' calls. No field has an initializer, so each starts at its type's default: Nothing, False or 0.
Option Explicit On
Imports System.Threading
Imports System.Management
Imports System.IO.Ports
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain

#Region "Inclusion"
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' A Declare with no Ansi, Unicode or Auto modifier marshals strings as ANSI, and the alias
    ''' names the ANSI entry point, so a path or argument with characters outside the system code
    ''' page cannot reach shell32 intact. SW_SHOWNORMAL is an Integer and matches the Integer
    ''' nShowCmd without a cast.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As IntPtr, ByVal lpOperation As String, ByVal lpFile As String, _
               ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Long

    ' Windows APIs
    Private Declare Function SetLocaleInfo Lib "kernel32" Alias "SetLocaleInfoA" (ByVal Locale As Int32, ByVal LCType As Int32, ByVal lpLCData As String) As Boolean
    ''' <summary>
    ''' Takes no arguments and passes no strings, so ANSI marshalling does not matter here; the
    ''' Integer it returns has the same width as the Int32 Locale parameter of SetLocaleInfo, so it
    ''' can be passed straight through.
    ''' </summary>
    Private Declare Function GetSystemDefaultLCID Lib "kernel32" () As Integer

#End Region

#Region "Controls"
    ''' <summary>
    ''' Holds components the form owns, and Dispose releases everything in it; it stays Nothing if
    ''' nothing is ever created into it, which is why Dispose checks it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even when disposing a contained component throws,
        ' so the form's own handle and base resources are still released before the exception
        ' propagates.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects may already be finalized, so the container is touched only on the explicit
            ' Dispose path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    ''' <summary>
    ''' Each control is Friend WithEvents. Assigning a control to the field wires every method that
    ''' names the field in a Handles clause, and assigning another control or Nothing unhooks those
    ''' methods from the old one, so replacing these fields at run time moves their event handling
    ''' with them.
    ''' </summary>
    Friend WithEvents cmdDown As Button
    Friend WithEvents lbl_1060 As Label
    Friend WithEvents lbl_1055S As Label
    Friend WithEvents lbl_1055 As Label
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    ''' <summary>
    ''' Qualified as System.Windows.Forms.Timer because Imports System.Threading also brings a Timer
    ''' type into scope. This kind raises Tick on the UI thread, so its handlers can update controls
    ''' directly, and a long-running Tick handler blocks the window.
    ''' </summary>
    Friend WithEvents TimerSearch As System.Windows.Forms.Timer
    Friend WithEvents TimerSearchAudio As System.Windows.Forms.Timer
    Friend WithEvents grpAudio As GroupBox
    Friend WithEvents cmdLouder As Button
    Friend WithEvents cmdStopSec As Button
    Friend WithEvents cmdCycle As Button
    Friend WithEvents cmdPlaySec As Button
    Friend WithEvents cmdSofter As Button
    Friend WithEvents Label35 As Label
    Friend WithEvents txtSection As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents cmdAudioSettings As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lbl_3016 As Label
    Friend WithEvents lbl_3000 As Label
    ''' <summary>
    ''' Raises Tick only while Enabled is True, every Interval milliseconds, on the UI thread like
    ''' the other form timers.
    ''' </summary>
    Friend WithEvents TimerSearchWTimer As System.Windows.Forms.Timer
    Friend WithEvents grpTimeout As GroupBox
    Friend WithEvents lblMSec1 As Label
    Friend WithEvents txtTimeout As TextBox
    Friend WithEvents grpTimeSwitch As GroupBox
    Friend WithEvents txtStopTS As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents txtProtocolTS As TextBox
    Friend WithEvents txtDataTS As TextBox
    Friend WithEvents txtParityTS As TextBox
    Friend WithEvents txtDecTS As TextBox
    Friend WithEvents txtBaudRateTS As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents txtVerTS As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents txtHexTS As TextBox
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Image16 As ImageList
    Friend WithEvents Label58 As Label
    Friend WithEvents txtWriteIn As TextBox
    Friend WithEvents lbl_4848 As Label
    Friend WithEvents lbl_4000 As Label
    Friend WithEvents chkBaudRate10 As CheckBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label63 As Label
    Friend WithEvents SSTabRFValue As TabControl
    Friend WithEvents TabCounter As TabPage
    Friend WithEvents TabTimer As TabPage
    Friend WithEvents Label82 As Label
    Friend WithEvents Label83 As Label
    Friend WithEvents Label84 As Label
    Friend WithEvents Label85 As Label
    Friend WithEvents Label86 As Label
    Friend WithEvents Label87 As Label
    Friend WithEvents Label88 As Label
    Friend WithEvents txtTimer8 As TextBox
    Friend WithEvents txtTimer9 As TextBox
    Friend WithEvents txtTimer10 As TextBox
    Friend WithEvents txtTimer11 As TextBox
    Friend WithEvents txtTimer12 As TextBox
    Friend WithEvents txtTimer13 As TextBox
    Friend WithEvents txtTimer14 As TextBox
    Friend WithEvents txtTimer15 As TextBox
    Friend WithEvents Label89 As Label
    Friend WithEvents Label90 As Label
    Friend WithEvents Label91 As Label
    Friend WithEvents Label92 As Label
    Friend WithEvents Label93 As Label
    Friend WithEvents Label94 As Label
    Friend WithEvents Label95 As Label
    Friend WithEvents Label96 As Label
    Friend WithEvents txtTimer0 As TextBox
    Friend WithEvents txtTimer1 As TextBox
    Friend WithEvents txtTimer2 As TextBox
    Friend WithEvents txtTimer3 As TextBox
    Friend WithEvents txtTimer4 As TextBox
    Friend WithEvents txtTimer5 As TextBox
    Friend WithEvents txtTimer6 As TextBox
    Friend WithEvents txtTimer7 As TextBox
    Friend WithEvents Label97 As Label
    Friend WithEvents cmdRFSettings2 As Button
    Friend WithEvents cmdRFSettings1 As Button
    Friend WithEvents Label68 As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents Label70 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents txtCounter4 As TextBox
    Friend WithEvents txtCounter5 As TextBox
    Friend WithEvents txtCounter6 As TextBox
    Friend WithEvents txtCounter7 As TextBox
    Friend WithEvents Label71 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents txtCounter0 As TextBox
    Friend WithEvents txtCounter1 As TextBox
    Friend WithEvents txtCounter2 As TextBox
    Friend WithEvents txtCounter3 As TextBox
    Friend WithEvents Label64 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents Label74 As Label
    Friend WithEvents Label75 As Label
    Friend WithEvents Label77 As Label
    Friend WithEvents txtCounter12 As TextBox
    Friend WithEvents txtCounter13 As TextBox
    Friend WithEvents txtCounter14 As TextBox
    Friend WithEvents txtCounter15 As TextBox
    Friend WithEvents Label76 As Label
    Friend WithEvents Label78 As Label
    Friend WithEvents Label79 As Label
    Friend WithEvents txtCounter8 As TextBox
    Friend WithEvents txtCounter9 As TextBox
    Friend WithEvents txtCounter10 As TextBox
    Friend WithEvents txtCounter11 As TextBox
    Friend WithEvents Label80 As Label
    Friend WithEvents TabSC As TabPage
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents optClearRFValue As RadioButton
    Friend WithEvents optKeepRFValue As RadioButton
    Friend WithEvents cmdRFUpdate As Button
    Friend WithEvents cmdRFRestore As Button
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents cmdRFSettings3 As Button
    Friend WithEvents cmdRFStop As Button
    Friend WithEvents cmdRFRun As Button
    Friend WithEvents Model3016ULabel As Label
    Friend WithEvents grpARController As GroupBox
    Friend WithEvents txtStop1188 As TextBox
    Friend WithEvents Label103 As Label
    Friend WithEvents txtProtocol1188 As TextBox
    Friend WithEvents txtData1188 As TextBox
    Friend WithEvents txtParity1188 As TextBox
    Friend WithEvents txtDec1188 As TextBox
    Friend WithEvents txtBaudRate1188 As TextBox
    Friend WithEvents Label104 As Label
    Friend WithEvents txtVer1188 As TextBox
    Friend WithEvents Label105 As Label
    Friend WithEvents Label106 As Label
    Friend WithEvents Label107 As Label
    Friend WithEvents Label108 As Label
    Friend WithEvents Label109 As Label
    Friend WithEvents txtHex1188 As TextBox
    Friend WithEvents Label110 As Label
    Friend WithEvents Label111 As Label
    Friend WithEvents GridControllerCOM As DataGridView
    Friend WithEvents cboPlayModePOAO As ComboBox
    Friend WithEvents Label37 As Label
    Friend WithEvents txtSectionPOAO As TextBox
    Friend WithEvents cmdUpdatePOAO As Button
    Friend WithEvents cmdRestorePOAO As Button
    Friend WithEvents TabDongle As TabPage
    Friend WithEvents TabTimeSwitch As TabPage
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label61 As Label
    Friend WithEvents txtNextOpTime2 As TextBox
    Friend WithEvents picWTimerCh2 As PictureBox
    Friend WithEvents Label62 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents picWTimerCh1 As PictureBox
    Friend WithEvents Label53 As Label
    Friend WithEvents txtNextOpTime1 As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cmdUpdateRTC As Button
    Friend WithEvents cmdRestoreRTC As Button
    Friend WithEvents cboWeekdayRTC As ComboBox
    Friend WithEvents Label57 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents txtSecRTC As TextBox
    Friend WithEvents txtMinRTC As TextBox
    Friend WithEvents txtHourRTC As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents cmdWTimer As Button
    Friend WithEvents TabController As TabPage
    Friend WithEvents grp1188RTC As GroupBox
    Friend WithEvents cboControllerRTCMonth As ComboBox
    Friend WithEvents cboControllerRTCDay As ComboBox
    Friend WithEvents Label118 As Label
    Friend WithEvents Label117 As Label
    Friend WithEvents Label116 As Label
    Friend WithEvents txtControllerRTCWeekday As TextBox
    Friend WithEvents cmdControllerUpdateRTC As Button
    Friend WithEvents cmdControllerRestoreRTC As Button
    Friend WithEvents cboControllerRTCYear As ComboBox
    Friend WithEvents Label112 As Label
    Friend WithEvents Label113 As Label
    Friend WithEvents Label114 As Label
    Friend WithEvents txtControllerRTCSec As TextBox
    Friend WithEvents txtControllerRTCMin As TextBox
    Friend WithEvents txtControllerRTCHour As TextBox
    Friend WithEvents Label115 As Label
    ''' <summary>
    ''' Because every System.Windows.Forms.Timer here is dispatched through the same message loop,
    ''' Tick handlers of different timers never run at the same time unless a handler pumps messages
    ''' itself.
    ''' </summary>
    Friend WithEvents TimerSearch1188 As System.Windows.Forms.Timer
    Friend WithEvents cmdControllerSyncRTC As Button
    Friend WithEvents cmdDataBase As Button
    Friend WithEvents GridMonitorAll As DataGridView
    Friend WithEvents TimerInsertMonitor As System.Windows.Forms.Timer
    Friend WithEvents cmdDetailedDesc As Button
    Friend WithEvents panDetailedDesc As Panel
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label119 As Label
    Friend WithEvents Label120 As Label
    Friend WithEvents Label121 As Label
    Friend WithEvents Label122 As Label
    Friend WithEvents Label123 As Label
    Friend WithEvents Label124 As Label
    Friend WithEvents Label125 As Label
    Friend WithEvents Label126 As Label
    Friend WithEvents Label127 As Label
    Friend WithEvents Label128 As Label
    Friend WithEvents Label129 As Label
    Friend WithEvents Label130 As Label
    Friend WithEvents Label131 As Label
    Friend WithEvents Label132 As Label
    Friend WithEvents Label133 As Label
    Friend WithEvents Label134 As Label
    Friend WithEvents Label135 As Label
    Friend WithEvents Label136 As Label
    Friend WithEvents Label137 As Label
    Friend WithEvents Label138 As Label
    Friend WithEvents Label139 As Label
    Friend WithEvents Label140 As Label
    Friend WithEvents Label141 As Label
    Friend WithEvents Label142 As Label
    Friend WithEvents Label143 As Label
    Friend WithEvents Label144 As Label
    Friend WithEvents txtInterval As TextBox
    ''' <summary>
    ''' optMin and optSec are RadioButtons, and RadioButtons with AutoCheck on that share a parent
    ''' uncheck each other, so at most one of them is checked when they sit in the same container.
    ''' </summary>
    Friend WithEvents optMin As RadioButton
    Friend WithEvents optSec As RadioButton
    Friend WithEvents cmdDBWrite As Button
    Friend WithEvents cmdDBStop As Button
    Friend WithEvents lblMsgDB As Label
    Friend WithEvents cmdDBController As Button
    ''' <summary>
    ''' radSettings0 to radSettings5 are six RadioButtons declared out of numeric order; the same
    ''' sibling exclusion applies to whichever of them share a container.
    ''' </summary>
    Friend WithEvents radSettings1 As RadioButton
    Friend WithEvents radSettings0 As RadioButton
    Friend WithEvents radSettings5 As RadioButton
    Friend WithEvents radSettings4 As RadioButton
    Friend WithEvents radSettings3 As RadioButton
    Friend WithEvents radSettings2 As RadioButton
    Friend WithEvents txtControllerRTCCalibration As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Model1189Label As Label
    Friend WithEvents Model1188Label As Label
    Friend WithEvents lbl_Controller As Label
    ''' <summary>
    ''' ComColumn and C1 through C9 are ten text columns; a DataGridViewTextBoxColumn edits each
    ''' cell through a TextBox, so values typed by the user come back as strings.
    ''' </summary>
    Friend WithEvents ComColumn As DataGridViewTextBoxColumn
    Friend WithEvents C1 As DataGridViewTextBoxColumn
    Friend WithEvents C2 As DataGridViewTextBoxColumn
    Friend WithEvents C3 As DataGridViewTextBoxColumn
    Friend WithEvents C4 As DataGridViewTextBoxColumn
    Friend WithEvents C5 As DataGridViewTextBoxColumn
    Friend WithEvents C6 As DataGridViewTextBoxColumn
    Friend WithEvents C7 As DataGridViewTextBoxColumn
    Friend WithEvents C8 As DataGridViewTextBoxColumn
    Friend WithEvents C9 As DataGridViewTextBoxColumn
    Friend WithEvents txtIP3 As TextBox
    Friend WithEvents txtIP2 As TextBox
    Friend WithEvents txtIP1 As TextBox
    Friend WithEvents lblP1 As Label
    Friend WithEvents lblP3 As Label
    Friend WithEvents lblP2 As Label
    Friend WithEvents lbl_5290 As Label
    Friend WithEvents lbl_5190 As Label
    Friend WithEvents lblRFRange3 As Label
    Friend WithEvents lblRFRange4 As Label
    Friend WithEvents lblRFRange2 As Label
    Friend WithEvents lblRFRange1 As Label
    Friend WithEvents lblRFRange5 As Label
    Friend WithEvents lblRFSyncTime As Label
    Friend WithEvents txtRFSyncTime As TextBox
    Friend WithEvents lbl_5191 As Label
#End Region

#Region "Constant Variables"

    ''' <summary>
    ''' Value 1 is the Win32 show command that activates and displays a window at its normal size
    ''' and position.
    ''' </summary>
    Private Const SW_SHOWNORMAL As Integer = 1
    ''' <summary>
    ''' &amp;H800 is the Win32 LOCALE_SYSTEM_DEFAULT pseudo-locale, which resolves to the same
    ''' system default locale that GetSystemDefaultLCID reports.
    ''' </summary>
    Private Const LOCALE_SYSTEM_DEFAULT As Integer = &H800

#End Region

#Region "Variable list"
    ''' <summary>
    ''' Public String, Nothing until assigned, so calling a String method on it first throws
    ''' NullReferenceException, while the Visual Basic = operator treats Nothing as an empty string.
    ''' </summary>
    Public f_strCallProgressRet As String
    ''' <summary>
    ''' Shared, so one ClassSerialPort reference serves every frmMain instance and outlives any
    ''' single form. Assigning it from one instance replaces it for all, and it is Nothing until
    ''' first assigned.
    ''' </summary>
    Public Shared SerialPort1 As ClassSerialPort
    ' Parameters passed for frmSearch.
    Private m_iCtrlType As Integer
    Private m_isUdpOpen As Boolean

    Private m_iConnectTimeout As Integer
    Private m_flgFromSearch As Boolean
    ''' <summary>
    ''' Both fields are Integer because in a VB.NET declaration list the As clause applies to every
    ''' name before it, so m_iDisconnectedCount and m_iDisconnectedLimit each start at 0.
    ''' </summary>
    Private m_iDisconnectedCount, m_iDisconnectedLimit As Integer

    ' for ethernet server IP
    Private m_sServerIP As String
    Private m_flgExitIP As Boolean
    Private m_sOpenDBForm As String

    ' for language
    Public f_sLanguage As String
    ''' <summary>
    ''' Not part of components, so the Dispose override above leaves it alone. An OleDbConnection
    ''' holds a session only between Open and Close, and closing it is up to the code that opens it.
    ''' </summary>
    Private m_CnLanguage As OleDbConnection

    ' for tabModule

    ' for monitor window.
    Public f_Connection As OleDbConnection
    ''' <summary>
    ''' m_Command and m_Reader are kept at class level so a reader can be consumed across calls.
    ''' While an OleDbDataReader is open, its connection cannot run another command, so the reader
    ''' has to be closed before that connection is reused.
    ''' </summary>
    Private m_Command As OleDbCommand
    Private m_Reader As OleDbDataReader

    Private m_flgMandatoryStop As Boolean

    ' for template loading
    Private m_cnMonitorTemplate As OleDbConnection
    ''' <summary>
    ''' m_cnMonitorTemplate, m_cnAnalogTemplate and m_cnControllerTemplate are three separate
    ''' connections, so each can be opened and closed independently of f_Connection and of one
    ''' another.
    ''' </summary>
    Private m_cnAnalogTemplate As OleDbConnection
    Private m_cnControllerTemplate As OleDbConnection

    ' This is for form open and close
    Public f_flgFormDBMonitorIsOpen As Boolean
    ''' <summary>
    ''' An Integer rather than a Boolean, so it can hold more than two states; it starts at 0.
    ''' </summary>
    Private m_iAskingForDBTransfer As Integer
    ''' <summary>
    ''' Both are Boolean and both start False, since the As clause covers the whole list.
    ''' </summary>
    Private m_flgWriteToDB, m_isWritingToDB As Boolean

#End Region

#Region "Module Variables"

    ' Module variable
    Public f_flgFormDBControllerIsOpen As Boolean
    Private m_iStation As Integer
    Private m_sModuleType As String
    Private m_sProtocol As String
    ''' <summary>
    ''' Both are Integer and both start at 0.
    ''' </summary>
    Private m_iBaudRate, m_iPreBaudRate As Integer

    ' Check dropped module information
    Private m_flgUpdate As Boolean
    ''' <summary>
    ''' All three are String and start as Nothing.
    ''' </summary>
    Private m_sSettings, m_sCSEnable, m_sCSFlag As String
    Private m_iWaitTime As Integer
    ''' <summary>
    ''' Four String fields from one declaration, each Nothing until assigned.
    ''' </summary>
    Private m_sDI, m_sDO, m_sPODO, m_sCFS As String
    Private m_iAddr As Integer

    ' Relayout and mapping
    Private m_iPreRFID As Integer

    ' Relayout

    ' Cable structure
    Private m_sPreCboText As String
    Private m_flgPressDel As Boolean
    Private m_sModule As String
    Private m_flgByPass As Boolean

    ' Write RTC & WTimer
    Private m_dwTimeOutTick As Long     ' After the timeout, then abort this function
    Private m_sWeekday As String
    Private m_flgRTCTextChanged As Boolean
    Private m_iFocusOnWho As Integer    ' For making sure that the key press event is correct.
    ' RTC of controller
    Private m_sControllerRTCYear, m_sControllerRTCMonth, m_sControllerRTCDay As String
    Private m_flgControllerRTCTextChanged As Boolean
    ' RTC year, month, day
    Private m_sPreCboTextYear As String
    ''' <summary>
    ''' Each of the Year, Month and Day names has its own String and Boolean field, so their state
    ''' is tracked separately; the Booleans start False and the Strings start as Nothing.
    ''' </summary>
    Private m_flgPressDelYear As Boolean
    Private m_sPreCboTextMonth As String
    Private m_flgPressDelMonth As Boolean
    Private m_sPreCboTextDay As String
    Private m_flgPressDelDay As Boolean

    ' Read back
    Private m_sRet, _m_sRtcPart, m_sCaliSign As String
    Private m_i1188FocusOnWho As Integer    ' For making sure that the key press event is correct.
    Private m_iCounter As Integer

    ' RF Output-1
    Private m_sRFOutputOptions As String
    Private m_flgKeepValue As Boolean
    ' RF Output-2
    Private m_sRFModeOptions As String
    Private m_flgLogicalGateMode As Boolean

    ' Exit routines
    Private m_flgExitTextChanged As Boolean
    ''' <summary>
    ''' Like every Boolean field here, it starts False.
    ''' </summary>
    Private m_flgPortErr As Boolean
    Private m_flgJustLoaded As Boolean
    Private m_flgImage As Boolean
    ''' <summary>
    ''' Public Integer that starts at 0, which is also a valid first index, so 0 by itself cannot
    ''' tell an unset index from the first entry.
    ''' </summary>
    Public f_iModInfoIndex As Integer
    Private m_iArrCOMIndex As Integer
    ''' <summary>
    ''' Holds a reference to a TreeNode rather than a copy. It is Nothing until assigned, and it
    ''' still points at the node after that node is removed from its tree.
    ''' </summary>
    Private m_SelectedNode As TreeNode
    Private m_flgFromModule As Boolean
    Private m_iPreCOMPort As Integer

    ' For Query of DIDO
    Private m_iSearchedModules As Integer
    Private m_flgQueryDIDO As Boolean
    ''' <summary>
    ''' m_iDI, m_iDO, m_iAI and m_iAO are four Integer fields from one declaration, each 0 until
    ''' set.
    ''' </summary>
    Private m_iDI, m_iDO, m_iAI, m_iAO As Integer

    ' Input from uiModule
    Private m_sCaption As String

#End Region

End Class
