' Declares the main form's Windows API imports (shell launching and system locale access),
' together with the constants they take, and the module-level state the form keeps: OLE DB
' objects, layout geometry, combo-box edit tracking and flags. The constructor builds the designer
' controls, and Dispose releases the component container before handing off to the base form.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.IO.Ports
Imports System.Threading
Imports System.Data.OleDb


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMainMDI
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    '#####################################################################################################
    Const SW_SHOWNORMAL As Integer = 1
    ''' <summary>
    ''' Well-known Windows message number sent to a window before its size, position or Z-order
    ''' changes.
    ''' </summary>
    Const WM_WINDOWPOSCHANGING As Integer = &H46
    ''' <summary>
    ''' Binds to the ANSI entry point, so the String arguments are marshalled as ANSI text; by the
    ''' Windows contract a return value above 32 means success, and nShowCmd takes values such as
    ''' SW_SHOWNORMAL.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" ( _
                    ByVal hwnd As IntPtr, _
                    ByVal lpOperation As String, _
                    ByVal lpFile As String, _
                    ByVal lpParameters As String, _
                    ByVal lpDirectory As String, _
                    ByVal nShowCmd As Integer) As Integer
    '#####################################################################################################

    'Declare SetLocaleInfo API
    '#####################################################################################################
    Private Declare Function SetLocaleInfo Lib "kernel32" Alias "SetLocaleInfoA" ( _
            ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String) As Boolean
    ''' <summary>
    ''' Returns the system default locale identifier as an Integer, which fits the Locale parameter
    ''' of SetLocaleInfo.
    ''' </summary>
    Private Declare Function GetSystemDefaultLCID Lib "kernel32" () As Integer

    Dim flgSwitch As Boolean = False
    ''' <summary>
    ''' Predefined Windows locale identifier meaning the system default locale, usable in place of
    ''' the GetSystemDefaultLCID result.
    ''' </summary>
    Private Const LOCALE_SYSTEM_DEFAULT As Integer = &H800
    Public f_strCallProgressRet As String
    Public f_sLanguage As String

    Dim m_Command As OleDbCommand
    Dim m_Reader As OleDbDataReader
    Dim m_flgMandatoryStop As Boolean
    Dim m_cnMonitorTemplate As OleDbConnection
    Dim m_cnAnalogTemplate As OleDbConnection
    Dim m_cnControllerTemplate As OleDbConnection
    Dim m_iAskingForDBTransfer As Integer
    Dim m_sDI As String, m_sDO As String, m_sPODO As String, m_sCFS As String
    Dim m_iAddr As Integer
    Dim m_iPreRFID As Integer

    ''' <summary>
    ''' Starting geometry for stacked frames: AR ends at 11 + 289 = 300, the DI frame starts at 303,
    ''' and with the 101 height it ends at 404, leaving the RF frame at 421 clear of it.
    ''' </summary>
    Dim m_iFraARLeft As Integer = 12
    Dim m_iFraARTop As Integer = 11
    Dim m_iFraARHeight As Integer = 289
    Dim m_iFraARWidth As Integer = 233

    Dim m_iSSTabWidth As Integer = 269
    Dim m_iFraDILeft As Integer = 12
    Dim m_iFraDITop As Integer = 303
    Dim m_iFraDI8Height As Integer = 71
    Dim m_iFraDI12Height As Integer = 101
    Dim m_iFraDIWidth As Integer = 509
    Dim m_iRFLeft As Integer = 12
    Dim m_iRFTop As Integer = 421
    Dim m_iRFHeight As Integer = 123
    Dim m_iRFWidth As Integer = 512

    Dim m_sPreCboText As String
    Dim m_flgPressDel As Boolean
    Dim m_sModule As String
    Dim m_flgByPass As Boolean
    Dim m_dwTimeOutTick As Long
    Dim m_sControllerRTCYear As String
    Dim m_sControllerRTCMonth As String
    Dim m_sControllerRTCDay As String
    Dim m_flgControllerRTCTextChanged As Boolean
    Dim m_sPreCboTextYear As String
    Dim m_flgPressDelYear As Boolean
    Dim m_sPreCboTextMonth As String
    Dim m_flgPressDelMonth As Boolean
    Dim m_sPreCboTextDay As String
    Dim m_flgPressDelDay As Boolean

    Dim m_sRet As String
    Dim _statusText As String
    Dim m_sCaliSign As String
    Dim m_i1188FocusOnWho As Integer
    Dim m_iCounter As Integer
    ''' <summary>
    ''' Starts True, unlike the other Boolean fields, which default to False.
    ''' </summary>
    Dim m_flgReadHigh As Boolean = True

    Dim m_sRFOutputOptions As String
    Dim m_flgKeepValue As Boolean
    Dim m_sRFModeOptions As String
    Dim m_flgLogicalGateMode As Boolean

    Dim m_flgExitTextChanged As Boolean
    Dim m_flgPortErr As Boolean
    Dim m_flgJustLoaded As Boolean
    Dim m_flgImage As Boolean
    Dim m_iSearchedModules As Integer
    ''' <summary>
    ''' Explicitly starts True, while m_flgExitUpdate is explicitly False.
    ''' </summary>
    Dim m_flgExitSub As Boolean = True
    Dim m_flgExitUpdate As Boolean = False
    Dim m_iArrCOMIndex As Integer
    Dim m_flgFromModule As Boolean

    Dim m_iPreCOMPort As Integer

    Dim m_iDI As Integer, m_iDO As Integer, m_iAI As Integer, m_iAO As Integer
    Dim m_sCaption As String
    Dim m_flgRemoveTreeNodes As Boolean
    Dim m_iDisconnectedCount As Integer
    Dim m_flgLoaded As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so controls exist before any other code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose runs even if disposing the
        ' components throws; components stays Nothing when the designer added none.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
