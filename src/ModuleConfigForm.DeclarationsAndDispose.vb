' Declares the form's control arrays and state fields, builds the designer layout in the
' constructor, and releases the designer's components on disposal. Dispose frees the component
' container before handing off to the base form.
Imports System.Math

Partial Public Class ModuleConfigForm
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項

#Region "== Property/Variables Declaration =="
    ''' <summary>
    ''' Visual Basic array bounds are upper indexes, so (3) creates four slots, 0 to 3, and (1)
    ''' creates two.
    ''' </summary>
    Private cboInputCode(3) As ComboBox
    Private picDI(1) As PictureBox, picBurnOut(3) As PictureBox
    Private txtAIOffset(3) As TextBox
    Private m_flgExitUpdate As Boolean = False
    Private m_iInputTypeCode0 As Integer = -1, m_iInputTypeCode1 As Integer = -1
    Private m_iOutputTypeCode0 As Integer = -1, m_iOutputTypeCode1 As Integer = -1
    Private m_iDisconnectedCount As Integer = 0
    ''' <summary>
    ''' Each address array is declared with bound 4, giving five text boxes, indexes 0 to 4.
    ''' </summary>
    Private textIP(4) As TextBox, textMask(4) As TextBox, textGway(4) As TextBox
    Private m_iBurnOut As Integer = 4
    Private txtDIAlias(1) As TextBox, txtAQAlias(1) As TextBox, txtAIAlias(3) As TextBox
    Private m_GridCellBgColor As Color = Color.Azure
    Private m_GridCellBgColor2 As Color = Color.LightGoldenrodYellow
    Private m_flgLoaded As Boolean = False
    Private m_iMonitorCount As Integer = -1
    Private m_flgAuto As Boolean = False
#End Region

    ''' <summary>
    ''' InitializeComponent creates the designer controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still disposes even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
