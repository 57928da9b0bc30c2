' Declares the private state of a Windows Forms form: an OleDb command and reader, fixed-size
' arrays of radio buttons, check boxes, text boxes and buttons, and scalar flags, counters and
' colours. Its Dispose override releases the component container before the base form cleans up.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ModuleSettingsForm4
#Region "Dim"
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Dim at class level makes this field Private to the form.
    ''' </summary>
    Dim m_Command As OleDbCommand
    Dim m_Reader As OleDbDataReader
    ''' <summary>
    ''' VB array bounds are upper indices, so (2) makes three elements, 0 to 2, and (5) makes six,
    ''' 0 to 5.
    ''' </summary>
    Dim ZeroStateRadios(2) As RadioButton
    Dim optAQn1ABDCFS(2) As RadioButton
    Dim _digitalOutputZeroOptions(2) As RadioButton
    Dim optAQn1ABDPOAO(2) As RadioButton
    Dim PwmCheckBoxes(5) As CheckBox
    Dim chkABPhase(2) As CheckBox
    Dim txtAQOffset(5) As TextBox
    Dim txtAQOffset_10(5) As TextBox
    Dim cmdDO(2) As Button
    Dim _digitalOutputCount As Integer
    Dim m_sPreCboText As String
    Dim m_flgPressDel As Boolean
    Dim m_flgByPass As Boolean
    Dim m_dwTimeOutTick As Long
    Dim m_iCounter As Integer
    Dim m_flgReadHigh As Boolean
    Dim m_sRFOutputOptions As String
    Dim m_flgKeepValue As Boolean
    Dim m_sRFModeOptions As String
    Dim m_flgLogicalGateMode As Boolean
    Dim m_flgExitUpdate As Boolean
    Dim m_iSelectedTabIndex As Integer
    Dim m_GridCellBgColor As Color
    Dim m_GridCellBgColor2 As Color
    ''' <summary>
    ''' In VB.NET the single As clause applies to every name in the list, so all seven are Integer.
    ''' </summary>
    Dim iTop1, iTop2, iTop3, iTop4, iTop5, iTop6, iTop7 As Integer
    Dim m_flgLoaded As Boolean
    Dim m_iMonitorCount As Integer
    Dim m_flgPass As Boolean

#End Region

#Region "Property"
    Private components As System.ComponentModel.IContainer
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, the managed components are not touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    ''' <summary>
    ''' WithEvents lets methods attach to this label's events through Handles clauses.
    ''' </summary>
    Friend WithEvents PoaoLabel2 As System.Windows.Forms.Label

#End Region

End Class
