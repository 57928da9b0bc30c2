' Partial Windows Forms class holding the form's constructor, its disposal logic and its
' class-level state. The constructor builds the designer-made controls. Dispose releases the
' component container and then the base form. The fields keep OleDb command and reader objects,
' strings, flags and counters, and all of them are shared by every method of the instance.
Imports WindowsApplication1.PublicClass
Imports AxOWC11.ChartSpace
Imports System.Threading.Thread
Imports System.Security.Cryptography
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Math
Imports System.Drawing.Printing
Imports System.Drawing
Imports Microsoft.Office.Interop.Owc11
Imports WindowsApplication1.GPIBIO2
Imports System.Net.Sockets
Imports System.Data.OleDb
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ControllerCalibrationForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent must run here before any designer-created control is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, and only if the designer
            ' container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    Private m_Command As OleDbCommand
    Private m_Reader As OleDbDataReader

#End Region


    Dim m_sPreCboText As String
    Dim m_flgPressDel As Boolean
    Dim m_flgByPass As Boolean
    Dim m_dwTimeOutTick As Long
    Dim m_sControllerRTCYear As String
    Dim m_sControllerRTCMonth As String
    Dim m_sControllerRTCDay As String
    ''' <summary>
    ''' Year, Month and Day each get the same text-and-flag pair as the unsuffixed fields above.
    ''' </summary>
    Dim m_sPreCboTextYear As String
    Dim m_flgPressDelYear As Boolean
    Dim m_sPreCboTextMonth As String
    Dim m_flgPressDelMonth As Boolean
    Dim m_sPreCboTextDay As String
    Dim m_flgPressDelDay As Boolean
    Dim m_sCaliSign As String
    Dim m_i1188FocusOnWho As Integer
    Dim m_iCounter As Integer
    ''' <summary>
    ''' Field initializers run before the constructor body, so these values already hold when
    ''' InitializeComponent starts.
    ''' </summary>
    Dim m_flgReadHigh As Boolean = True
    Dim m_sRFOutputOptions As String
    Dim m_flgKeepValue As Boolean
    Dim m_sRFModeOptions As String
    Dim m_flgLogicalGateMode As Boolean
    Dim m_flgExitUpdate As Boolean = False
    Dim m_sIP As String
    Dim m_sServerIP As String
    Dim m_sPortTx As String
    Dim m_sPortRx As String
    Dim iTop1 As Integer
    Dim iTop2 As Integer
    Dim iTop3 As Integer
    Dim m_flgLoaded As Boolean = False
End Class
