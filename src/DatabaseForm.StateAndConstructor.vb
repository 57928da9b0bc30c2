' Holds the form's state: localized caption strings, flags that hold back event handlers until
' loading finishes, per-category tag arrays for the live configuration and a second set for
' database loading, and fixed-size arrays of controls and data for the chart pens. All of these
' fields are set up by their initializers when the form is constructed. The constructor then
' builds the designer controls. Dispose releases the designer component container before the base
' form cleans itself up.
Imports System.IO.Ports
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Permissions
Imports OWC11.ChConstants
Imports System.Management

Partial Public Class DatabaseForm
  Inherits System.Windows.Forms.Form

#Region "Private Members"
  Private m_flgReadSerialNum As Boolean = False   '20101007     'Add flag to indicate the serial number is read or not.
  Private m_flgInitializing As Boolean = True     '20100930: Use this flag to show using before completing initialization

  ''' <summary>
  ''' Five head/body string pairs, numbered 1 to 5. Each starts empty rather than Nothing, so it can
  ''' be concatenated or compared before it is assigned.
  ''' </summary>
  Private m_sSubAndHead1 As String = ""   '20110817
  Private m_sSubAnd1 As String = ""       '20110817
  Private m_sSubAndHead2 As String = ""   '20110817
  Private m_sSubAnd2 As String = ""       '20110817
  Private m_sSubAndHead3 As String = ""   '20110817
  Private m_sSubAnd3 As String = ""       '20110817
  Private m_sSubAndHead4 As String = ""   '20110817
  Private m_sSubAnd4 As String = ""       '20110817
  Private m_sSubAndHead5 As String = ""   '20110817
  Private m_sSubAnd5 As String = ""       '20110817

  Private m_isControllerMDB As Boolean = True
  Private m_flgHandleDel As Boolean = False
  Private m_flgLoaded As Boolean = False  '20111115: Use this flag to avoid running CateSelectedIndexChanged() before completing initialization.


  '20130503, Add two or more PDS with different settings on the same PC.
  Private m_sCategoryFile As String = ""

  ' Master Reset for error code 15710,15715,15720 on the grid of all tags
  Private m_flgSetGridDigitalDisplay As Boolean = False     '20120102
  Private m_flgSetGridAnalogDisplay As Boolean = False      '20120102

  ''' <summary>
  ''' These initializers call LoadLangString once per form instance, when the form is constructed.
  ''' Text resolved here does not follow a later language change unless it is reassigned.
  ''' </summary>
  Dim m_sTag As String = LoadLangString("0220")           '"TAG"
  Dim m_sAlias As String = LoadLangString("0221")         'ALIAS

  ''' <summary>
  ''' Dim at class level declares Private fields, so these captions are private just like the m_
  ''' members.
  ''' </summary>
  Dim sSysInfo As String = LoadLangString("0261")         'SYSTEM INFORMATION
  Dim sDigital As String = LoadLangString("0112")         'DIGITAL
  Dim sAnalog As String = LoadLangString("0113")          'ANALOG
  Dim sInputOutput As String = LoadLangString("0262")     'INPUT/OUTPUT
  Dim sMisc As String = LoadLangString("0117")            'MISC
  Dim sShiftRegister As String = LoadLangString("0235")   'SHIFT REGISER
  Dim sInput As String = LoadLangString("0230")           'INPUT
  Dim sOutput As String = LoadLangString("0231")          'OUTPUT
  Dim sFlag As String = LoadLangString("0116")            'FLAG
  Dim DigitalInputCategory As String = LoadLangString("1021")              'DI
  Dim DigitalOutputCategory As String = LoadLangString("1020")              'DO
  Dim DigitalFlagCategory As String = LoadLangString("1024")              'DF
  Dim AnalogInputCategory As String = LoadLangString("1023")              'AI
  Dim AnalogOutputCategory As String = LoadLangString("1022")              'AO
  Dim AnalogFlagCategory As String = LoadLangString("1025")              'AF
  Private m_flgRefreshGridAllTags As Boolean = False
  Private m_TagMatchBgColor As Color = Color.MistyRose
  Private m_GridCellBgColor As Color = Color.Azure
  Private m_GridCellBgColor2 As Color = Color.LightGoldenrodYellow

  '20130820: For group security, add Read Only or Read/Write to each tag.
  Public f_arrTagIndexMapping(1503) As structTagIndexMapping

  ''' <summary>
  ''' Upper bounds are inclusive, so the categories hold 256, 128, 512, 64, 32 and 512 entries.
  ''' Traced: 256+128=384, +512=896, +64=960, +32=992, +512=1504. That total equals the 1504 slots
  ''' (0 to 1503) of f_arrTagIndexMapping.
  ''' </summary>
  Public f_arrTagDI(255) As structTagCategory
  Public f_arrTagDQ(127) As structTagCategory
  Public f_arrTagDFlag(511) As structTagCategory
  Public f_arrTagAI(63) As structTagCategory
  Public f_arrTagAQ(31) As structTagCategory
  Public f_arrTagAFlag(511) As structTagCategory

  '20130820: Add this for load data and GRP files into DB1000
  Private m_arrDBTagIndexMapping(1503) As structTagIndexMapping

  ''' <summary>
  ''' A separate set with the same six sizes, also 1504 in total, matching m_arrDBTagIndexMapping.
  ''' Loading data or GRP files into these arrays does not write to the public f_ arrays.
  ''' </summary>
  Private m_arrDBTagDI(255) As structTagCategory
  Private m_arrDBTagDQ(127) As structTagCategory
  Private m_arrDBTagDFlag(511) As structTagCategory
  Private m_arrDBTagAI(63) As structTagCategory
  Private m_arrDBTagAQ(31) As structTagCategory
  Private m_arrDBTagAFlag(511) As structTagCategory

  Private m_flgTagRefresh As Boolean = False
  Private m_flgTabTagLoaded As Boolean = False

  Private m_flgTabDIQLoaded As Boolean = False
  Private m_flgDFlagRefresh As Boolean = False
  Private m_flgTabDFlagLoaded As Boolean = False

  Private m_flgAIQRefresh As Boolean = False
  Private m_flgTabAIQLoaded As Boolean = False
  Private m_flgAFlagRefresh As Boolean = False
  Private m_flgTabAFlagLoaded As Boolean = False

  '20111110
  Private m_flgCateAllTagsRefresh As Boolean = False
  Private m_flgTabCateAllTagsLoaded As Boolean = False
  Private m_flgTabCateAllTagsOnTop As Boolean = False  '20120102: Avoid the sub, TabConfig_Selected() to process twice
  Private m_flgTabDBLoaded As Boolean = False

  Private m_iTop As Integer = 90
  Private m_iGridSelected As Integer = 1

  Private m_flgExitKeyDown As Boolean = False

  Private _responseText As String = ""
  ''' <summary>
  ''' Sixteen slots (0 to 15). Each slot is Nothing until it is assigned, despite the New.
  ''' </summary>
  Private m_arrWord() As String = New String(15) {}
  Private m_flgImage As Boolean = False
  Private m_flgLoadHasDone As Boolean = False
  Private m_flgDBFileChanged As Boolean = False
  Private m_flgResetWriting As Boolean = False
  Private m_flgWriting As Boolean = False

