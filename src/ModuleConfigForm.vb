Option Strict Off
Option Explicit On
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ModuleConfigForm
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Private components As System.ComponentModel.IContainer
#End Region

#Region "Variable"

    ''' <summary>
    ''' An open OleDbDataReader keeps its connection busy. It must be closed before the same
    ''' connection runs another command.
    ''' </summary>
    Private m_Command As OleDbCommand
    Private m_Reader As OleDbDataReader

    'Old value of Combo Code (Input or Output)
    Private m_sPreCboText As String

    'Handle Delete key
    Private m_flgPressDel As Boolean

    Private m_iSelectedTabIndex As Integer

    'IP No. of Vista (use for GO TO IP button)
    Private m_sIP As String
    ''' <summary>
    ''' Strings start as Nothing, not as a new string, so member calls such as Length throw until
    ''' they are assigned.
    ''' </summary>
    Private m_sServerIP As String
    Private m_sPortTx As String
    Private m_sPortRx As String

    'Join IP address
    Private m_flgBypassScanIP As Boolean


    Private m_iDI As Integer

    'Alias


    ' These are for getting the tops of the controls on the pages
    Dim iTop1 As Integer
    ''' <summary>
    ''' Dim at class level declares Private fields, the same as the Private declarations above.
    ''' </summary>
    Dim iTop2 As Integer
    Dim iTop3 As Integer
    Dim iTop4 As Integer
    Dim iTop5 As Integer
    Dim iTop6 As Integer

    'DHCP retry count
    Private m_iDHCPcount As Integer
    Private m_iErrCount As Integer

    Private _useTcp As Boolean

    'Describe number of mismatched pair (CFS configuration vs Analog label) of AI0,AI1,AI2,AI3 Misc tab
    Private m_iLabelMismatched As Integer

    'Monitoring mode count

    Private m_flgPass As Boolean

    'Auto discover (use for Adding process)
    Private m_sPreAuto As String

#End Region

End Class
