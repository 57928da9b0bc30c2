Imports System.Data.OleDb

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ModuleSettingsForm11
    Inherits System.Windows.Forms.Form

#Region "Forms Declarations"
#End Region

#Region "Global Variable"
    ''' <summary>
    ''' m_Command and m_Reader are shared by the whole form. While an OleDbDataReader is open, its
    ''' connection cannot run another command, so a reader left open here blocks later queries on
    ''' that connection until it is closed.
    ''' </summary>
    Dim m_Command As OleDbCommand
    Dim m_Reader As OleDbDataReader
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string, until they are first assigned.
    ''' </summary>
    Dim m_sPreCboText As String
    Dim m_flgPressDel As Boolean
    ' Flag for disconnected Module
    ' Ethernet IP address variable
    Dim m_sPortTx As String
    Dim m_sPortRx As String
    '1819LXM
    ' Flag for scanning IP address
    ' Setting for Miscellaneous
    ' Grid analog input
    ' Analog Input Tab
    Dim iTop1 As Integer
    ''' <summary>
    ''' These start at 0 on each new form instance.
    ''' </summary>
    Dim iTop2 As Integer
    Dim iTop3 As Integer
    Dim iTop4 As Integer
    Dim iTop5 As Integer
    Dim iTop6 As Integer
    ' Variable for counting

    ' Variable for Ethernet
    ' Variable for Searching Modulus
    ' Variable for Counting Modulus
#End Region
End Class
