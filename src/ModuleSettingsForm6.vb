' Holds the per-instance state of a designer-generated Windows Forms form: an OleDb command and
' data reader, plus string, boolean and integer fields kept as separate named members.
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ModuleSettingsForm6
  Inherits System.Windows.Forms.Form

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' An OleDbDataReader keeps its connection busy until it is closed, so no other command can run
  ''' on that connection while m_Reader is open.
  ''' </summary>
  Private m_Command As OleDb.OleDbCommand
  Private m_Reader As OleDb.OleDbDataReader

  ''' <summary>
  ''' Fields declared with Dim at class level are Private in Visual Basic, just like the Private
  ''' fields above.
  ''' </summary>
  Dim m_sPreCboText As String
  Dim m_flgPressDel As Boolean
  Dim m_iSelectedTabIndex As Integer

  Dim m_sIP As String
  Dim m_sServerIP As String
  Dim m_sPortTx As String
  Dim m_sPortRx As String

  Dim m_flgBypassScanIP As Boolean

  Dim m_iDI As Integer
  Dim _digitalOutputCount As Integer

  Dim iTop1 As Integer
  Dim iTop2 As Integer
  Dim iTop3 As Integer
  Dim iTop4 As Integer
  Dim iTop5 As Integer
  Dim iTop6 As Integer
  Dim iTop7 As Integer

  Dim m_iDHCPcount As Integer
  Dim m_iErrCount As Integer

  Dim _useTcp As Boolean
  Dim _useDhcp As Boolean
  Dim m_flgUseIP As Boolean
  Dim _ipAddress1 As Integer
  Dim _ipAddress2 As Integer
  Dim _ipAddress3 As Integer
  Dim _ipAddress4 As Integer
  Dim m_iMask1 As Integer
  Dim m_iMask2 As Integer
  Dim m_iMask3 As Integer
  Dim m_iMask4 As Integer
  Dim m_iGway1 As Integer
  Dim m_iGway2 As Integer
  Dim m_iGway3 As Integer
  Dim m_iGway4 As Integer
  Dim _deviceId As Integer
  Dim m_iLPort As Integer
  Dim m_iRPort As Integer

End Class
