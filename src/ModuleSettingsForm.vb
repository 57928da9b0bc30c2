' Holds the state of a Windows Forms dialog: a database command and reader, fixed-size arrays of
' buttons, picture boxes and text boxes, plus flags, counters and type codes kept between its
' handlers. The constructor runs the designer setup, and Dispose releases the component container
' before the base form cleans up.
Imports System.Data.OleDb
Imports System.Threading
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ModuleSettingsForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Variable declaration"
    Private m_Command As OleDbCommand
    Private m_Reader As OleDbDataReader
    ''' <summary>
    ''' In VB the number in the declaration is the upper index, so (1) gives two buttons, indexes 0
    ''' and 1, and the next three arrays also hold two each.
    ''' </summary>
    Private cmdDO(1) As System.Windows.Forms.Button
    Private cmdCommFailSafe(1) As System.Windows.Forms.Button
    Private cmdPowerOnDO(1) As System.Windows.Forms.Button
    Private picDI(1) As PictureBox
    ''' <summary>
    ''' Upper index 3 gives four elements, the same count m_iBurnOut starts at, and txtAIOffset(3)
    ''' likewise holds four.
    ''' </summary>
    Private picBurnOut(3) As System.Windows.Forms.PictureBox
    Private txtAIOffset(3) As System.Windows.Forms.TextBox

    Private m_sPreCboText As String
    Private m_flgPressDel As Boolean
    Private m_flgByPass As Boolean
    Private m_dwTimeOutTick As Long
    Private m_iCounter As Integer
    Private m_flgReadHigh As Boolean = True
    Private m_sRFOutputOptions As String
    Private m_flgKeepValue As Boolean
    Private m_sRFModeOptions As String
    Private m_flgLogicalGateMode As Boolean
    Private m_flgExitUpdate As Boolean = False
    Private m_iSelectedTabIndex As Integer
    Private m_iInputTypeCode0 As Integer = -1
    Private m_iInputTypeCode1 As Integer = -1
    Private m_iOutputTypeCode0 As Integer = -1
    Private m_iOutputTypeCode1 As Integer = -1
    Private m_iDisconnectedCount As Integer = 0

    Private m_iDI As Integer
    Private m_iDO As Integer
    Private m_iBurnOut As Integer = 4
    Private m_GridCellBgColor As Color = Color.Azure
    Private m_GridCellBgColor2 As Color = Color.LightGoldenrodYellow
    Private iTop1, iTop2, iTop3, iTop4, iTop5, iTop6, iTop7 As Integer
    Private m_flgLoaded As Boolean = False
    Private m_iMonitorCount As Integer = -1
    Private m_flgPass As Boolean
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if components.Dispose throws.
        Try
            ' Managed components are released only when disposing is True and components has been
            ' assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
