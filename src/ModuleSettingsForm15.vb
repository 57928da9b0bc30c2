' Declares the designer-side half of a Windows Forms dialog: text boxes and labels for IP
' addresses, subnet masks and ports, a remote group box, and three private fields holding state.
' The constructor resets m_flgLoaded before InitializeComponent builds the controls. Dispose
' releases the component container and then always defers to the base form.
Option Strict Off
Option Explicit On
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ModuleSettingsForm15
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		
		' The flag is cleared before InitializeComponent runs, so any event handler that fires
		' while the controls are being created sees it as False.
		m_flgLoaded = False
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' The Finally block makes sure the base form is disposed even if disposing the component
		' container throws.
		Try
			' Managed components are released only when Disposing is True; when it is False, only
			' the base Dispose runs.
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
	Friend WithEvents SubnetMaskLabel3 As System.Windows.Forms.Label
	Friend WithEvents SubnetMaskLabel2 As System.Windows.Forms.Label
	Friend WithEvents txtMask1 As System.Windows.Forms.TextBox
	Friend WithEvents SubnetMaskLabel1 As System.Windows.Forms.Label
	Friend WithEvents txtMask As System.Windows.Forms.TextBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents txtIP As System.Windows.Forms.TextBox
	Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
	Friend WithEvents grpRemote As System.Windows.Forms.GroupBox
	Friend WithEvents lblAddress2 As System.Windows.Forms.Label
	Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
	Friend WithEvents txtIPR4 As System.Windows.Forms.TextBox
	Friend WithEvents txtIPR3 As System.Windows.Forms.TextBox
	Friend WithEvents txtIPR2 As System.Windows.Forms.TextBox
	Friend WithEvents IpAddressLabel3 As System.Windows.Forms.Label
	Friend WithEvents IpAddressLabel2 As System.Windows.Forms.Label
	Friend WithEvents txtIPR1 As System.Windows.Forms.TextBox
	Friend WithEvents IpAddressLabel1 As System.Windows.Forms.Label
	Friend WithEvents lblPort As System.Windows.Forms.Label
	Friend WithEvents txtRPort As System.Windows.Forms.TextBox
	Friend WithEvents lblAddress As System.Windows.Forms.Label
	Friend WithEvents txtServerIP As System.Windows.Forms.TextBox
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents txtLPort As System.Windows.Forms.TextBox
#End Region 
	Private m_flgLoaded As Boolean
	Private m_sModuleType As String
	Private m_iTop As Integer
End Class
