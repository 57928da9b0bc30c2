' Extends the designer-generated Windows Forms class with private form-level state: an OleDb
' command and reader, flags, counters, text fields, and several groups of four integers.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModuleSettingsForm7
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim m_Command As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Dim at class level makes these fields Private, so they keep their values across the form's
    ''' event handlers for as long as the form instance lives.
    ''' </summary>
    Dim m_Reader As System.Data.OleDb.OleDbDataReader

    ''' <summary>
    ''' A Long is 64-bit in VB.NET, so this tick value can exceed Integer's range.
    ''' </summary>
    Dim m_sPreCboText As String, m_flgPressDel As Boolean, m_flgByPass As Boolean, m_dwTimeOutTick As Long
    Dim m_iCounter As Integer
    Dim m_sRFOutputOptions As String
    Dim m_flgKeepValue As Boolean
    Dim m_sRFModeOptions As String
    Dim m_flgLogicalGateMode As Boolean
    Dim m_iSelectedTabIndex As Integer
    Dim m_sIP As String
    Dim m_sServerIP As String
    Dim m_sPortTx As String
    Dim m_sPortRx As String
    Dim m_flgBypassScanIP As Boolean
    Dim m_iDI As Integer
    Dim iTop1 As Integer, iTop2 As Integer, iTop3 As Integer, iTop4 As Integer, iTop5 As Integer
    Dim m_iDHCPcount As Integer
    Dim m_iErrCount As Integer
    Dim _useTcp As Boolean
    Dim m_flgDHCP As Boolean
    ''' <summary>
    ''' Each group keeps four separate Integer parts, and every field starts at 0 or False until it
    ''' is assigned.
    ''' </summary>
    Dim m_flgUseIP As Boolean, m_iIP1 As Integer, m_iIP2 As Integer, m_iIP3 As Integer, m_iIP4 As Integer
    Dim m_iMask1 As Integer, m_iMask2 As Integer, m_iMask3 As Integer, m_iMask4 As Integer
    Dim m_iGway1 As Integer, m_iGway2 As Integer, m_iGway3 As Integer, m_iGway4 As Integer, m_iID As Integer
    Dim m_iLPort As Integer, m_iRPort As Integer

End Class
