' Holds the state shared across DatabaseForm3: flags, language-dependent label text, two parallel
' sets of tag category arrays, and per-pen control and data arrays for trend display. Instance
' field initializers run before the constructor body, so every LoadLangString lookup finishes
' before InitializeComponent builds the designer controls. The constructor only builds that
' designer layout, and the control arrays declared here start with Nothing in every slot. Dispose
' frees the designer component container and then the base form.
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    Dim m_flgReadSerialNum As Boolean = False

    ''' <summary>
    ''' Starts True, unlike the other flags, so the form begins in its initializing state until some
    ''' other code clears it.
    ''' </summary>
    Dim m_flgInitializing As Boolean = True
    'This is for the combobox(Group lbl 1 And 2)
    Dim m_sSubAndHead1 As String = ""
    Dim m_sSubAnd1 As String = ""
    Dim m_sSubAndHead2 As String = ""
    Dim m_sSubAnd2 As String = ""
    Dim m_sSubAndHead3 As String = ""
    Dim m_sSubAnd3 As String = ""
    Dim m_sSubAndHead4 As String = ""
    Dim m_sSubAnd4 As String = ""
    Dim m_sSubAndHead5 As String = ""
    Dim m_sSubAnd5 As String = ""

    'This is use for knowing weither the database connect to the controller or the Access file
    Dim m_isControllerMDB As Boolean = True

    Dim m_flgHandleDel As Boolean = False
    Dim m_flgLoaded As Boolean = False
    Dim m_sCategoryFile As String = ""
    Dim m_flgSetGridDigitalDisplay As Boolean = False
    Dim m_flgSetGridAnalogDisplay As Boolean = False
    ''' <summary>
    ''' Each of these strings is looked up with a fixed key once per form instance, when the
    ''' instance is created.
    ''' </summary>
    Dim m_sTag As String = modOperation.LoadLangString("0220")
    Dim m_sAlias As String = modOperation.LoadLangString("0221")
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
    Dim m_flgRefreshGridAllTags As Boolean = False

    '2015 Aug
    Dim m_TagMatchBgColor As Color = Color.MistyRose
    Dim m_GridCellBgColor As Color = Color.Azure
    Dim m_GridCellBgColor2 As Color = Color.LightGoldenrodYellow

    ''' <summary>
    ''' VB array bounds are upper indexes, so this holds 2016 entries. The eight public category
    ''' arrays below hold 256+128+512+256+64+32+512+256 = 2016 entries, the same total.
    ''' </summary>
    Public f_arrTagIndexMapping(2015) As structTagIndexMapping
    Public f_arrTagDI(255) As structTagCategory
    Public f_arrTagDQ(127) As structTagCategory
    Public f_arrTagDFlag(511) As structTagCategory
    Public f_arrTagDFlagRM(255) As structTagCategory
    Public f_arrTagAI(63) As structTagCategory
    Public f_arrTagAQ(31) As structTagCategory
    Public f_arrTagAFlag(511) As structTagCategory
    Public f_arrTagAFlagRAM(255) As structTagCategory

    ''' <summary>
    ''' A private set declared with the same bounds as the public f_ arrays above, so any index
    ''' valid for an f_ array is also valid for its m_arrDB counterpart.
    ''' </summary>
    Private m_arrDBTagIndexMapping(2015) As structTagIndexMapping
    Private m_arrDBTagDI(255) As structTagCategory
    Private m_arrDBTagDQ(127) As structTagCategory
    Private m_arrDBTagDFlag(511) As structTagCategory
    Private m_arrDBTagDFlagRM(255) As structTagCategory
    Private m_arrDBTagAI(63) As structTagCategory
    Private m_arrDBTagAQ(31) As structTagCategory
    Private m_arrDBTagAFlag(511) As structTagCategory
    Private m_arrDBTagAFlagRAM(255) As structTagCategory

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
    Private Response As String = ""
    Private m_arrWord(15) As String 'for load lang setting from excel files(begin loading language setting to controls)
    Private m_flgImage As Boolean = False
    Private m_flgLoadHasDone As Boolean = False
    Private flgTimer As Boolean = False
    Private m_flgDBFileChanged As Boolean = False
    Private m_flgResetWriting As Boolean = False
    Private m_flgWriting As Boolean = False
    ''' <summary>
    ''' The per-pen arrays from here on use bound 8, giving nine slots with indexes 0 through 8.
    ''' </summary>
    Private m_arrHistPen(8) As Label
    ''' <summary>
    ''' Jagged array: each of the nine outer slots starts as Nothing and needs its own inner array
    ''' assigned before any element is read or written.
    ''' </summary>
    Private m_arrHistoricalX(8)() As Object
    Private m_arrHistoricalValue(8)() As Object
    Private m_iRealTimeTrendLength As Integer = 90

    Private AxChartPens(8) As AxOWC11.AxChartSpace 'an array of AxChartSpaces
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
    Private arrLight(8)() As Panel

    ''' <summary>
    ''' These two use bound 7, so they hold eight entries, one fewer than the nine-slot pen arrays
    ''' around them; index 8 is valid there but not here.
    ''' </summary>
    Private m_sPenName(7) As String
    Private m_iPenIndex(7) As String
    Private cmdSwitch(8) As System.Windows.Forms.Button
    Private arrSwitch(8) As Boolean
    Private cmdPen(8) As System.Windows.Forms.Button
    Private cmdTagInfo(8) As System.Windows.Forms.Button
    Private cmdAlarm(8) As System.Windows.Forms.Button
    Private arrAlarm(8) As Boolean
    Private m_flgAlarmOnOff(8) As Boolean

    'Required by the Windows Form Designer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' components is Nothing when the designer created none. When disposing is False, as on
            ' the finalizer path, the managed components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
