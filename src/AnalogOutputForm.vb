' Declares the per-instance state of a designer-generated Windows Forms form: an OLE DB command
' and data reader, along with string, Boolean, counter, tick and seven integer fields.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AnalogOutputForm

    Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Both fields start as Nothing, because they are declared without initializers.
    ''' </summary>
    Private m_Command As OleDbCommand
    Private m_Reader As OleDbDataReader
    Dim m_sPreCboText As String
    Dim m_flgPressDel As Boolean
    Dim m_flgByPass As Boolean
    Dim m_dwTimeOutTick As Long
    Dim m_iCounter As Integer
    Dim m_sRFOutputOptions As String
    Dim m_flgKeepValue As Boolean
    Dim m_sRFModeOptions As String
    Dim m_flgLogicalGateMode As Boolean
    Dim m_iSelectedTabIndex As Integer

    Dim iTop1 As Integer
    Dim iTop2 As Integer
    Dim iTop3 As Integer
    Dim iTop4 As Integer
    Dim iTop5 As Integer
    Dim iTop6 As Integer
    Dim iTop7 As Integer

    Dim m_flgPass As Boolean

End Class
