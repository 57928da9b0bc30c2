' Windows Forms window class that declares its state: an OLE DB command and reader, small
' fixed-size arrays of buttons, picture boxes and text boxes, and a set of flags, counters, type
' codes and grid colors. The constructor builds the form through InitializeComponent, and Dispose
' releases the component container before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AnalogInputForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private m_Command As System.Data.OleDb.OleDbCommand
    Private m_Reader As System.Data.OleDb.OleDbDataReader
    ''' <summary>
    ''' A VB array declared with upper bound 1 holds two elements, indexes 0 and 1; upper bound 3
    ''' gives four.
    ''' </summary>
    Private cmdDO(1) As Button
    Private cmdCommFailSafe(1) As Button
    Private cmdPowerOnDO(1) As Button
    Private picDI(1) As PictureBox
    Private picBurnOut(3) As PictureBox
    Private txtAIOffset(3) As TextBox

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
    Private _doCount As Integer
    Private m_iBurnOut As Integer = 4

    Private m_GridCellBgColor As Color = Color.Azure
    Private m_GridCellBgColor2 As Color = Color.LightGoldenrodYellow


    Private iTop1 As Integer
    Private iTop2 As Integer
    Private iTop3 As Integer
    Private iTop4 As Integer
    Private iTop5 As Integer
    Private iTop6 As Integer
    Private iTop7 As Integer
    Private m_flgLoaded As Boolean = False
    Private m_iMonitorCount As Integer = -1
    Private m_flgPass As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container can be Nothing, and it is touched only when disposing is
            ' True, the managed-dispose path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
