' Holds the control declarations and per-window state for a Windows Forms dialog that shows and
' configures a module with four digital outputs and eight digital-input indicators. The dialog's
' tabs cover serial communication parameters, WiFi and IP addressing, power-on and communication
' fail-safe output values, and a grid of analog values. The per-channel controls exist as
' separately named fields, and the fixed-size arrays below are sized to gather them by channel
' index. Network settings are kept as plain integers, one per IP, mask and gateway octet, next to
' the text boxes that display them. The constructor runs InitializeComponent and nothing else.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DigitalOutputForm4
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The disposing flag is False when this is reached from finalization, and other
            ' managed objects must not be touched on that path, so the container is released only
            ' on an explicit Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs last so the base Form can release its window handle and child controls
            ' after the container's components are gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, handlers declared with a Handles clause on these fields are attached
    ''' automatically. Assigning a different control to one of these fields moves those handlers to
    ''' the new control.
    ''' </summary>
    Friend WithEvents txtRPort As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblRPort As System.Windows.Forms.Label
    Friend WithEvents txtLPort As System.Windows.Forms.TextBox
    Friend WithEvents lblLPort As System.Windows.Forms.Label
    Friend WithEvents grpPort As System.Windows.Forms.GroupBox
    Friend WithEvents TabWiFi As System.Windows.Forms.TabPage
    Friend WithEvents cmdUpdateWiFi As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreWiFi As System.Windows.Forms.Button
    Friend WithEvents cboProtocolWiFi As System.Windows.Forms.ComboBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents cboMode As System.Windows.Forms.ComboBox
    Friend WithEvents cboPower As System.Windows.Forms.ComboBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents optUseIP As System.Windows.Forms.RadioButton
    Friend WithEvents DhcpOption As System.Windows.Forms.RadioButton
    Friend WithEvents grpIP As System.Windows.Forms.GroupBox
    Friend WithEvents txtIP4 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP1 As System.Windows.Forms.TextBox
    Friend WithEvents lblP2 As System.Windows.Forms.Label
    Friend WithEvents lblP1 As System.Windows.Forms.Label
    Friend WithEvents txtGway4 As System.Windows.Forms.TextBox
    Friend WithEvents txtGway3 As System.Windows.Forms.TextBox
    Friend WithEvents txtGway2 As System.Windows.Forms.TextBox
    Friend WithEvents lblG3 As System.Windows.Forms.Label
    Friend WithEvents lblG2 As System.Windows.Forms.Label
    Friend WithEvents txtGway1 As System.Windows.Forms.TextBox
    Friend WithEvents lblG1 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents txtMask4 As System.Windows.Forms.TextBox
    Friend WithEvents txtMask3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMask2 As System.Windows.Forms.TextBox
    Friend WithEvents lblM3 As System.Windows.Forms.Label
    Friend WithEvents lblM2 As System.Windows.Forms.Label
    Friend WithEvents txtMask1 As System.Windows.Forms.TextBox
    Friend WithEvents lblM1 As System.Windows.Forms.Label
    Friend WithEvents txtMask As System.Windows.Forms.TextBox
    Friend WithEvents lblP3 As System.Windows.Forms.Label
    Friend WithEvents lblMask As System.Windows.Forms.Label
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents txtMAC As System.Windows.Forms.TextBox
    Friend WithEvents lblMAC As System.Windows.Forms.Label
    Friend WithEvents cboChannel As System.Windows.Forms.ComboBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtSSID As System.Windows.Forms.TextBox
    Friend WithEvents chkEncryption As System.Windows.Forms.CheckBox
    Friend WithEvents lblPower As System.Windows.Forms.Label
    Friend WithEvents lblChannel As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblSSID As System.Windows.Forms.Label
    Friend WithEvents lblMode As System.Windows.Forms.Label
    ''' <summary>
    ''' This is a Windows Forms timer, so its Tick event is raised on the UI thread and can update
    ''' these controls directly without marshalling.
    ''' </summary>
    Friend WithEvents TimerSearch As System.Windows.Forms.Timer
    Friend WithEvents lblMS As System.Windows.Forms.Label
    Friend WithEvents grpARModules As System.Windows.Forms.GroupBox
    Friend WithEvents txtTimeout As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeout As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lblSN As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents txtDec As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdateModuleCommParameter As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtVer As System.Windows.Forms.TextBox
    Friend WithEvents cboProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboParity As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cboBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtHex As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtTimeoutCFS As System.Windows.Forms.TextBox
    Friend WithEvents cmdCommFailSafe1 As System.Windows.Forms.Button
    Friend WithEvents lblGrpAI As System.Windows.Forms.Label
    Friend WithEvents grpAI As System.Windows.Forms.GroupBox
    Friend WithEvents grpDO As System.Windows.Forms.GroupBox
    Friend WithEvents txtDO As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' The outputs are built from sets of four buttons, numbered 0 to 3: cmdDO for the live output,
    ''' cmdPowerOnDO for the power-on value and cmdCommFailSafe for the communication fail-safe
    ''' value.
    ''' </summary>
    Friend WithEvents cmdDO0 As System.Windows.Forms.Button
    Friend WithEvents cmdDO1 As System.Windows.Forms.Button
    Friend WithEvents picModule As System.Windows.Forms.Panel
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents grpDI As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmdDI1 As System.Windows.Forms.Label
    Friend WithEvents picDI0 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtDI As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents SSTabModule As System.Windows.Forms.TabControl
    Friend WithEvents TabSettings As System.Windows.Forms.TabPage
    Friend WithEvents cmdUpdatePODO As System.Windows.Forms.Button
    Friend WithEvents cmdRestorePODO As System.Windows.Forms.Button
    Friend WithEvents cmdUpdateCFS As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreCFS As System.Windows.Forms.Button
    Friend WithEvents grpPODO As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPowerOnDO0 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO1 As System.Windows.Forms.Button
    Friend WithEvents grpCFS As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmdCommFailSafe0 As System.Windows.Forms.Button
    ''' <summary>
    ''' As an ImageList, it supplies images by index or key to other controls rather than drawing
    ''' anything itself.
    ''' </summary>
    Friend WithEvents ImageBulb As System.Windows.Forms.ImageList
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents DiIndicator6 As System.Windows.Forms.PictureBox
    Friend WithEvents DiIndicator7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents DiIndicator4 As System.Windows.Forms.PictureBox
    Friend WithEvents DiIndicator5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents DiIndicator2 As System.Windows.Forms.PictureBox
    Friend WithEvents DiIndicator3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents cmdDO2 As System.Windows.Forms.Button
    Friend WithEvents cmdDO3 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe2 As System.Windows.Forms.Button
    Friend WithEvents cmdCommFailSafe3 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO2 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO3 As System.Windows.Forms.Button
    ''' <summary>
    ''' Sixteen text columns are declared for this grid. Their numbers skip values (1 to 4, 7, 8, 11
    ''' to 14, 19, 20, 25, 26, 31, 32), so a column's name does not give its position in the grid.
    ''' </summary>
    Friend WithEvents GridAI As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTip As System.Windows.Forms.Label

    ''' <summary>
    ''' These are fields rather than locals, so they can be shared across methods. An open
    ''' OleDbDataReader keeps its connection busy until it is closed.
    ''' </summary>
    Dim m_Command As OleDbCommand
    Dim m_Reader As OleDbDataReader

    ''' <summary>
    ''' In Visual Basic the number in parentheses is the upper bound, not the length. Each array
    ''' therefore has four slots, indexes 0 through 3, one for each of the four numbered buttons per
    ''' group. Elements start as Nothing until something is assigned to them.
    ''' </summary>
    Dim cmdDO( 3 ) As System.Windows.Forms.Button
    Dim cmdCommFailSafe( 3 ) As System.Windows.Forms.Button
    Dim cmdPowerOnDO(3) As System.Windows.Forms.Button

    ''' <summary>
    ''' An upper bound of 7 gives eight slots, 0 through 7. That matches the eight input indicator
    ''' boxes: picDI0, picDI1 and DiIndicator2 through DiIndicator7.
    ''' </summary>
    Dim DigitalInputPictures(7) As System.Windows.Forms.PictureBox
    Dim m_sPreCboText As String
    Dim m_flgPressDel As Boolean
    Dim m_flgExitUpdate As Boolean = False
    ''' <summary>
    ''' These start at -1 rather than the Integer default of 0.
    ''' </summary>
    Dim m_iInputTypeCode0 As Integer = -1, m_iInputTypeCode1 As Integer = -1
    Dim m_iOutputTypeCode0 As Integer = -1, m_iOutputTypeCode1 As Integer = -1
    ''' <summary>
    ''' These String fields have no initializer, so they hold Nothing, not an empty string, until
    ''' they are assigned.
    ''' </summary>
    Dim _ipAddress As String , m_sServerIP As String , m_sPortTx As String , m_sPortRx As String

    ''' <summary>
    ''' Each array is declared with an upper bound of 4, which gives five slots, indexes 0 through
    ''' 4. The four octet boxes numbered 1 to 4 can therefore sit at matching indexes, leaving slot
    ''' 0 spare.
    ''' </summary>
    Dim textIP(4) As TextBox , textMask(4) As TextBox , textGway(4) As TextBox
    Dim m_flgBypassScanIP As Boolean
    Dim _digitalInputCount As Integer , _digitalOutputCount As Integer
    ''' <summary>
    ''' These are two different background colors, kept in fields so grid cells can be switched
    ''' between them without repeating the color values.
    ''' </summary>
    Dim m_GridCellBgColor As Color = Color.Azure
    Dim m_GridCellBgColor2 As Color = Color.LightGoldenrodYellow
    ''' <summary>
    ''' These five integers default to 0 and have no initializer.
    ''' </summary>
    Dim iTop1 As Integer , iTop2 As Integer , iTop3 As Integer , iTop4 As Integer , iTop5 As Integer
    Dim m_iDHCPcount As Integer , m_iErrCount As Integer
    ''' <summary>
    ''' The explicit False here is the same as the Boolean default, so the form starts out in the
    ''' not-loaded state.
    ''' </summary>
    Dim m_flgLoaded As Boolean = False

    ''' <summary>
    ''' These flags default to False until code sets them.
    ''' </summary>
    Dim _usesTcp As Boolean , m_flgDHCP As Boolean , m_flgUseIP As Boolean
    Dim m_iIP1 As Integer , m_iIP2 As Integer , m_iIP3 As Integer , m_iIP4 As Integer
    Dim m_iMask1 As Integer , m_iMask2 As Integer , m_iMask3 As Integer , m_iMask4 As Integer
    Dim m_iGway1 As Integer , m_iGway2 As Integer , m_iGway3 As Integer , m_iGway4 As Integer
    ''' <summary>
    ''' These three values start at 0 until assigned.
    ''' </summary>
    Dim m_iID As Integer , m_iLPort As Integer , m_iRPort As Integer

    ''' <summary>
    ''' Because this constructor only calls InitializeComponent, none of the fields above are filled
    ''' in here. The arrays stay empty and the integers stay at their defaults until other code
    ''' runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
