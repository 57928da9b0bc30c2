' Reads one register over whichever Modbus transport is active to decide whether setup may
' continue, reporting failures through SettingForUpdateOK, and copies the shown serial number on
' double-click.
Option Strict Off
Option Explicit On

Imports System.Io
Imports System
Imports System.Threading
Imports System.Data.OleDb
Imports System.Math
Imports Microsoft.Office.Interop
Imports System.Management

Partial Public Class ModuleSettingsForm8
    Inherits System.Windows.Forms.Form

#Region "Class Variable"

#End Region

    Private Function isInitMode() As Boolean
        Dim strAns As String
        ' Transport order is TCP flag first, then the "RTU" protocol string; any other protocol
        ' falls back to ASCII.
        If _useTcp Then
            strAns = Modbus03H_TCP(g_iStation, &HDF, 1, False)
        ElseIf g_sProtocol = "RTU" Then
            strAns = Modbus03H_RTU(g_iStation, &HDF, 1, False)
        Else
            strAns = Modbus03H_ASCII(g_iStation, &HDF, 1, False)
        End If
        ' An empty reply means the read failed, so the stored error text is shown.
        If strAns = "" Then
            SettingForUpdateOK(g_strErrMessage + Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
            Return False
        ElseIf strAns = "0001" Then
            SettingForUpdateOK(LoadLangString("0922") + Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
            Return False
        End If
        Return True
    End Function


    Private Sub lblSerialNumber_DoubleClick(sender As Object, e As EventArgs) Handles lblSerialNumber.DoubleClick
        Dim strSN As String = lblSerialNumber.Text
        ' Dashes are stripped, so "12-34" is copied as "1234"; an empty result leaves the
        ' clipboard unchanged.
        strSN = Replace(strSN, "-", "")
        If Not String.IsNullOrEmpty(strSN) Then
            Clipboard.SetText(strSN)
        End If
    End Sub

End Class
