' Holds the state for a Windows Forms form: the fields it shares across the partial class, a
' constructor that builds its controls, and a Dispose override that releases the component
' container before the base form cleans up.
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Threading
Imports System.Data.OleDb
Imports System.Text.RegularExpressions ' Imports Regular Express namespace

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ModuleSettingsForm12
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Private m_Command As OleDbCommand
    Private m_Reader As OleDbDataReader
    Private Const OKText As String = "OK"
    Private Const ATCText As String = "Fabrikam"
    Private Const COMText As String = "COM"

    ''' <summary>
    ''' A VB bound of 15 gives 16 slots, indices 0 to 15, as for txtDIAlias.
    ''' </summary>
    Private _diPictures(15) As PictureBox
    Private m_sPreCboText As String
    Private m_flgPressDel As Boolean
    Private m_flgExitUpdate As Boolean = False
    Private m_iInputTypeCode0 As Integer = -1
    Private m_iInputTypeCode1 As Integer = -1
    Private m_iOutputTypeCode0 As Integer = -1
    Private m_iOutputTypeCode1 As Integer = -1
    Private m_sIP As String
    Private m_sServerIP As String
    Private m_sPortTx As String
    Private m_sPortRx As String

    ''' <summary>
    ''' A bound of 4 gives five text boxes per array, indices 0 to 4.
    ''' </summary>
    Private textIP(4) As TextBox
    Private textMask(4) As TextBox
    Private textGway(4) As TextBox

    Private m_flgBypassScanIP As Boolean
    Private _diChannelCount As Integer
    Private txtDIAlias(15) As TextBox

    Private m_GridCellBgColor As Color = Color.Azure
    Private m_GridCellBgColor2 As Color = Color.LightGoldenrodYellow


    Dim iTop1 As Integer
    Dim iTop2 As Integer
    Dim iTop3 As Integer
    Private m_iDHCPcount As Integer
    Private m_iErrCount As Integer
    Private m_flgLoaded As Boolean = False
    Private _useTcp As Boolean

    Private m_iLabelMismatched As Integer
    Private m_iMonitorCount As Integer = -1
    Private m_flgPass As Boolean
    Private m_sPreAuto As String
    Private m_flgAuto As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist before any other code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if components.Dispose throws.
        Try
            ' The container is released only on explicit disposal, and only when it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
