' Declares a Windows Forms dialog with controls for DI and DO hex readouts, four DO buttons,
' communication fail-safe and power-on DO tabs with update and restore buttons, a mapping grid,
' and module communication settings such as baud rate, parity, stop bits and protocol. The
' constructor builds these controls with InitializeComponent before any other use. Alongside the
' controls, the class keeps an OLE DB command and reader, button and picture arrays, and flags and
' counters that hold form state.
Imports System.Data.OleDb
Imports System
Imports System.Diagnostics
Imports System.ComponentModel
Imports System.Threading
Imports WindowsApplication1.CMySQL5
Imports System.Management
Imports System.Security.Permissions

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AnalogIoForm
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with a Handles clause on these controls receive their
    ''' events, and rewires them whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents picModule As System.Windows.Forms.Panel
    Friend WithEvents grpDO As System.Windows.Forms.GroupBox
    Friend WithEvents txtDO As System.Windows.Forms.TextBox
    Friend WithEvents lblHexDO As System.Windows.Forms.Label
    Friend WithEvents cmdDO0 As System.Windows.Forms.Button
    Friend WithEvents cmdDO1 As System.Windows.Forms.Button
    Friend WithEvents cmdDO2 As System.Windows.Forms.Button
    Friend WithEvents cmdDO3 As System.Windows.Forms.Button
    Friend WithEvents SSTabModule As System.Windows.Forms.TabControl
    Friend WithEvents TabMapping As System.Windows.Forms.TabPage
    Friend WithEvents GridMapping As System.Windows.Forms.DataGridView
    Friend WithEvents TabCFS As System.Windows.Forms.TabPage
    Friend WithEvents cmdUpdateCFS As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreCFS As System.Windows.Forms.Button
    Friend WithEvents lblsec As System.Windows.Forms.Label
    Friend WithEvents txtTimeoutCFS As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeoutCFS As System.Windows.Forms.Label
    Friend WithEvents cmdCommFailSafe0 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe1 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe2 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe3 As System.Windows.Forms.Button
    Friend WithEvents TabPODO As System.Windows.Forms.TabPage
    Friend WithEvents cmdUpdatePODO As System.Windows.Forms.Button
    Friend WithEvents cmdRestorePODO As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO0 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO1 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO2 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO3 As System.Windows.Forms.Button
    Friend WithEvents grpARModules As System.Windows.Forms.GroupBox
    Friend WithEvents txtDataBit As System.Windows.Forms.TextBox
    Friend WithEvents lblDataBit As System.Windows.Forms.Label
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents txtDec As System.Windows.Forms.TextBox
    Friend WithEvents lblCSEnable As System.Windows.Forms.Label
    Friend WithEvents txtCSEnable As System.Windows.Forms.TextBox
    Friend WithEvents txtCSFlag As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdateModuleCommParameter As System.Windows.Forms.Button
    Friend WithEvents lblFirmware As System.Windows.Forms.Label
    Friend WithEvents txtVer As System.Windows.Forms.TextBox
    Friend WithEvents cboProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents lblProtocol As System.Windows.Forms.Label
    Friend WithEvents cboStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents lblStopBit As System.Windows.Forms.Label
    Friend WithEvents cboParity As System.Windows.Forms.ComboBox
    Friend WithEvents lblParity As System.Windows.Forms.Label
    Friend WithEvents cboBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblDec As System.Windows.Forms.Label
    Friend WithEvents lblCSFlag As System.Windows.Forms.Label
    Friend WithEvents lblHex As System.Windows.Forms.Label
    Friend WithEvents txtHex As System.Windows.Forms.TextBox
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents lblStation As System.Windows.Forms.Label
    Friend WithEvents grpDI As System.Windows.Forms.GroupBox
    Friend WithEvents txtDI As System.Windows.Forms.TextBox
    Friend WithEvents lblHexDI As System.Windows.Forms.Label

    ''' <summary>
    ''' The command and reader are shared at class level, so any method that opens the reader must
    ''' close it before another query reuses the same connection.
    ''' </summary>
    Dim m_Command As OleDbCommand
    Dim m_Reader As OleDbDataReader
    ''' <summary>
    ''' A Visual Basic array bound gives the upper index, so each of these arrays holds four buttons
    ''' (indexes 0 to 3), one per numbered button field such as cmdDO0 to cmdDO3.
    ''' </summary>
    Dim cmdDO(3) As Button
    Dim cmdCommFailSafe(3) As Button
    Dim cmdPowerOnDO(3) As Button
    ''' <summary>
    ''' An upper bound of 7 gives eight PictureBox slots, indexes 0 to 7.
    ''' </summary>
    Dim _diPictures(7) As PictureBox
    Dim m_sPreCboText As String
    Dim m_flgPressDel As Boolean
    ''' <summary>
    ''' Starts False, so no exit from an update is requested when the form opens.
    ''' </summary>
    Dim m_flgExitUpdate As Boolean = False
    Dim _diCount As Integer
    Dim _doCount As Integer
    Dim m_iAI As Integer
    Dim m_iAO As Integer
    Dim iTop1 As Integer
    Dim iTop2 As Integer
    Dim iTop3 As Integer
    Dim iTop4 As Integer
    Dim iTop5 As Integer
    Dim iTop6 As Integer
    ''' <summary>
    ''' Starts False, which lets code tell whether form loading has finished.
    ''' </summary>
    Dim m_flgLoaded As Boolean = False
    ''' <summary>
    ''' Starts at -1 rather than 0, so a count that has never been set can be told apart from a real
    ''' count of zero.
    ''' </summary>
    Dim m_iMonitorCount As Integer = -1
    Dim m_flgPass As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            ' Managed components are released only when disposing is True. When the call comes
            ' from the finalizer, they are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call runs last, after the components are released, and always receives the
            ' same disposing flag.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
