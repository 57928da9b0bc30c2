Imports System
Imports System.Drawing.Imaging
Imports System.Math
Imports System.IO.Ports
Imports Microsoft.Win32
Imports Microsoft
Imports System.Data.OleDb
Imports System.Windows.Forms

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    'Initialization Section
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' WithEvents lets handlers bind through Handles clauses. Assigning a new instance to one of
    ''' these fields moves those handlers to it, and setting it to Nothing unhooks them.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn49 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn50 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn51 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn55 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn59 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn60 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn61 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn62 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn63 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn64 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents cboFirmware As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents cboProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents cboSettings As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPaint As System.Windows.Forms.Button
    Friend WithEvents FBC1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FBC2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FBC3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FBC4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FBC5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FBC8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FBC9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FBC10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FBC11 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Unlike the other controls this button is Protected, so only this form and forms derived from
    ''' it can reach it; other classes in the assembly cannot.
    ''' </summary>
    Protected WithEvents cmdOpenDB As System.Windows.Forms.Button
    Friend WithEvents OpenCategoryFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OpenDatabaseFile As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' These AxChartSpace fields are ActiveX wrappers, so the Office Web Components 11 ChartSpace
    ''' control must be registered on the machine before the form can create them.
    ''' </summary>
    Friend WithEvents AxChartSpace1 As AxOWC11.AxChartSpace
    Friend WithEvents AxChartPen2 As AxOWC11.AxChartSpace
    Friend WithEvents AxChartPen3 As AxOWC11.AxChartSpace
    Friend WithEvents AxChartPen1 As AxOWC11.AxChartSpace
    Friend WithEvents AxChartPen8 As AxOWC11.AxChartSpace
    Friend WithEvents AxChartPen6 As AxOWC11.AxChartSpace
    Friend WithEvents AxChartPen4 As AxOWC11.AxChartSpace
    Friend WithEvents AxChartPen7 As AxOWC11.AxChartSpace
    Friend WithEvents AxChartPen5 As AxOWC11.AxChartSpace
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Windows Forms controls may only be touched on the UI thread. Any status update coming from a
    ''' SerialPort event must therefore go through Invoke, since those events are raised on a worker
    ''' thread.
    ''' </summary>
    Friend WithEvents lblRTStatus As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblRTStatusII As System.Windows.Forms.Label
    Friend WithEvents C0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabWiFi As System.Windows.Forms.TabPage
    Friend WithEvents btnFirst As System.Windows.Forms.Button
    Friend WithEvents btnLast As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents cTag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblAlias As System.Windows.Forms.Label
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents lblChannel As System.Windows.Forms.Label
    Friend WithEvents lblDHCP As System.Windows.Forms.Label
    Friend WithEvents lblEncryption As System.Windows.Forms.Label
    Friend WithEvents lblHide As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents lblLPort As System.Windows.Forms.Label
    Friend WithEvents lblMAC As System.Windows.Forms.Label
    Friend WithEvents lblMCateTag As System.Windows.Forms.Label
    Friend WithEvents lblMask As System.Windows.Forms.Label
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblPower As System.Windows.Forms.Label
    Friend WithEvents lblRPort As System.Windows.Forms.Label
    Friend WithEvents lblSCateTag As System.Windows.Forms.Label
    Friend WithEvents lblSSID As System.Windows.Forms.Label
    Friend WithEvents lblTag As System.Windows.Forms.Label
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle10 As System.Windows.Forms.Label
    Friend WithEvents lblTitle11 As System.Windows.Forms.Label
    Friend WithEvents lblTitle12 As System.Windows.Forms.Label
    Friend WithEvents lblTitle13 As System.Windows.Forms.Label
    Friend WithEvents lblTitle14 As System.Windows.Forms.Label
    Friend WithEvents lblTitle2 As System.Windows.Forms.Label
    Friend WithEvents lblTitle3 As System.Windows.Forms.Label
    Friend WithEvents lblTitle4 As System.Windows.Forms.Label
    Friend WithEvents lblTitle5 As System.Windows.Forms.Label
    Friend WithEvents lblTitle6 As System.Windows.Forms.Label
    Friend WithEvents lblTitle7 As System.Windows.Forms.Label
    Friend WithEvents lblTitle8 As System.Windows.Forms.Label
    Friend WithEvents lblTitle9 As System.Windows.Forms.Label
End Class