#End Region

  '20110923
  Private m_arrHistPen(8) As Label
  ''' <summary>
  ''' Jagged arrays with nine outer slots (0 to 8). Each inner array is Nothing until it is
  ''' allocated, so a slot must be filled before it is indexed.
  ''' </summary>
  Private m_arrHistoricalX(8)() As Object
  Private m_arrHistoricalValue(8)() As Object
  Private m_iRealTimeTrendLength As Integer = 90

  '20110923
  Private AxChartPens(8) As AxOWC11.AxChartSpace
  ''' <summary>
  ''' Same nine-slot jagged layout as the historical arrays. Every inner array must be created
  ''' before values are written into it.
  ''' </summary>
  Private m_arrRealTimeX(8)() As Object
  Private m_arrRealTimeValue(8)() As Object
  Private m_arrHighValue(8)() As Object
  Private m_arrLowValue(8)() As Object

  ''' <summary>
  ''' Per-pen label arrays with nine slots each. Each element is Nothing until a Label is created
  ''' and stored in it.
  ''' </summary>
  Private lblDataRight(8) As System.Windows.Forms.Label
  Private lblMaxRight(8) As System.Windows.Forms.Label
  Private lblValRight(8) As System.Windows.Forms.Label
  Private lblHighRight(8) As System.Windows.Forms.Label
  Private lblLowRight(8) As System.Windows.Forms.Label
  Private lblPercentLeft(8) As System.Windows.Forms.Label
  Private arrLight(8)() As System.Windows.Forms.Panel

  ''' <summary>
  ''' Eight slots (0 to 7), one fewer than the nine-slot pen control arrays around it.
  ''' </summary>
  Private m_sPenName(7) As String
  Private m_iPenIndex(7) As String
  Private cmdSwitch(8) As System.Windows.Forms.Button
  ''' <summary>
  ''' Boolean arrays start with every element False.
  ''' </summary>
  Private arrSwitch(8) As Boolean

  Private cmdPen(8) As System.Windows.Forms.Button
  Private cmdTagInfo(8) As System.Windows.Forms.Button

  Private cmdAlarm(8) As System.Windows.Forms.Button
  Private arrAlarm(8) As Boolean
  Private m_flgAlarmOnOff(8) As Boolean

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' By the time this runs, the field initializers above, including every LoadLangString call, have
  ''' already executed. InitializeComponent then creates the designer controls.
  ''' </summary>
  Public Sub New()
    InitializeComponent()
  End Sub

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Finally makes the base Dispose run even if disposing the component container throws.
    Try
      ' The container is disposed only on an explicit Dispose (disposing True), not during
      ' finalization.
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

End Class
