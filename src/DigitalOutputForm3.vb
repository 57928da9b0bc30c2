' Partial form class for a serial-link digital output device: it declares combo boxes and labels
' for protocol, baud rate, parity and stop bits, a hex text box, a search timer, a scroll bar, and
' three button arrays for output, comm fail-safe and power-on output states. Integer and flag
' fields hold form state, and the constructor builds the controls through InitializeComponent.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DigitalOutputForm3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents TimerSearch As System.Windows.Forms.Timer
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar

    ''' <summary>
    ''' Each array is declared with upper bound 7, so it has eight slots, indexed 0 to 7.
    ''' </summary>
    Private cmdDO(7) As Button
    Private cmdCommFailSafe(7) As Button
    Private cmdPowerOnDO(7) As Button
    Dim m_sPreCboText As String
    Private m_flgPressDel As Boolean
    Private m_flgExitUpdate As Boolean = False
    Private _diChannelCount As Integer
    Private _doCount As Integer
    Private iTop1 As Integer
    Private iTop2 As Integer
    Private iTop3 As Integer
    Private _is1080Module As Boolean
    Private m_flgLoaded As Boolean = False
    Private m_iMonitorCount As Integer = -1

    Private m_flgPass As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call, where disposing is True,
            ' and only if it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
