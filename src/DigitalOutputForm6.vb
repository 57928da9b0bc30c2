' Designer half of a Windows Forms window. The constructor builds the controls through
' InitializeComponent, and Dispose frees the component container before the base form cleans up.
' The fields hold single controls, arrays of buttons, picture boxes and text boxes, and integer
' and flag state.
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DigitalOutputForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents fields stay Nothing until InitializeComponent assigns them, so code placed before
    ''' this call would find no controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, managed components are left alone; the Nothing check covers
            ' a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents picDI7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents picDI4 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents picDI2 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents picDI0 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI1 As System.Windows.Forms.PictureBox

    Friend WithEvents ImageBulb As System.Windows.Forms.ImageList
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar

    ''' <summary>
    ''' VB array sizes give the upper index, so each of these four arrays holds 8 elements, indexed
    ''' 0 to 7.
    ''' </summary>
    Dim cmdDO(7) As Button
    Dim cmdCommFailSafe(7) As Button
    Dim cmdPowerOnDO(7) As Button
    Dim picDI(7) As PictureBox
    ''' <summary>
    ''' An upper bound of 15 gives 16 text boxes in this array and the next.
    ''' </summary>
    Dim txtCounter(15) As TextBox
    Dim txtTimer(15) As TextBox

    Private m_sPreCboText As String
    Private m_flgPressDel As Boolean

    Private m_iCounter As Integer
    Private m_flgReadHigh As Boolean = True

    Private m_sRFOutputOptions As String
    Private m_flgKeepValue As Boolean
    Private m_sRFModeOptions As String
    Private m_flgLogicalGateMode As Boolean

    Private m_iAddr As Integer
    Private m_iRock As Integer

    Private m_flgExitUpdate As Boolean = False
    Private _diCount As Integer
    Private DoCount As Integer
    Private _aiIndex As Integer
    Private _aoIndex As Integer
    Private iTop1 As Integer
    Private iTop2 As Integer
    Private iTop3 As Integer
    Private iTop4 As Integer
    Private iTop5 As Integer

    Private m_flgLoaded As Boolean = False

End Class
