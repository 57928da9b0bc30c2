Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop.Owc11
Imports System.Data.OleDb
Imports System.Management
Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DigitalOutputForm5
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Global variable declarations"
    ''' <summary>
    ''' This command and the reader below are form-level and shared by every handler that uses
    ''' them. An open OleDbDataReader keeps its connection busy, so close it before this command
    ''' runs again on the same connection.
    ''' </summary>
    Dim m_Command As OleDbCommand
    Dim m_Reader As OleDbDataReader
    ''' <summary>
    ''' Each array has an upper bound of 7, so it holds eight slots, indexed 0 to 7, one per
    ''' output channel. This matches the individual buttons numbered 0 to 7 declared above.
    ''' </summary>
    Dim cmdDO(7), cmdCommFailSafe(7), cmdPowerOnDO(7) As Button
    'Keep the old combo box string in case users clear it without pressing the Delete key
    Dim m_sPreCboText As String
    'Use this to prevent the cboChanged event from firing when users press Delete key
    Dim m_flgPressDel As Boolean
    'This variable is to determine if user has pushed the exit button while the program
    ' is still updaring the map field
    Dim m_flgExitUpdate As Boolean = False
    'This variable is to store the InputTypeCode as read from the module
    Dim m_iInputTypeCode0 As Integer = -1
    ''' <summary>
    ''' -1 is not a type code the module can report. It marks that nothing has been read yet,
    ''' and it stays -1 until a read stores a value.
    ''' </summary>
    Dim m_iInputTypeCode1 As Integer = -1
    'This variable is to store the OutputTypeCode as read from the module
    Dim m_iOutputTypeCode0 As Integer = -1
    ''' <summary>
    ''' Starts at -1 for the same reason as the input type codes: -1 means not yet read from the
    ''' module.
    ''' </summary>
    Dim m_iOutputTypeCode1 As Integer = -1
    'This variable is to store IP address
    Dim m_sIP As String
    Dim m_sServerIP As String
    Dim m_sPortTx As String
    Dim m_sPortRx As String
    ''' <summary>
    ''' An upper bound of 4 gives five slots, indexed 0 to 4. That is one more than the four
    ''' octet boxes declared above for each of IP, mask and gateway (numbered 1 to 4).
    ''' </summary>
    Dim textIP(4), textMask(4), textGway(4) As TextBox
    Dim m_flgBypassScanIP As Boolean
    Dim m_iDO As Integer
    ''' <summary>
    ''' An upper bound of 7 gives eight slots, one per channel alias, indexed 0 to 7.
    ''' </summary>
    Dim txtDOAlias(7) As TextBox
    Dim m_GridCellBgColor As System.Drawing.Color = System.Drawing.Color.Azure
    Dim m_GridCellBgColor2 As System.Drawing.Color = System.Drawing.Color.LightGoldenrodYellow
    Dim iTop1, iTop2, iTop3, iTop4 As Integer
    Dim m_iDHCPcount As Integer
    ''' <summary>
    ''' "Enabled" when the module last reported DHCP (IP mode register 523 = 0), else "Disabled".
    ''' </summary>
    Dim m_sDHCPenabled As String = ""
    'This variable is to count error when copying from clxxx.mdb file
    Dim m_iErrCount As Integer
    'This variable is to determine whether the form has been totally loaded
    Dim m_flgLoaded As Boolean = False
    'Use this as a flag to determine TCP or UDP
    Dim m_flgTCP As Boolean
    'This variable is to monitor the number of mismatched-label
    Dim m_iLabelMismatched As Integer
    'This variable is to monitor whether the program should stop working
    Dim m_iMonitorCount As Integer = -1
    Dim m_flgPass As Boolean
    ' Store the previous Auto value for cells in DB
    Dim m_sPreAuto As String
    ' this varible indicates there is no recrod change (per text of txtAuto at module form)
    ' where the recheck alive process is asleep
    Dim m_flgAuto As Boolean = False
    ' this flag is used to avoid popping up the sub-form continuously
    Dim m_flgShowMsg As Boolean = True
#End Region

    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent has run. Any code added here
    ''' that touches a control must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' If components.Dispose throws, the Finally block still runs MyBase.Dispose, so the
        ' form's own handle and resources are always released.
        Try
            ' components is only created when the designer adds a component that needs a
            ' container, such as a timer or tooltip. It can therefore be Nothing and must be
            ' checked first. When disposing is False, the call comes from the finalizer, and
            ' other managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
