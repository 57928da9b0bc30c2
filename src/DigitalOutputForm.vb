' Designer half of a Windows Forms form whose Dispose releases the designer components before the
' base form, and which holds OleDb command and reader fields, three parallel button arrays and
' per-form state flags and counters.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DigitalOutputForm
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 設計工具所需的
    Private components As System.ComponentModel.IContainer

    Dim m_Command As OleDb.OleDbCommand
    Dim m_Reader As OleDb.OleDbDataReader

    ''' <summary>
    ''' A Visual Basic upper bound of 11 gives twelve buttons, indexed 0 through 11, and the two
    ''' arrays below match that size.
    ''' </summary>
    Dim cmdDO(11) As System.Windows.Forms.Button
    Dim cmdCommFailSafe(11) As System.Windows.Forms.Button
    Dim cmdPowerOnDO(11) As System.Windows.Forms.Button

    Private m_sPreCboText As String
    Private m_flgPressDel As Boolean
    Private m_flgExitUpdate As Boolean = False
    Private m_iDI As Integer
    Private _digitalOutputCount As Integer
    Private m_iAI As Integer
    Private m_iAO As Integer
    Private iTop1, iTop2, iTop3 As Integer
    Private m_flgLoaded As Boolean = False
    Private m_iMonitorCount As Integer = -1
    Private m_flgPass As Boolean

    Public Sub New()
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub
End Class
