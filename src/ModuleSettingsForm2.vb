' Declares part of a Windows Forms settings form marked as designer-generated: its constructor,
' its disposal and its fields. Construction runs the base form setup and then InitializeComponent.
' Disposal frees the components container before the base form's own cleanup. The fields hold an
' OleDb command and reader, arrays of combo boxes, picture boxes, buttons and text boxes, and
' state flags, counters, type codes and two grid cell colours.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ModuleSettingsForm2
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' The Finally block makes the base Dispose run even if disposing the container throws.
		Try
			' The container is released only on an explicit Dispose call, not during finalization.
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

    Private m_Command As OleDb.OleDbCommand

    Private m_Reader As OleDb.OleDbDataReader

    ''' <summary>
    ''' A VB array bound is the upper index, so (7) gives eight elements, 0 to 7, and picDI(3) gives
    ''' four.
    ''' </summary>
    Dim cboInputCode(7) As ComboBox 'Changed from variant to ComboBox class
    Dim picDI(3) As PictureBox
    Dim picBurnOut(7) As PictureBox

    Dim cmdHelp(7) As Button 'Changed from variant to Button class
    Dim txtAIOffset(7) As TextBox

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

    Dim m_iInputTypeCode0 As Integer = -1
    Dim m_iInputTypeCode1 As Integer = -1

    Dim m_iOutputTypeCode0 As Integer = -1
    Dim m_iOutputTypeCode1 As Integer = -1

    '--------------- 1. Discannected Version -------------------
    Dim m_iDisconnectedCount As Integer = 0
    Dim m_iDI As Integer
    ''' <summary>
    ''' Starts at 8, the element count of picBurnOut.
    ''' </summary>
    Dim m_iBurnOut As Integer = 8

    '--------------FOR UPDATE SENSOR -----------------
    Dim m_GridCellBgColor As Color = Color.Azure
    Dim m_GridCellBgColor2 As Color = Color.LightGoldenrodYellow
    Dim iTop1 As Integer
    Dim iTop2 As Integer
    Dim iTop3 As Integer
    Dim iTop4 As Integer
    Dim iTop5 As Integer
    Dim iTop6 As Integer

    Dim m_flgClick As Boolean = False
    Dim m_flgLoaded As Boolean = False

    Dim m_iMonitorCount As Integer = -1
    Dim m_flgPass As Boolean

#End Region
End Class
