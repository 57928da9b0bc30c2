' Declares the controls and per-instance state of a Windows Forms settings dialog. The constructor
' builds the controls through InitializeComponent, and Dispose releases the designer's component
' container. With Option Strict Off, implicit narrowing conversions and late binding compile in
' this file.
Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ModuleSettingsForm14
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' These WithEvents fields stay Nothing until InitializeComponent assigns them. Any Handles
    ''' clauses bound to them take effect only at that assignment.
    ''' </summary>
    Friend WithEvents cmdUpdatePODO As System.Windows.Forms.Button
    Friend WithEvents cmdRestorePODO As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO0 As System.Windows.Forms.Button
    Friend WithEvents cmdPowerOnDO1 As System.Windows.Forms.Button
    Friend WithEvents cmdMoreInfo As System.Windows.Forms.Button
    Friend WithEvents TabType As System.Windows.Forms.TabPage
    Friend WithEvents optSelection3 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelection2 As System.Windows.Forms.RadioButton
    Friend WithEvents optSelection1 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdUpdateChannel As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreChannel As System.Windows.Forms.Button
    Friend WithEvents grpStepMotor As System.Windows.Forms.GroupBox
    Friend WithEvents cmdMotor1 As System.Windows.Forms.Button
    Friend WithEvents cmdMotor0 As System.Windows.Forms.Button
    Friend WithEvents StepMotorLabel3 As System.Windows.Forms.Label
    Friend WithEvents StepMotorLabel4 As System.Windows.Forms.Label
    Friend WithEvents cmdMotor3 As System.Windows.Forms.Button
    Friend WithEvents cmdMotor2 As System.Windows.Forms.Button
    Friend WithEvents Image28 As System.Windows.Forms.ImageList
    Friend WithEvents grpDCMotor As System.Windows.Forms.GroupBox
    Friend WithEvents DCMotorLabel1 As System.Windows.Forms.Label
    Friend WithEvents DCMotorLabel2 As System.Windows.Forms.Label
    Friend WithEvents cmdMotor4 As System.Windows.Forms.Button
    Friend WithEvents cmdMotor5 As System.Windows.Forms.Button
    Friend WithEvents DCMotorLabel3 As System.Windows.Forms.Label
    Friend WithEvents DCMotorLabel4 As System.Windows.Forms.Label
    Friend WithEvents cmdMotor6 As System.Windows.Forms.Button
    Friend WithEvents cmdMotor7 As System.Windows.Forms.Button
    Friend WithEvents StepMotorLabel1 As System.Windows.Forms.Label
    Friend WithEvents StepMotorLabel2 As System.Windows.Forms.Label

    '3084
    Public f_iMotorSettings As Integer

    ''' <summary>
    ''' VB array bounds are upper indices, so cmdDO holds 2 slots (0 and 1), cmdMotor holds 8 (0 to
    ''' 7) and picDI holds 4 (0 to 3). Every slot starts as Nothing until a control is stored in it.
    ''' </summary>
    Private cmdDO(1) As System.Windows.Forms.Button
    Private cmdCommFailSafe(1) As System.Windows.Forms.Button
    Private cmdPowerOnDO(1) As System.Windows.Forms.Button
    Private cmdMotor(7) As System.Windows.Forms.Button
    Private picDI(3) As System.Windows.Forms.PictureBox
    Dim m_sPreCboText As String
    Dim m_flgPressDel As Boolean
    Dim m_flgExitUpdate As Boolean = False

    Dim DiIndex As Integer
    Dim DoIndex As Integer
    ''' <summary>
    ''' In VB.NET the trailing As Integer applies to all seven names, so each iTop variable is an
    ''' Integer starting at 0.
    ''' </summary>
    Dim iTop1, iTop2, iTop3, iTop4, iTop5, iTop6, iTop7 As Integer

    Dim m_flgLoaded As Boolean = False
    ''' <summary>
    ''' Starts at -1 rather than the Integer default of 0.
    ''' </summary>
    Dim m_iMonitorCount As Integer = -1
    Dim m_flgPass As Boolean

    ''' <summary>
    ''' InitializeComponent must run before any control field is read, or those reads return
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Disposing is True only for an explicit Dispose call, so the component container is released
    ''' only then. The Finally block makes the base Form dispose run even if components.Dispose
    ''' throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
End Class
