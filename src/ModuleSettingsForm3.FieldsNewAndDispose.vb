' Holds the form's state and its construction and teardown: the constructor builds the designer
' controls, the fields keep database handles, arrays of controls and flags for the rest of the
' class, and Dispose frees the designer's components before the base form.
Imports System
Imports System.Data.OleDb
Imports System.Threading
Imports System.IO.Ports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ModuleSettingsForm3
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit Dispose call, and only if the container
            ' was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, the base form is disposed even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

#Disable Warning BC42105 ' 函式完成時未傳回值
#Disable Warning BC42105 ' 函式完成時未傳回值
#Disable Warning BC42105 ' 函式完成時未傳回值
#Disable Warning BC42105 ' 函式完成時未傳回值
#Disable Warning BC42105 ' 函式完成時未傳回值

    Dim m_Command As OleDbCommand
    Dim m_Reader As OleDbDataReader

    ''' <summary>
    ''' A VB array bound is the upper index, so (7) gives eight elements, 0 to 7, and picDI(3) gives
    ''' four.
    ''' </summary>
    Dim cboInputCode(7) As System.Windows.Forms.ComboBox
    Dim picDI(3) As System.Windows.Forms.PictureBox
    Dim picBurnOut(7) As System.Windows.Forms.PictureBox
    Dim txtAIOffset(7) As System.Windows.Forms.TextBox

    Dim m_sPreCboText As String
    Dim m_flgPressDel As Boolean
    Dim m_flgByPass As Boolean
    Dim m_dwTimeOutTick As Long
    Dim m_iCounter As Integer
    Dim m_flgReadHigh As Boolean = True

    Dim m_sRFOutputOptions As String
    Dim m_flgKeepValue As Boolean

    Dim m_sRFModeOptions As String
    Dim m_flgLogicalGateMode As Boolean

    Dim m_flgExitUpdate As Boolean = False
    Dim m_iSelectedTabIndex As Integer

    ''' <summary>
    ''' These four codes start at -1 rather than 0, unlike the other integer fields.
    ''' </summary>
    Dim m_iInputTypeCode0 As Integer = -1
    Dim m_iInputTypeCode1 As Integer = -1
    Dim m_iOutputTypeCode0 As Integer = -1
    Dim m_iOutputTypeCode1 As Integer = -1
    Dim m_iDisconnectedCount As Integer = 0
    Dim _diCount As Integer
    Dim m_iBurnOut As Integer = 8
    Dim m_GridCellBgColor As Color = Color.Azure
    Dim m_GridCellBgColor2 As Color = Color.LightGoldenrodYellow

    Private iTop1 As Integer
    Private iTop2 As Integer
    Private iTop3 As Integer
    Private iTop4 As Integer
    Private iTop5 As Integer
    Private iTop6 As Integer
    Dim m_flgClick As Boolean = False
    Dim m_flgLoaded As Boolean = False
    Dim m_iMonitorCount As Integer = -1

#Enable Warning BC42105 ' 函式完成時未傳回值
#Enable Warning BC42105 ' 函式完成時未傳回值
#Enable Warning BC42105 ' 函式完成時未傳回值
#Enable Warning BC42105 ' 函式完成時未傳回值
#Enable Warning BC42105 ' 函式完成時未傳回值

    Dim m_flgPass As Boolean

    ''' <summary>
    ''' InitializeComponent must run before any code that touches the form's controls.
    ''' </summary>
    Public Sub New()
        ' 此為設計工具所需的呼叫。
        InitializeComponent()
        ' 在 InitializeComponent() 呼叫之後加入任何初始設定。
    End Sub
End Class
