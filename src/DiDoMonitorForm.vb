' Declares the controls and shared fields of a Windows Forms window with serial line settings
' (protocol, baud rate, parity, stop bits), a group of eight input labels and picture boxes, and
' arrays of eight buttons each for outputs. Because the fields are declared WithEvents, handlers
' in other parts of this partial class can bind to them with Handles clauses. The constructor
' builds the controls through InitializeComponent, and Dispose releases the components container
' before the base form cleans up.
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.Owc11
Imports System.Threading
Imports System.Data.Common
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DiDoMonitorForm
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
    ''' <summary>
    ''' The eight picture boxes and labels are indexed 0 to 7 by name, matching the eight slots of
    ''' the arrays below.
    ''' </summary>
    Friend WithEvents grpDI As System.Windows.Forms.GroupBox
    Friend WithEvents txtDI As System.Windows.Forms.TextBox
    Friend WithEvents lblHexDI As System.Windows.Forms.Label
    Friend WithEvents lblDI6 As System.Windows.Forms.Label
    Friend WithEvents lblDI7 As System.Windows.Forms.Label
    Friend WithEvents lblDI3 As System.Windows.Forms.Label
    Friend WithEvents picDI3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDI0 As System.Windows.Forms.Label
    Friend WithEvents lblDI1 As System.Windows.Forms.Label
    Friend WithEvents picDI0 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI1 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI7 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDI4 As System.Windows.Forms.Label
    Friend WithEvents lblDI5 As System.Windows.Forms.Label
    Friend WithEvents picDI6 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI4 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDI2 As System.Windows.Forms.Label
    Friend WithEvents picDI2 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageBulb As System.Windows.Forms.ImageList
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar

    ''' <summary>
    ''' In Visual Basic, (7) is the upper bound, so each array has eight elements, 0 through 7, and
    ''' every element stays Nothing until a button or picture box is assigned to it.
    ''' </summary>
    Dim cmdDO(7) As System.Windows.Forms.Button
    Dim cmdCommFailSafe(7) As System.Windows.Forms.Button
    Dim cmdPowerOnDO(7) As System.Windows.Forms.Button
    Dim DiPictures(7) As System.Windows.Forms.PictureBox

    Dim m_sPreCboText As String
    Dim m_flgPressDel As Boolean

    Dim m_flgExitUpdate As Boolean = False

    Dim _diCount As Integer, _digitalOutputCount As Integer
    Dim iTop1 As Integer, iTop2 As Integer, iTop3 As Integer, iTop4 As Integer
    Dim m_flgLoaded As Boolean = False
    ''' <summary>
    ''' This starts at -1, not 0, so it differs from any count of zero or more until it is set.
    ''' </summary>
    Dim m_iMonitorCount As Integer = -1
    Dim m_flgPass As Boolean

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents controls exist before any other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
