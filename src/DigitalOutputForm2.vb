' Declares the designer half of a Windows form with a timer, a scroll bar, a bulb image list, and
' eight numbered label and picture-box pairs, plus button arrays and state fields. Dispose
' releases the designer container before base disposal, and the constructor only calls
' InitializeComponent.
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices.Marshal
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DigitalOutputForm2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose (disposing True), and only if
            ' it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, base disposal still runs when releasing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event procedures to these controls.
    ''' </summary>
    Friend WithEvents TimerSearch As System.Windows.Forms.Timer
    Friend WithEvents diLabel6 As System.Windows.Forms.Label
    Friend WithEvents diLabel7 As System.Windows.Forms.Label
    Friend WithEvents diPicture6 As System.Windows.Forms.PictureBox
    Friend WithEvents diPicture7 As System.Windows.Forms.PictureBox
    Friend WithEvents diLabel4 As System.Windows.Forms.Label
    Friend WithEvents diLabel5 As System.Windows.Forms.Label
    Friend WithEvents diPicture4 As System.Windows.Forms.PictureBox
    Friend WithEvents diPicture5 As System.Windows.Forms.PictureBox
    Friend WithEvents diLabel2 As System.Windows.Forms.Label
    Friend WithEvents diLabel3 As System.Windows.Forms.Label
    Friend WithEvents diPicture2 As System.Windows.Forms.PictureBox
    Friend WithEvents diPicture3 As System.Windows.Forms.PictureBox
    Friend WithEvents diLabel0 As System.Windows.Forms.Label
    Friend WithEvents diLabel1 As System.Windows.Forms.Label
    Friend WithEvents diPicture0 As System.Windows.Forms.PictureBox
    Friend WithEvents diPicture1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageBulb As System.Windows.Forms.ImageList
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar

    ''' <summary>
    ''' A VB array bound of 3 gives four elements, indices 0 to 3, in each of these three button
    ''' arrays.
    ''' </summary>
    Dim cmdDO(3) As System.Windows.Forms.Button
    Dim cmdCommFailSafe(3) As System.Windows.Forms.Button
    Dim cmdPowerOnDO(3) As System.Windows.Forms.Button
    ''' <summary>
    ''' Bound 7 gives eight slots, one per declared diPicture0 to diPicture7 field.
    ''' </summary>
    Dim _diPictures(7) As PictureBox
    Dim m_sPreCboText As String
    Dim m_flgPressDel As Boolean
    Dim m_flgExitUpdate As Boolean = False

    Dim _diCount As Integer
    Dim _doCount As Integer
    Dim _aiCount As Integer
    Dim _aoCount As Integer
    Dim iTop1 As Integer
    Dim iTop2 As Integer
    Dim iTop3 As Integer
    Dim iTop4 As Integer

    Dim m_flgLoaded As Boolean = False
    Dim m_iMonitorCount As Integer = -1
    Dim m_flgPass As Boolean = False

    ''' <summary>
    ''' Construction depends on InitializeComponent for control setup.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
