Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ModuleSettingsForm5
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'ajust based on no. of modules
    'refresh part - 10surrounding screens

    ''' <summary>
    ''' Fields start at the language defaults: strings are Nothing, Booleans False and Integers 0.
    ''' So m_isPwdSet and m_isVerified read False until assigned.
    ''' </summary>
    Dim m_sPassword As String
    Dim m_isPwdSet As Boolean
    Dim m_sVerified As String
    Dim m_isVerified As Boolean
    Dim m_iLevel As Integer

    Dim m_iASCII As Integer
    Dim m_sPreCboText As String
    Dim m_flgPressDel As Boolean

    ' The module's channel counts: digital inputs, digital outputs, analog inputs, analog outputs.
    Dim m_iDI As Integer
    Dim m_iDO As Integer
    Dim m_iAI As Integer
    Dim m_iAO As Integer

    Dim iTop1 As Integer
    Dim iTop2 As Integer
    Dim iTop3 As Integer
    Dim iTop4 As Integer
    Dim iTop5 As Integer

    '10surrounding screens
    '10surrounding Screens
End Class
