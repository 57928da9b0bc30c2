' Declares the state kept by a settings form: a database command and reader, arrays of buttons,
' picture boxes and text boxes, flags, and integer fields for address parts, station ID and ports.
' The constructor builds the form through InitializeComponent, and Dispose releases the designer
' component container before the base form is disposed.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ModuleSettingsForm9
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim m_Command As OleDbCommand
    Dim m_Reader As OleDbDataReader

    ''' <summary>
    ''' In VB the array bound is the highest index, so each of these three button arrays holds four
    ''' elements, indices 0 to 3.
    ''' </summary>
    Dim cmdDO(3) As Button
    Dim cmdCommFailSafe(3) As Button
    Dim cmdPowerOnDO(3) As Button
    ''' <summary>
    ''' An upper bound of 6 gives seven picture boxes, indices 0 to 6.
    ''' </summary>
    Dim picDI(6) As PictureBox
    Dim m_sPreCboText As String
    Dim m_flgPressDel As Boolean
    Dim m_flgExitUpdate As Boolean = False
    ''' <summary>
    ''' The four type codes start at -1 instead of the Integer default of 0.
    ''' </summary>
    Dim m_iInputTypeCode0 As Integer = -1
    Dim m_iInputTypeCode1 As Integer = -1
    Dim m_iOutputTypeCode0 As Integer = -1
    Dim m_iOutputTypeCode1 As Integer = -1

    Dim m_sIP As String
    Dim m_sServerIP As String
    Dim m_sPortTx As String
    Dim m_sPortRx As String

    ''' <summary>
    ''' An upper bound of 4 gives five text boxes per address array.
    ''' </summary>
    Dim textIP(4) As TextBox
    Dim textMask(4) As TextBox
    Dim textGway(4) As TextBox
    Dim m_flgBypassScanIP As Boolean
    Dim m_iDI As Integer
    Dim m_iDO As Integer
    Dim m_GridCellBgColor As Color = System.Drawing.Color.Azure
    Dim m_GridCellBgColor2 As Color = System.Drawing.Color.LightGoldenrodYellow
    Dim iTop1 As Integer, iTop2 As Integer, iTop3 As Integer, iTop4 As Integer, iTop5 As Integer
    Dim m_iDHCPcount As Integer
    Dim m_iErrCount As Integer
    Dim m_flgLoaded As Boolean = False

    Dim _useTcp As Boolean, _useDhcp As Boolean, m_flgUseIP As Boolean
    Dim _ip1 As Integer, _ip2 As Integer, _ip3 As Integer, _ip4 As Integer
    Dim m_iMask1 As Integer, m_iMask2 As Integer, m_iMask3 As Integer, m_iMask4 As Integer
    Dim m_iGway1 As Integer, m_iGway2 As Integer, m_iGway3 As Integer, m_iGway4 As Integer
    Dim _stationId As Integer
    Dim m_iLPort As Integer, m_iRPort As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing the component container throws.
        Try
            ' The container is disposed only when disposing is True and components is not Nothing.
            ' Otherwise only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
