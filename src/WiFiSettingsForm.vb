' Declares the controls and the shared state of a Windows Forms settings form. Controls are
' declared WithEvents so the form's methods can handle their events through Handles clauses. The
' other fields carry OLE DB query objects, text, flags and integer address parts between calls,
' because a local variable would be lost once its method returns.
Imports System.Threading
Imports System.IO.Ports
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class WiFiSettingsForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that when one of these fields is given a new control, handlers bound with
    ''' Handles move to the new control and stop listening to the old one.
    ''' </summary>
    Friend WithEvents chkEncryption As System.Windows.Forms.CheckBox
    Friend WithEvents lblPower As System.Windows.Forms.Label
    Friend WithEvents lblChannel As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblSSID As System.Windows.Forms.Label
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents TabMisc As System.Windows.Forms.TabPage
    Friend WithEvents cmdUpdateMisc As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreMisc As System.Windows.Forms.Button
    Friend WithEvents grpAIOffset As System.Windows.Forms.GroupBox
    Friend WithEvents lblMisceCalibration As System.Windows.Forms.Label
    Friend WithEvents lblDeg3 As System.Windows.Forms.Label
    Friend WithEvents lblDeg1 As System.Windows.Forms.Label
    Friend WithEvents lblDeg2 As System.Windows.Forms.Label
    Friend WithEvents lblDeg0 As System.Windows.Forms.Label
    Friend WithEvents txtAIOffset2 As System.Windows.Forms.TextBox
    Friend WithEvents lblMisAI2 As System.Windows.Forms.Label
    Friend WithEvents txtAIOffset3 As System.Windows.Forms.TextBox
    Friend WithEvents lblMisAI3 As System.Windows.Forms.Label
    Friend WithEvents txtAIOffset0 As System.Windows.Forms.TextBox
    Friend WithEvents lblMisAI0 As System.Windows.Forms.Label
    Friend WithEvents txtAIOffset1 As System.Windows.Forms.TextBox
    Friend WithEvents lblMisAI1 As System.Windows.Forms.Label
    Friend WithEvents grpARModules As System.Windows.Forms.GroupBox
    Friend WithEvents lblms As System.Windows.Forms.Label
    Friend WithEvents txtTimeout As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeout As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lblSN As System.Windows.Forms.Label
    Friend WithEvents txtDataBit As System.Windows.Forms.TextBox
    Friend WithEvents lblDataBit As System.Windows.Forms.Label
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents txtDec As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdateModuleCommParameter As System.Windows.Forms.Button
    Friend WithEvents lblFirmware As System.Windows.Forms.Label
    Friend WithEvents txtVer As System.Windows.Forms.TextBox
    Friend WithEvents cboProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents lblProtocol As System.Windows.Forms.Label
    Friend WithEvents cboStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents lblStopBit As System.Windows.Forms.Label
    Friend WithEvents cboParity As System.Windows.Forms.ComboBox
    Friend WithEvents lblParity As System.Windows.Forms.Label
    Friend WithEvents cboBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblDec As System.Windows.Forms.Label
    Friend WithEvents lblHex As System.Windows.Forms.Label
    Friend WithEvents txtHex As System.Windows.Forms.TextBox
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents lblStation As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can read and write the
    ''' controls here without marshalling.
    ''' </summary>
    Friend WithEvents TimerSearch As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ImageBulb As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Keeping the command and reader as fields lets one method open a query and a later method
    ''' read from it; the reader keeps its connection busy until it is closed.
    ''' </summary>
    Private m_Command As OleDbCommand
    Private m_Reader As OleDbDataReader

    ''' <summary>
    ''' At class level, Dim declares a Private field, just like the explicit Private declarations
    ''' above.
    ''' </summary>
    Dim m_sPreCboText As String
    Dim m_flgPressDel As Boolean
    Dim m_iSelectedTabIndex As Integer

    ''' <summary>
    ''' One As clause covers every name in the list, so all four are Strings, and each is Nothing
    ''' until it is assigned.
    ''' </summary>
    Dim _moduleIp, m_sServerIP, m_sPortTx, m_sPortRx As String
    Dim m_flgBypassScanIP As Boolean

    Dim _digitalInputCount As Integer
    Dim DoChannelCount As Integer

    Dim m_iDHCPcount As Integer
    Dim m_iErrCount As Integer

    ''' <summary>
    ''' These flags start as False for each new form instance.
    ''' </summary>
    Dim _useTcp, _useDhcp, m_flgUseIP As Boolean
    ''' <summary>
    ''' Every name here is an Integer that starts at 0, so a zero octet or mask part can also mean
    ''' the field was never set.
    ''' </summary>
    Dim _ipOctet1, _ipOctet2, _ipOctet3, _ipOctet4, m_iMask1, m_iMask2, m_iMask3, m_iMask4 As Integer
    ''' <summary>
    ''' One As Integer clause covers all six names, including _moduleId.
    ''' </summary>
    Dim m_iGway1, m_iGway2, m_iGway3, m_iGway4, _moduleId, m_iLPort As Integer
    Dim m_iRPort As Integer

End Class
