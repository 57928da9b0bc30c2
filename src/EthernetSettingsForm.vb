' Holds the state for an Ethernet settings form: an OleDb command and reader, fixed-size arrays of
' buttons, picture boxes and text boxes, cached address and port strings, and a set of Boolean
' flags and counters. The constructor only runs the designer's InitializeComponent. Dispose
' releases the designer's component container when called explicitly, then always hands off to the
' base form.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EthernetSettingsForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private m_Command As OleDbCommand
    Private m_Reader As OleDbDataReader
    ''' <summary>
    ''' A Visual Basic array bound is the upper index, so (3) gives four buttons indexed 0 to 3, and
    ''' picDI(7) below gives eight.
    ''' </summary>
    Private cmdDO(3) As System.Windows.Forms.Button
    Private cmdCommFailSafe(3) As System.Windows.Forms.Button
    Private cmdPowerOnDO(3) As System.Windows.Forms.Button
    Private picDI(7) As System.Windows.Forms.PictureBox
    Private m_sPreCboText As String
    Private m_flgPressDel As Boolean
    Private m_flgExitUpdate As Boolean = False
    ''' <summary>
    ''' These four type codes start at -1 rather than the Integer default of 0.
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
    ''' Each of these arrays has five slots, indexed 0 to 4.
    ''' </summary>
    Private textIP(4) As System.Windows.Forms.TextBox
    Private textMask(4) As System.Windows.Forms.TextBox
    Private textGway(4) As System.Windows.Forms.TextBox
    Private m_flgBypassScanIP As Boolean
    Private m_iDI As Integer
    Private m_iDO As Integer
    Private txtDIAlias(7) As System.Windows.Forms.TextBox
    Private txtDOAlias(3) As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Field initializers run inside the constructor before InitializeComponent, so these colours
    ''' are set before any control is created.
    ''' </summary>
    Private m_GridCellBgColor As System.Drawing.Color = System.Drawing.Color.Azure
    Private m_GridCellBgColor2 As System.Drawing.Color = System.Drawing.Color.LightGoldenrodYellow
    Private iTop1 As Integer
    Private iTop2 As Integer
    Private iTop3 As Integer
    Private iTop4 As Integer
    Private m_iDHCPcount As Integer
    Private m_iErrCount As Integer
    Private m_flgLoaded As Boolean = False
    Private m_flgTCP As Boolean
    Private m_flgReadVer As Boolean
    Private m_flgReadCFS As Boolean
    Private m_flgReadPODO As Boolean
    Private m_flgReadEthernet As Boolean
    Private m_flgReadData1 As Boolean
    Private m_flgReadData2 As Boolean
    Private m_iLabelMismatched As Integer
    Private m_flgMonitor As Boolean = False
    Private m_iMonitorCount As Integer = -1
    Private m_flgPass As Boolean
    Private m_sPreAuto As String
    Private m_flgAuto As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base form is disposed even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
