' Holds the per-instance state of a Windows Forms form: tag tables split into six digital and
' analog categories, each with a parallel database copy, load and refresh flags for grid tabs,
' arrays for nine trend pens and their charts and labels, and controller, WiFi and port settings
' fields. All of it is initialized when the form is constructed, before InitializeComponent runs,
' and Dispose releases the component container before deferring to the base form.
Imports AxOWC11.AxChartSpace
Imports Microsoft.Office.Interop.Owc11.ChartSpace
Imports Microsoft.Office.Interop.Owc11.ChartChartTypeEnum
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Math
Imports System.Management


Partial Public Class DatabaseForm2

    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private m_flgReadSerialNum As Boolean = False
    Private m_flgInitializing As Boolean = True
    ''' <summary>
    ''' Five numbered head/body string pairs, all starting empty, so code that joins them yields no
    ''' text until a value is assigned.
    ''' </summary>
    Private m_sSubAndHead1 As String = ""
    Private m_sSubAnd1 As String = ""
    Private m_sSubAndHead2 As String = ""
    Private m_sSubAnd2 As String = ""
    Private m_sSubAndHead3 As String = ""
    Private m_sSubAnd3 As String = ""
    Private m_sSubAndHead4 As String = ""
    Private m_sSubAnd4 As String = ""
    Private m_sSubAndHead5 As String = ""
    Private m_sSubAnd5 As String = ""

    Private m_isControllerMDB As Boolean = True
    Private m_flgHandleDel As Boolean = False
    Private m_flgLoaded As Boolean = False
    Private m_sCategoryFile As String = ""

    Private m_flgSetGridDigitalDisplay As Boolean = False
    Private m_flgSetGridAnalogDisplay As Boolean = False

    ''' <summary>
    ''' These language-string lookups are field initializers, so they run once per form instance
    ''' before the constructor body, not once per class.
    ''' </summary>
    Private m_sTag As String = modOperation.LoadLangString("0220")
    Private m_sAlias As String = modOperation.LoadLangString("0221")

    ''' <summary>
    ''' A class-level Dim is private, so these labels are private instance fields like the m_ ones
    ''' above.
    ''' </summary>
    Dim sSysInfo As String = modOperation.LoadLangString("0261")
    Dim sDigital As String = modOperation.LoadLangString("0112")
    Dim sAnalog As String = modOperation.LoadLangString("0113")
    Dim sInputOutput As String = modOperation.LoadLangString("0262")
    Dim sMisc As String = modOperation.LoadLangString("0117")
    Dim sShiftRegister As String = modOperation.LoadLangString("0235")
    Dim sInput As String = modOperation.LoadLangString("0230")
    Dim sOutput As String = modOperation.LoadLangString("0231")
    Dim sFlag As String = modOperation.LoadLangString("0116")
    Dim _digitalInputLabel As String = modOperation.LoadLangString("1021")
    Dim _digitalOutputLabel As String = modOperation.LoadLangString("1020")
    Dim _digitalFlagLabel As String = modOperation.LoadLangString("1024")
    Dim _analogInputLabel As String = modOperation.LoadLangString("1023")
    Dim _analogOutputLabel As String = modOperation.LoadLangString("1022")
    Dim _analogFlagLabel As String = modOperation.LoadLangString("1025")

    Private m_flgRefreshGridAllTags As Boolean = False
    ''' <summary>
    ''' Default colors, fixed at construction; changing them here changes every form instance.
    ''' </summary>
    Private m_TagMatchBgColor As Color = Color.MistyRose
    'Grid Cell Bg Color 
    Private m_GridCellBgColor As Color = Color.Azure

    Private m_GridCellBgColor2 As Color = Color.LightGoldenrodYellow

    ''' <summary>
    ''' VB bounds are inclusive, so this holds 1504 entries (0 to 1503), which equals the category
    ''' arrays below: 256 + 128 + 512 + 64 + 32 + 512 = 1504.
    ''' </summary>
    Public f_arrTagIndexMapping(1503) As structTagIndexMapping
    Public f_arrTagDI(255) As structTagCategory
    Public f_arrTagDQ(127) As structTagCategory
    Public f_arrTagDFlag(511) As structTagCategory
    Public f_arrTagAI(63) As structTagCategory
    Public f_arrTagAQ(31) As structTagCategory
    Public f_arrTagAFlag(511) As structTagCategory

    ''' <summary>
    ''' Same sizes as the public f_ set above, so a copy between matching pairs keeps the same
    ''' indexes in range.
    ''' </summary>
    Private m_arrDBTagIndexMapping(1503) As structTagIndexMapping
    Private m_arrDBTagDI(255) As structTagCategory
    Private m_arrDBTagDQ(127) As structTagCategory
    Private m_arrDBTagDFlag(511) As structTagCategory
    Private m_arrDBTagAI(63) As structTagCategory
    Private m_arrDBTagAQ(31) As structTagCategory
    Private m_arrDBTagAFlag(511) As structTagCategory

    'GRID GROUP - Current
    Private m_flgTagRefresh As Boolean = False
    Private m_flgTabTagLoaded As Boolean = False

    Private m_flgTabDIQLoaded As Boolean = False
    Private m_flgDFlagRefresh As Boolean = False
    Private m_flgTabDFlagLoaded As Boolean = False

    Private m_flgAIQRefresh As Boolean = False
    Private m_flgTabAIQLoaded As Boolean = False
    Private m_flgAFlagRefresh As Boolean = False
    Private m_flgTabAFlagLoaded As Boolean = False

    Private m_flgCateAllTagsRefresh As Boolean = False
    Private m_flgTabCateAllTagsLoaded As Boolean = False

    Private m_flgTabCateAllTagsOnTop As Boolean = False

    Private m_flgTabDBLoaded As Boolean = False

    Private m_iTop As Integer = 90

    Private m_iGridSelected As Integer = 1

    Private m_flgExitKeyDown As Boolean = False
    Private _polledData As String = ""

    ''' <summary>
    ''' Upper bound 15 gives 16 string slots, indexes 0 through 15.
    ''' </summary>
    Private m_arrWord(15) As String

    Private m_flgImage As Boolean = False

    Private m_flgLoadHasDone As Boolean = False
    Private flgTimer As Boolean = False

    'flag db file change
    Private m_flgDBFileChanged As Boolean = False

    Private m_flgResetWriting As Boolean = False

    Private m_flgWriting As Boolean = False

    'Trend Declare
    Private m_arrHistPen(8) As Label
    ''' <summary>
    ''' Jagged arrays: nine outer slots (0 to 8), each inner Object array stays Nothing until it is
    ''' allocated, so reading an inner element first raises a NullReferenceException.
    ''' </summary>
    Private m_arrHistoricalX(8)() As Object
    Private m_arrHistoricalValue(8)() As Object
    ''' <summary>
    ''' Starts at 90; it lives in the field, so it can be changed per instance.
    ''' </summary>
    Private m_iRealTimeTrendLength As Integer = 90

    ''' <summary>
    ''' Nine chart controls, one per pen slot 0 to 8, matching the other trend arrays declared with
    ''' bound 8.
    ''' </summary>
    Private AxChartPens(8) As AxOWC11.AxChartSpace

    Private m_arrRealTimeX(8)() As Object
    Private m_arrRealTimeValue(8)() As Object
    Private m_arrHighValue(8)() As Object
    Private m_arrLowValue(8)() As Object

    Private lblDataRight(8) As Label

    Private lblMaxRight(8) As Label
    Private lblValRight(8) As Label

    Private lblHighRight(8) As Label
    Private lblLowRight(8) As Label

    Private lblPercentLeft(8) As Label

    ''' <summary>
    ''' One Panel array per pen slot; like the trend data arrays, each inner array is unallocated
    ''' until assigned.
    ''' </summary>
    Private arrLight(8)() As Panel

    ''' <summary>
    ''' Bound 7 gives eight entries, one fewer than the nine-slot pen, button and label arrays.
    ''' </summary>
    Private m_sPenName(7) As String
    Private m_iPenIndex(7) As String

    Private cmdSwitch(8) As Button
    ''' <summary>
    ''' Boolean arrays start all False, so every switch and alarm state begins off for all nine
    ''' slots.
    ''' </summary>
    Private arrSwitch(8) As Boolean

    Private cmdPen(8) As Button

    Private cmdTagInfo(8) As Button

    Private cmdAlarm(8) As Button
    Private arrAlarm(8) As Boolean
    Private m_flgAlarmOnOff(8) As Boolean

    ''' <summary>
    ''' Win32 values: 274 is WM_SYSCOMMAND (0x0112) and 61472 is SC_MINIMIZE (0xF020), the minimize
    ''' command carried in that message's wParam.
    ''' </summary>
    Private Const WM_SYSCOMMAND As Integer = 274
    Private Const SC_MINIMIZE As Integer = 61472

    'PortSetup
    Public f_sSettings As String
    Public f_sCOMPortWrite As String
    Public f_sProtocolWrite As String
    'Ethernet Setup
    Public f_sProtocolEthernet As String

    Private m_iGridAnalogHeight As Integer

    Private m_sMainStatus As String
    Private m_objMainUpdateFocus As Object
    Private m_sSubSelectFrom As String
    Private m_sSubWhere As String
    Private m_objSubAnd1 As Object
    Private m_objSubAnd2 As Object
    Private m_objSubAnd3 As Object
    Private m_objSubAnd4 As Object
    Private m_objSubAnd5 As Object
    Private m_sSubOrderBy As String

    Private m_isFromResize As Boolean

    ''' <summary>
    ''' Integer fields default to 0, so each call counter starts at zero for a new form.
    ''' </summary>
    Private m_iDIQCalledCount As Integer
    Private m_iDFlagCalledCount As Integer
    Private m_iAIQCalledCount As Integer

    Private m_flgExitTabChanged As Boolean
    Private m_flgTabControllerLoaded As Boolean
    Private m_flgTabDatabaseLoaded As Boolean
    Private m_flgTabHistTrendLoaded As Boolean
    Private m_flgTabRTTrendLoaded As Boolean
    Private m_iSystemOption As Integer
    'Tab-WiFi: the layout is set the first time the tab is shown
    Private m_isWiFiSet As Boolean

    'Tab-Symbol
    Private SSTabPageL1 As TabPage
    Private SSTabPageL2 As TabPage

    '-----------------------Miscellaneous----------------------
    Private m_sWeekday As String
    Private m_sYear As String
    Private m_sMonth As String
    Private m_sDay As String
    Private m_sHour As String
    Private m_sMin As String
    Private m_sSec As String

    Private HighBits As String
    Private LowBits As String

    Private m_isARController As Boolean

    'Last DB
    Private m_sLastDBFile As String

    'Tab-Controller-SystemInfo
    Private m_iLCMCtrol As Integer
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
    ''' <summary>
    ''' Long is 64-bit, so this holds values past the Integer range used by the other status fields.
    ''' </summary>
    Private m_lngLastWrite As Long

    'Tab-Controller-WiFi (logged in Main columns 29 to 36)
    Private m_sWiFiMode As String
    Private m_sWiFiChannel As String
    Private m_sWiFiEncryption As String
    Private m_sWiFiSSID As String
    Private m_sWiFiIP As String
    Private m_sWiFiID As String
    Private m_sWiFiLPort As String
    Private m_sWiFiRPort As String
    Private m_sWiFiMAC As String

    Public f_sData As String
    Public f_iMax As Integer
    Public f_iHigh As Integer
    Public f_iLow As Integer
    Public f_flgCancel As Boolean

    Private m_flgMainAlarmOnOff As Boolean
    Private m_ChartSpace As AxOWC11.AxChartSpace
    Private m_ChartRealTime As Microsoft.Office.Interop.Owc11.ChChart

    Private m_sAudioFile As String
    Private objControlPlay As QuartzTypeLib.IMediaControl
    Private objPositionPlay As QuartzTypeLib.IMediaPosition

    ''' <summary>
    ''' By this point every field initializer above, including the language-string loads, has
    ''' already run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures the base form is disposed even if disposing the component container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True); on the
            ' finalizer path managed objects are left alone, and a Nothing container is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Always runs last so the base Form releases its window handle and controls after this
            ' class's own cleanup.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
