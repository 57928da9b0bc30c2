Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ModuleSettingsForm13
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DiGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ToIpLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents IdLabel As System.Windows.Forms.Label
    Friend WithEvents DhcpRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents IpGroupBox As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' An open OleDbDataReader keeps its connection busy until it is closed, so m_Reader must
    ''' be closed before m_Command or any other command runs on the same connection.
    ''' </summary>
    Dim m_Command As OleDbCommand
    Dim m_Reader As OleDbDataReader
    ''' <summary>
    ''' Upper bound 15 gives sixteen slots, indexes 0 to 15, one for each indicator from
    ''' DigitalInputPicture0 to DigitalInputPicture15. An input number can index it directly,
    ''' and 16 or more throws IndexOutOfRangeException.
    ''' </summary>
    Dim DiIndicators(15) As PictureBox
    Private m_sPreCboText As String
    Private m_flgPressDel As Boolean
    Private m_flgExitUpdate As Boolean = False 'true: Alias update is finished.
    ''' <summary>
    ''' Starts at -1 instead of the Integer default 0, so a test for -1 can tell a code never
    ''' assigned from a real code 0. The same holds for the three fields below.
    ''' </summary>
    Dim m_iInputTypeCode0 As Integer = -1
    Dim m_iInputTypeCode1 As Integer = -1
    Dim m_iOutputTypeCode0 As Integer = -1
    Dim m_iOutputTypeCode1 As Integer = -1

    'Ethernet
    Private _ipAddress As String     'board's IP address
    Private m_sServerIP As String
    Private m_sPortTx As String    'send port
    Private m_sPortRx As String    'receive port
    ''' <summary>
    ''' Upper bound 4 gives five slots, 0 to 4, for only four octet boxes, txtIP1 to txtIP4.
    ''' Keep the index scheme the same as in textMask and textGway so one octet number addresses
    ''' all three arrays.
    ''' </summary>
    Private textIP(4) As TextBox
    ''' <summary>
    ''' Same five-slot layout as textIP, for txtMask1 to txtMask4.
    ''' </summary>
    Private textMask(4) As TextBox
    ''' <summary>
    ''' Same five-slot layout as textIP, for txtGway1 to txtGway4.
    ''' </summary>
    Private textGway(4) As TextBox
    Private m_flgBypassScanIP As Boolean

    Private _diCount As Integer

    'Alias
    Dim txtDIAlias(15) As TextBox   'to keep each textDio into txtDio array
    Dim m_GridCellBgColor As Color = Color.Azure
    Dim m_GridCellBgColor2 As Color = Color.LightGoldenrodYellow

    Dim iTop1 As Integer
    Dim iTop2 As Integer
    Dim iTop3 As Integer

    'LAN monitor
    Private m_iDHCPcount, m_iErrCount As Integer
    ''' <summary>
    ''' Stays False until set elsewhere. Event handlers that fire while controls are being
    ''' filled can test it and skip work on a half-loaded form.
    ''' </summary>
    Private m_flgLoaded As Boolean = False
    Private _useTcp As Boolean
    Private m_iLabelMismatched As Integer

    Private m_iMonitorCount As Integer = -1 'temporary used

    Dim m_flgPass As Boolean    'help search IP address on Sub TimerSearch_Tick
    Private m_sPreAuto As String

    ''' <summary>
    ''' InitializeComponent has to run before any control field is used, because every Friend
    ''' WithEvents field is Nothing until then.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even when disposing the component container
        ' throws, so the form's window handle and base resources are still released.
        Try
            ' components stays Nothing when no designer component needs container disposal.
            ' The disposing test also skips managed cleanup when this runs from a finalizer,
            ' where the contained objects may already be finalized.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
