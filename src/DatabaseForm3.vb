' Declares the state of a Windows Forms form, which is control references for labels, buttons,
' text boxes, combo boxes, data grids with their text columns, a tab page and menu items, followed
' by a large block of plain fields. The fields repeat a few shapes: Public settings for serial and
' Ethernet links; three parallel record-navigation sets (main, sub and an unprefixed one), each
' holding a DataTable, row count, current row, SQL fragments, a key and mode flags; and per-view
' trios of main ID, sub ID and call count. Controller readings, OLE DB command objects, a chart
' and DirectShow audio interfaces complete it. The class body here only declares storage, so every
' field starts at its type's default: Nothing for strings, objects and arrays, 0 for numbers,
' False for flags.
Imports System.IO.Ports
Imports System.Threading
Imports System.Management
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.Odbc

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as IContainer, the holder the Windows Forms designer pattern uses for non-control
    ''' components so they can be disposed together; it is Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend WithEvents lets any Sub in the class attach to these controls' events with a Handles
    ''' clause, and assigning a new object to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents lblNotes3 As System.Windows.Forms.Label
    Friend WithEvents lblNotes2 As System.Windows.Forms.Label
    Friend WithEvents lblNotes1 As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents MDesc As System.Windows.Forms.TextBox
    Friend WithEvents MainID As System.Windows.Forms.TextBox
    Friend WithEvents lblAlarmMDescChi As System.Windows.Forms.Label
    Friend WithEvents lblMainID As System.Windows.Forms.Label
    Friend WithEvents btnPrevious1 As System.Windows.Forms.Button
    Friend WithEvents btnNext1 As System.Windows.Forms.Button
    Friend WithEvents btnLast1 As System.Windows.Forms.Button
    Friend WithEvents btnFirst1 As System.Windows.Forms.Button
    Friend WithEvents TabTag As System.Windows.Forms.TabPage
    Friend WithEvents Category As System.Windows.Forms.TextBox
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents Tags As System.Windows.Forms.TextBox
    Friend WithEvents lblTag As System.Windows.Forms.Label
    Friend WithEvents sAlias As System.Windows.Forms.TextBox
    Friend WithEvents lblAlias As System.Windows.Forms.Label
    Friend WithEvents lblSCateTag As System.Windows.Forms.Label
    Friend WithEvents cboSCateTag As System.Windows.Forms.ComboBox
    Friend WithEvents lblMCateTag As System.Windows.Forms.Label
    Friend WithEvents cboMCateTag As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnLast As System.Windows.Forms.Button
    Friend WithEvents btnFirst As System.Windows.Forms.Button
    Friend WithEvents lblRemotePort2 As System.Windows.Forms.Label
    Friend WithEvents lblRIPAddress2 As System.Windows.Forms.Label
    Friend WithEvents lblIP2 As System.Windows.Forms.Label
    Friend WithEvents lblTitlePort As System.Windows.Forms.Label
    Friend WithEvents lblms2 As System.Windows.Forms.Label
    Friend WithEvents lblms3 As System.Windows.Forms.Label
    Friend WithEvents lblms1 As System.Windows.Forms.Label
    Friend WithEvents ItemAM9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemAM10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemAM11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemAM12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblAllTagsDFlagRM As System.Windows.Forms.Label
    Friend WithEvents GridTagDFlagRM As System.Windows.Forms.DataGridView
    Friend WithEvents lblAllTagsAFlagRAM As System.Windows.Forms.Label
    Friend WithEvents GridTagAFlagRAM As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Six suffixes (AFlag, AQ, AI, DFlag, DQ, DI) each get the same four columns of Tag, Value,
    ''' Alias and Index, alongside eight generically numbered columns.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TagAFlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueAFlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AliasAFlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndexAFlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TagAQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueAQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AliasAQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndexAQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TagAI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueAI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AliasAI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndexAI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TagDFlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueDFlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AliasDFlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndexDFlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TagDQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueDQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AliasDQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndexDQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TagDI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ValueDI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AliasDI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndexDI As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Decimal forms of the Win32 message identifiers 0x46 and 0x112 and the system command 0xF020,
    ''' kept as Integer so they compare directly against a message's numeric fields.
    ''' </summary>
    Private Const WM_WINDOWPOSCHANGING As Integer = 70
    Private Const WM_SYSCOMMAND As Integer = 274
    Private Const SC_MINIMIZE As Integer = 61472

    ''' <summary>
    ''' False by default, so the Ethernet path is off until something sets this.
    ''' </summary>
    Public UseTcp As Boolean

    'PortSetup
    Public f_sProtocol As String
    ''' <summary>
    ''' Serial settings are Public fields rather than properties, so any code holding the form can
    ''' change them with no validation or change notification.
    ''' </summary>
    Public f_iBaudRate As Integer
    Public f_iStation As Integer
    Public f_sSettings As String
    Public f_sModuleType As String
    Public f_sCOMPortWrite As String
    Public f_sProtocolWrite As String
    'Ethernet Setup
    Public f_sProtocolEthernet As String
    ''' <summary>
    ''' Ethernet addresses are kept as strings, not parsed address types, so nothing here checks
    ''' their format.
    ''' </summary>
    Public f_sIPEthernet As String
    Public f_sServerIPEthernet As String
    'This flag tells the program that whether the refresh button is clicked on the page that displays
    Public f_flgRefreshDB1188 As Boolean
    Public f_flgIOUpdate As Boolean
    'Main and Subservice Category
    Public f_sPrimaryCategory As String
    Public f_sSecondaryCategory As String

    'Used to tell the timer can do the work
    Private m_flgPollingErr As Boolean

    Private m_iConnectTimeout As Integer
    ''' <summary>
    ''' Counter and limit are separate Integers that both start at 0, so the limit has no effect
    ''' until it is given a value.
    ''' </summary>
    Private m_iDisconnectedCount As Integer
    'The number of retries before the connection is terminated
    Private m_iDisconnectedLimit As Integer


    Private m_iGridAnalogHeight As Integer

    ''' <summary>
    ''' First of three parallel navigation sets; the row count and current row are plain Integers
    ''' with nothing in the declarations tying them to the DataTable, so they must be kept in step
    ''' with it whenever the table is reloaded or changed.
    ''' </summary>
    Private m_dtMainTable As DataTable
    Private m_sMainTableName As String
    Private m_iMainRowCount As Integer
    Private m_iMainCurrentRow As Integer
    Private m_sMainStatus As String
    Private m_sMainAction As String
    ''' <summary>
    ''' The query is held as separate fragments (select, and, order by) that are joined into SQL
    ''' text rather than passed as parameters.
    ''' </summary>
    Private m_sMainSelectFrom As String
    Private m_sMainAnd As String
    Private m_sMainOrderBy As String
    ''' <summary>
    ''' Declared As Object, so the key can hold any type and is used late-bound.
    ''' </summary>
    Private m_objMainKey As Object
    Private m_objMainUpdateFocus As Object

    ''' <summary>
    ''' Four independent Booleans, so nothing in their types stops more than one mode from being
    ''' True at once.
    ''' </summary>
    Private m_flgMainAdd As Boolean
    Private m_flgMainUpdate As Boolean
    Private m_flgMainDel As Boolean
    Private m_flgMainQuery As Boolean

    ''' <summary>
    ''' Sub set mirrors the main set but adds a WHERE fragment, five untyped AND terms and a LIKE
    ''' fragment, allowing up to seven filter pieces per query.
    ''' </summary>
    Private m_dtSubTable As DataTable
    Private m_sSubTableName As String
    Private m_sAliasName As String
    Private m_iSubRowCount As Integer
    Private m_iSubCurrentRow As Integer
    Private m_sSubStatus As String
    Private m_sSubAction As String
    Private m_sSubSelectFrom As String
    Private m_sSubWhere As String
    Private m_objSubAnd1 As Object
    Private m_objSubAnd2 As Object
    Private m_objSubAnd3 As Object
    Private m_objSubAnd4 As Object
    Private m_objSubAnd5 As Object
    Private m_sSubAndLike As String
    Private m_sSubOrderBy As String
    Private m_objSubKey As Object
    Private m_objSubUpdateFocus As Object

    Private m_flgSubAdd As Boolean
    Private m_flgSubUpdate As Boolean
    Private m_flgSubDel As Boolean
    Private m_flgSubQuery As Boolean

    ''' <summary>
    ''' Third set uses the same shape without a prefix; its status field is named m_sTagStatus, not
    ''' m_sStatus.
    ''' </summary>
    Private m_dtTable As DataTable
    Private m_sTableName As String
    Private m_iRowCount As Integer
    Private m_iCurrentRow As Integer
    Private m_sTagStatus As String
    Private m_sAction As String
    Private m_sSelectFrom As String
    Private m_sAnd As String
    Private m_sOrderBy As String
    Private m_objKey As Object
    Private m_objUpdateFocus As Object

    Public f_sDatabaseFile As String

    ''' <summary>
    ''' Guard flags that start False; they let event code tell loading or resize activity apart from
    ''' user edits.
    ''' </summary>
    Private m_isLoading As Boolean
    Private m_isFromResize As Boolean

    'Tab-Digital
    'Tab-Input&Output
    'Tab-Digital-Flag
    'Tab-Digital-I/O
    'Tab-Analog

    Private m_arrCateMain() As structMain
    Private m_arrCateSub() As structSub

    ''' <summary>
    ''' Second pair of the same element types, kept apart from the pair above so two category lists
    ''' can be held side by side.
    ''' </summary>
    Private m_arrDBCateMain() As structMain
    Private m_arrDBCateSub() As structSub

    ''' <summary>
    ''' Each view keeps its own main ID, sub ID and call count, so switching views does not
    ''' overwrite another view's selection; only the DIQ and DB trios also carry a refresh flag.
    ''' </summary>
    Private m_sTagMainID As String
    Private m_sTagSubID As String
    Private m_iTagCalledCount As Integer

    Private m_sDIQMainID As String
    Private m_sDIQSubID As String
    Private m_iDIQCalledCount As Integer
    Private m_flgDIQRefresh As Boolean

    Private m_sDFlagMainID As String
    Private m_sDFlagSubID As String
    Private m_iDFlagCalledCount As Integer

    Private m_sAIQMainID As String
    Private m_sAIQSubID As String
    Private m_iAIQCalledCount As Integer


    Private m_sAFlagMainID As String
    Private m_sAFlagSubID As String
    Private m_iAFlagCalledCount As Integer

    Private m_sCateAllTagsMainID As String
    Private m_sCateAllTagsSubID As String
    Private m_iCateAllTagsCalledCount As Integer

    Private m_sDBMainID As String
    Private m_sDBSubID As String
    Private m_iDBCalledCount As Integer
    Private m_flgDBRefresh As Boolean

    Private m_flgExitTabChanged As Boolean

    Private m_sSNum As String

    ''' <summary>
    ''' One load flag per tab, starting False.
    ''' </summary>
    Private m_flgTabControllerLoaded As Boolean
    Private m_flgTabDatabaseLoaded As Boolean
    Private m_flgTabHistTrendLoaded As Boolean
    Private m_flgTabRTTrendLoaded As Boolean

    Private m_iSystemOption As Integer

    ''' <summary>
    ''' Digital and analog each keep a matching group of refresh flag, option, count, address and
    ''' grid; the grid field holds a reference to an existing DataGridView, not a copy of it.
    ''' </summary>
    Public f_flgDigitalRefresh As Boolean
    Private m_iDigitalOption As Integer
    Private m_iDigitalCount As Integer
    Private m_iDigitalAddr As Integer
    Private m_DigitalGridPass As DataGridView

    Public f_flgAnalogRefresh As Boolean
    Private m_iAnalogOption As Integer
    Private m_iAnalogCount As Integer
    Private m_iAnalogAddr As Integer
    Private m_AnalogGridPass As DataGridView


    Private m_iFunBlockOption As Integer
    Private m_iFunBlockAddr As Integer

    'Tab-Symbol
    Private SSTabPageL1 As TabPage
    Private SSTabPageL2 As TabPage


    '-----------------------Miscellaneous----------------------
    Private m_sWeekday As String
    ''' <summary>
    ''' Date and time parts are kept as separate strings, so any arithmetic on them needs a
    ''' conversion first.
    ''' </summary>
    Private m_sYear As String
    Private m_sMonth As String
    Private m_sDay As String
    Private m_sHour As String
    Private m_sMin As String
    Private m_sSec As String

    'structure to store return string from device
    'Extract relevent info from Response
    '5A    DF    1D    XX    YY    XX    XX    XX    XX    XX    A5
    Private m_iIndex As Integer 'Use to track current position in the string
    'Use to track whether to add newline (Due to the nature of VB6 with status bar)
    Private m_iIndexDisplay As Integer
    Private m_iRow As Integer
    Private m_sWord As String
    ''' <summary>
    ''' High and low parts of a word are stored as strings rather than numbers.
    ''' </summary>
    Private HighBits As String
    Private LowBits As String
    Private m_sRegisterText As String
    Private m_sCoilReference As String
    Private m_Color As Color

    Private m_sConnect As String
    Private m_sStatsMsg As String


    Private m_iIntervalSecond As Integer

    ''' <summary>
    ''' Command and reader live at class level, so a reader opened in one method stays open across
    ''' calls until it is explicitly closed.
    ''' </summary>
    Private m_Command As OleDbCommand
    Private m_Reader As OleDbDataReader
    Private m_flgMandatoryStop As Boolean
    Private m_sSql As String

    Private m_flgExportingToExcel As Boolean

    Private m_flgJustLoaded As Boolean

    'Communication
    Public f_sPreSettings As String

    Private m_isARController As Boolean

    Private m_sTable As String

    ''' <summary>
    ''' Integer count of rows touched by the last non-query command.
    ''' </summary>
    Private RowsAffected As Integer

    Private m_sTemp As String
    Private m_sInsert As String

    'Last DB
    Private m_sLastDBFile As String
    'Tab-Controller-Firmware
    Private m_sFirmware As String

    'Tab-Controller-SystemInfo
    Private m_iLCMCtrol As Integer
    ''' <summary>
    ''' Controller system readings are held as raw Integers with no unit or scaling attached.
    ''' </summary>
    Private m_iInterTemp As Integer
    Private m_iStatus1 As Integer
    Private m_iStatus2 As Integer
    Private m_iHistMinTemp As Integer
    Private m_iHistMaxTemp As Integer
    Private m_iControllerFault As Integer
    Private m_iScanCycleTime As Integer
    Private m_iUScanTime As Integer
    Private m_iPowerOnHour As Integer
    Private m_iPowerOnCount As Integer
    Private m_iDownloadNum As Integer

    Private m_flgWriteToDB As Boolean
    ''' <summary>
    ''' Long is 64-bit, wide enough for tick-style timestamps that overflow Integer.
    ''' </summary>
    Private m_lngLastWrite As Long

    Private m_flgExitDisplayValueChanged As Boolean


    Private m_iQueryCount As Integer
    Private m_iHistTrendLength As Integer


    ''' <summary>
    ''' Public fields another form can read back after it closes; the cancel flag tells that caller
    ''' whether the other values should be used.
    ''' </summary>
    Public f_sData As String
    Public f_iMax As Integer
    Public f_iHigh As Integer
    Public f_iLow As Integer
    Public f_flgCancel As Boolean




    Private m_flgMainSwitchOnOff As Boolean
    Private m_flgMainAlarmOnOff As Boolean
    ''' <summary>
    ''' ActiveX chart host together with the chart object it exposes through the Office Web
    ''' Components interop types.
    ''' </summary>
    Private m_ChartSpace As AxOWC11.AxChartSpace
    Private m_ChartRealTime As Microsoft.Office.Interop.Owc11.ChChart

    Private m_sAudioFile As String
    ''' <summary>
    ''' Three DirectShow interfaces for audio playback: volume and balance, run/pause/stop control,
    ''' and playback position.
    ''' </summary>
    Private objAudioPlay As QuartzTypeLib.IBasicAudio
    Private objControlPlay As QuartzTypeLib.IMediaControl
    Private objPositionPlay As QuartzTypeLib.IMediaPosition

End Class
