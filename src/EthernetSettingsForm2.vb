' A Windows Forms dialog, with its controls and the working state its event code shares. Dispose
' releases the designer's component container before handing off to the base form. The fields hold
' arrays of buttons, picture boxes and text boxes for indexed access to related controls, plus an
' OleDb command and reader pair, address and port strings, and flags and counters. Several of
' these start at -1 or False so that their first real assignment can be detected.
Imports System.Security.Cryptography
Imports System.Math
Imports System.Threading
Imports System.Management
Imports System.Net.NetworkInformation

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EthernetSettingsForm2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the component container
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose call (disposing True),
            ' not during finalization, when they may already be collected.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdRestoreAlias As System.Windows.Forms.Button
    Friend WithEvents cmdUpdateAlias As System.Windows.Forms.Button
    ''' <summary>
    ''' Eight text boxes, txtDI0 through txtDI7, each placed beside a label.
    ''' </summary>
    Friend WithEvents grpDIAlias As System.Windows.Forms.GroupBox
    Friend WithEvents txtDI7 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDI6 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDI5 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDI4 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDI3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDI2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDI1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDI0 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' Four text boxes, txtDQ0 through txtDQ3, each placed beside a label.
    ''' </summary>
    Friend WithEvents grpDOAlias As System.Windows.Forms.GroupBox
    Friend WithEvents txtDQ3 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDQ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtDQ1 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtDQ0 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents grpARModules As System.Windows.Forms.GroupBox
    Friend WithEvents txtStop1188 As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents txtProtocol1188 As System.Windows.Forms.TextBox
    Friend WithEvents txtData1188 As System.Windows.Forms.TextBox
    Friend WithEvents txtParity1188 As System.Windows.Forms.TextBox
    Friend WithEvents txtDec1188 As System.Windows.Forms.TextBox
    Friend WithEvents txtBaudRate1188 As System.Windows.Forms.TextBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents txtHex1188 As System.Windows.Forms.TextBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lblSN As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtVer As System.Windows.Forms.TextBox
    Friend WithEvents lblAuto As System.Windows.Forms.Label
    Friend WithEvents chkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents txtAuto As System.Windows.Forms.TextBox
    Friend WithEvents lblAutoSec As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' An OleDbDataReader keeps its connection busy until it is closed, so this reader must be
    ''' closed before the command runs again on the same connection.
    ''' </summary>
    Private m_Command As OleDb.OleDbCommand
    Private m_Reader As OleDb.OleDbDataReader

    ''' <summary>
    ''' In VB the bound is the highest index, so each of these three arrays has four slots, 0 to 3.
    ''' They hold Nothing until buttons are assigned.
    ''' </summary>
    Private cmdDO(3), cmdCommFailSafe(3), cmdPowerOnDO(3) As Button
    ''' <summary>
    ''' A bound of 7 gives eight slots, 0 to 7, one for each of txtDI0 through txtDI7.
    ''' </summary>
    Private picDI(7) As PictureBox

    Private m_sPreCboText As String
    Private m_flgPressDel As Boolean
    Private m_flgExitUpdate As Boolean = False
    ''' <summary>
    ''' These four codes start at -1 rather than the Integer default of 0, so an unset value differs
    ''' from a code of zero.
    ''' </summary>
    Private m_iInputTypeCode0 As Integer = -1
    Private m_iInputTypeCode1 As Integer = -1
    Private m_iOutputTypeCode0 As Integer = -1
    Private m_iOutputTypeCode1 As Integer = -1

    Private m_sIP As String
    Private m_sServerIP As String
    Private m_sPortTx As String
    Private m_sPortRx As String
    ''' <summary>
    ''' Each array has a bound of 4, giving five TextBox slots indexed 0 to 4.
    ''' </summary>
    Private textIP(4) As TextBox, textMask(4) As TextBox, textGway(4) As TextBox
    Private m_flgBypassScanIP As Boolean

    Private m_iDI As Integer
    Private m_iDO As Integer
    ''' <summary>
    ''' The bounds of 7 and 3 give eight and four slots, matching the txtDI0 to txtDI7 and txtDQ0 to
    ''' txtDQ3 boxes.
    ''' </summary>
    Private txtDIAlias(7) As TextBox
    Private txtDOAlias(3) As TextBox

    ''' <summary>
    ''' Two alternative cell background colours, Azure and LightGoldenrodYellow.
    ''' </summary>
    Private m_GridCellBgColor As System.Drawing.Color = System.Drawing.Color.Azure
    Private m_GridCellBgColor2 As System.Drawing.Color = System.Drawing.Color.LightGoldenrodYellow
    Private iTop1, iTop2, iTop3, iTop4 As Integer

    Private m_iDHCPcount As Integer

    Private m_iErrCount As Integer
    Private m_flgLoaded As Boolean = False
    Private _usingTcp As Boolean
    Private m_flgReadVer As Boolean
    Private m_iLabelMismatched As Integer
    ''' <summary>
    ''' m_iMonitorCount starts at -1 rather than 0, alongside a cleared monitor flag.
    ''' </summary>
    Private m_flgMonitor As Boolean = False, m_iMonitorCount As Integer = -1

    Private m_flgPass As Boolean, m_sPreAuto As String

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields stay Nothing until
    ''' it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
