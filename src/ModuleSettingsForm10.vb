' Declares a Windows Forms dialog: the designer-managed control fields, a constructor that builds
' them through InitializeComponent, and a Dispose override that releases the component container
' before base cleanup. The private fields below the region hold per-instance state: database
' command and reader references, button and text box arrays, integer and flag fields, and grid
' colours. Option Strict Off lets the whole class use implicit narrowing conversions and late
' binding.
Option Strict Off
Option Explicit On
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ModuleSettingsForm10
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' InitializeComponent must run before any code touches the control fields, because they stay
	''' Nothing until it creates them.
	''' </summary>
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' The Finally block makes sure base disposal still runs if disposing the container throws.
		Try
			If Disposing Then
				' The container is disposed only on an explicit Dispose call (Disposing True) and
				' only if it was created, so a finalizer-driven call never touches managed
				' components.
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
	''' <summary>
	''' With WithEvents, methods declared with Handles attach to these controls' events, and
	''' assigning a new control to a field moves those handlers to it.
	''' </summary>
	Friend WithEvents Label82 As System.Windows.Forms.Label
	Friend WithEvents cboMode As System.Windows.Forms.ComboBox
	Friend WithEvents cboPower As System.Windows.Forms.ComboBox
	Friend WithEvents txtID As System.Windows.Forms.TextBox
	Friend WithEvents lblID As System.Windows.Forms.Label
	Friend WithEvents optUseIP As System.Windows.Forms.RadioButton
	Friend WithEvents optDHCP As System.Windows.Forms.RadioButton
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
	Friend WithEvents cmdDO3 As System.Windows.Forms.Button
#End Region 
	''' <summary>
	''' The OleDb command and reader are plain instance fields, so whatever assigns them decides
	''' when they are closed or disposed.
	''' </summary>
	Private m_Command As System.Data.OleDb.OleDbCommand
	Private m_Reader As System.Data.OleDb.OleDbDataReader
	''' <summary>
	''' A VB array bound is the upper index, so each of these three arrays holds 8 buttons, indexed
	''' 0 through 7.
	''' </summary>
	Private cmdDO(7) As System.Windows.Forms.Button
	Private cmdCommFailSafe(7) As System.Windows.Forms.Button
	Private cmdPowerOnDO(7) As System.Windows.Forms.Button
	Private m_sPreCboText As String
	Private m_flgPressDel As Boolean
	''' <summary>
	''' Explicit initializers run before the constructor body, so these values are in place when
	''' InitializeComponent runs.
	''' </summary>
	Private m_flgExitUpdate As Boolean = False
	''' <summary>
	''' The four type-code fields start at -1, a value separate from the 0 default that the
	''' uninitialized integer fields get.
	''' </summary>
	Private m_iInputTypeCode0 As Integer = -1
	Private m_iInputTypeCode1 As Integer = -1
	Private m_iOutputTypeCode0 As Integer = -1
	Private m_iOutputTypeCode1 As Integer = -1
	Private m_sIP As String
	Private m_sServerIP As String
	Private m_sPortTx As String
	Private m_sPortRx As String
	''' <summary>
	''' A bound of 4 gives 5 slots, indices 0 through 4, so each of these arrays has one slot more
	''' than the four octet boxes of its group.
	''' </summary>
	Private textIP(4) As System.Windows.Forms.TextBox
	Private textMask(4) As System.Windows.Forms.TextBox
	Private textGway(4) As System.Windows.Forms.TextBox
	Private m_flgBypassScanIP As Boolean
	Private _doCount As Integer
	''' <summary>
	''' These colours are set when the form is constructed, and each instance keeps its own copy.
	''' </summary>
	Private m_GridCellBgColor As System.Drawing.Color = System.Drawing.Color.Azure
	Private m_GridCellBgColor2 As System.Drawing.Color = System.Drawing.Color.LightGoldenrodYellow
	Private iTop1 As Integer
	Private iTop2 As Integer
	Private iTop3 As Integer
	Private iTop4 As Integer
	Private m_iDHCPcount As Integer
	Private m_iErrCount As Integer
	Private m_flgLoaded As Boolean = False
	Private _useTcp As Boolean
	Private m_flgDHCP As Boolean
	Private m_flgUseIP As Boolean
	''' <summary>
	''' These integers have no initializer, so each starts at 0 until assigned.
	''' </summary>
	Private m_iIP1 As Integer
	Private m_iIP2 As Integer
	Private m_iIP3 As Integer
	Private m_iIP4 As Integer
	Private m_iMask1 As Integer
	Private m_iMask2 As Integer
	Private m_iMask3 As Integer
	Private m_iMask4 As Integer
	Private m_iGway1 As Integer
	Private m_iGway2 As Integer
	Private m_iGway3 As Integer
	Private m_iGway4 As Integer
	Private m_iID As Integer
	Private m_iLPort As Integer
	Private m_iRPort As Integer
End Class
