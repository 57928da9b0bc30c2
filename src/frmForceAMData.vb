Option Strict Off
Option Explicit On
''' <summary>
''' Dialog for writing one value of f_iBits bits (16, 32 or 64) at f_iAddr of f_iStation. The
''' caller fills the public f_ fields before showing it. The value is written one register at a
''' time with 06H, lowest word first, as the screens read it back.
''' </summary>
Public Class frmForceAMData
    Inherits System.Windows.Forms.Form
    Public f_sTitle As String
    Public f_sItem As String
    Public f_ulngValue, f_ulngRangeLo, f_ulngRangeHi As ULong
    Public f_iAddr As Integer
    Public f_iStation As Integer
    Public f_sProtocol As String
    ''' <summary>
    ''' Hex digits of the value: 4 per register.
    ''' </summary>
    Public f_iUpdateLen As Integer = 4
    Public f_iBits As Integer = 16

    Private Sub frmForceAMData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = " " & f_sTitle
        lblData.Text = LoadLangString("0220") & " : " & f_sItem
        lblValue.Text = LoadLangString("0276")
        txtValue.Text = f_ulngValue
        lblRange.Text = Replace(LoadLangString("1035"), "0 ~ 1000", f_ulngRangeLo & " ~ " & f_ulngRangeHi)
        cmdWrite.Text = g_strCmdWrite
        cmdCancel.Text = g_strCmdCancel
    End Sub

    Private Sub txtValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValue.KeyPress
        ' Only backspace (8) and the digits 0-9 pass.
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9"))) Then e.KeyChar = Chr(0)
    End Sub

    Private Sub cmdWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWrite.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Dim decValue As Decimal
        Dim sHex, sData As String
        Dim i As Integer

        If Trim(txtValue.Text) = "" Then
            MsgBox(LoadLangString("0318") & Space(6), MsgBoxStyle.Exclamation, "Utility")
            txtValue.Focus()
            Exit Sub
        End If
        decValue = CDec(Trim(txtValue.Text))
        If decValue < f_ulngRangeLo Or decValue > f_ulngRangeHi Then
            MsgBox(LoadLangString("9034") & " " & f_ulngRangeLo & " ~ " & f_ulngRangeHi & Space(6), MsgBoxStyle.Exclamation, "ATC")
            txtValue.Focus()
            Exit Sub
        End If

        ' Example: 131073 at 32 bits is "00020001"; "0001" goes to f_iAddr, "0002" to f_iAddr + 1.
        sHex = Strings.Right(New String("0"c, f_iUpdateLen) & Hex(CULng(decValue)), f_iUpdateLen)
        sData = ""
        For i = 0 To f_iBits \ 16 - 1
            If f_sProtocol = "RTU" Then
                sData = Modbus06H_RTU(f_iStation, f_iAddr + i, Mid(sHex, f_iUpdateLen - 4 * i - 3, 4), True)
            ElseIf f_sProtocol = "ASCII" Then
                sData = Modbus06H_ASCII(f_iStation, f_iAddr + i, Mid(sHex, f_iUpdateLen - 4 * i - 3, 4), True)
            End If
            If g_strErrMessage <> "OK" Or sData = "" Then Exit For
        Next

        ' A disconnected COM port closes the dialog; any other failure keeps it open for a retry.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            MsgBox(LoadLangString("0914") & Space(6), MsgBoxStyle.Exclamation, "Utility")
        ElseIf g_strErrMessage <> "OK" Or sData = "" Then
            MsgBox(LoadLangString("9036") & Space(6), MsgBoxStyle.Exclamation, "Utility")
            Exit Sub
        End If
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
