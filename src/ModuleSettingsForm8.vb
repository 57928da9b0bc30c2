' Holds the state and controls of a Windows Forms settings window. Its fields cover a database
' command and reader, an array of sixteen picture boxes, and text box arrays for addresses.
' Integer fields keep the IP address, mask and gateway octets plus port and ID values.
' Designer-declared labels, picture boxes, a timer and an image list sit alongside them. The
' constructor runs InitializeComponent, and Dispose releases the component container before
' handing off to the base form.
Imports VB = Microsoft.VisualBasic
Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Data.OleDb
Imports System.Net.Sockets
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ModuleSettingsForm8
    Inherits System.Windows.Forms.Form
#Region " Declarations "
    ''' <summary>
    ''' The command and reader are form-level fields rather than locals, so every member of this
    ''' class works with the same pair.
    ''' </summary>
    Dim m_Command As OleDbCommand
    Dim m_Reader As OleDbDataReader

    ''' <summary>
    ''' Upper bound 15 gives sixteen slots, indices 0 through 15, the same range the picDI8 to
    ''' picDI15 field names reach at the top.
    ''' </summary>
    Private picDI(15) As PictureBox

    Private m_sPreCboText As String
    Private m_flgPressDel As Boolean
    Private m_flgExitUpdate As Boolean = False

    ''' <summary>
    ''' All four type codes start at -1 rather than 0, so a real code of 0 can be told apart from
    ''' one never assigned.
    ''' </summary>
    Private m_iInputTypeCode0 As Integer = -1
    Private m_iInputTypeCode1 As Integer = -1
    Private m_iOutputTypeCode0 As Integer = -1
    Private m_iOutputTypeCode1 As Integer = -1

    'Variables...
    Private m_sIP As String
    Private m_sServerIP As String
    Private m_sPortTx As String
    Private m_sPortRx As String

    ''' <summary>
    ''' Each array has upper bound 4, giving five slots, indices 0 through 4, one more than the four
    ''' octets of an address.
    ''' </summary>
    Private textIP(4) As TextBox
    Private textMask(4) As TextBox
    Private textGway(4) As TextBox

    Private m_flgBypassScanIP As Boolean

    Private m_iDI As Integer
    Private m_GridCellBgColor As Color = Color.Azure
    Private m_GridCellBgColor2 As Color = Color.LightGoldenrodYellow

    Private iTop1 As Integer
    Private iTop2 As Integer
    Private iTop3 As Integer

    Private m_iDHCPcount As Integer
    Private m_iErrCount As Integer
    Private m_flgLoaded As Boolean = False
    Private _useTcp As Boolean
    Private m_flgDHCP As Boolean
    Private m_flgUseIP As Boolean

    Private m_iIP1 As Integer
    Private m_iIP2 As Integer
    Private m_iIP3 As Integer
    Private m_iIP4 As Integer
    Private m_iMask1 As Integer
    Private m_iMask2 As Integer
    Private m_iMask3 As Integer
    Private m_iMask4 As Integer
    Private m_iGway1 As Integer
    Private m_iGway2 As Integer
    Private m_iGway3 As Integer
    Private m_iGway4 As Integer

    Private m_iID As Integer
    Private m_iLPort As Integer
    Private m_iRPort As Integer
#End Region
    
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TimerSearch As System.Windows.Forms.Timer
    Friend WithEvents ImageBulb As System.Windows.Forms.ImageList
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents picDI14 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI15 As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents picDI12 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI13 As System.Windows.Forms.PictureBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents picDI10 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI11 As System.Windows.Forms.PictureBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents picDI8 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI9 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTip As System.Windows.Forms.Label

    ''' <summary>
    ''' Field initializers such as the -1 type codes and the False flags have already run when this
    ''' body starts.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The attribute lets the debugger step over this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs MyBase.Dispose even when components.Dispose throws, so the base
        ' form is still disposed.
        Try
            ' AndAlso short-circuits, so components is touched only when disposing is True and the
            ' container exists. A call with disposing False leaves managed components alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
