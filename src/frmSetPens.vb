Imports System.Data.OleDb
''' <summary>
''' Historical trend pen picker: chooses the eight pens (sData 'None', 'AI3', 'AQ0', 'AM12', and
''' 'RAM5' on a 5388) of TrendHist(SNum, Pen 'Pen1'..'Pen8', sData) for the controller database
''' screens (cmdSetPens of DatabaseForm, DatabaseForm2 and DatabaseForm3), then shows them in the
''' caller's pen labels lblPen1..8.
''' </summary>
Public Class frmSetPens
    Inherits System.Windows.Forms.Form

    Public f_sFormName As String
    Public f_sSNum As String

    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Private lblPen(8) As Label
    Private cboPen(8) As ComboBox
    Private txtPen(8) As TextBox

    Public Sub New()
        Dim i As Integer
        Me.SuspendLayout()
        For i = 1 To 8
            lblPen(i) = New Label
            lblPen(i).SetBounds(20, 22 + (i - 1) * 29, 60, 15)
            lblPen(i).TextAlign = ContentAlignment.MiddleRight
            cboPen(i) = New ComboBox
            cboPen(i).Name = "cboPen" & i
            cboPen(i).DropDownStyle = ComboBoxStyle.DropDownList
            cboPen(i).SetBounds(86, 18 + (i - 1) * 29, 73, 23)
            txtPen(i) = New TextBox
            txtPen(i).Name = "txtPen" & i
            txtPen(i).MaxLength = 5
            txtPen(i).SetBounds(163, 19 + (i - 1) * 29, 45, 21)
            AddHandler cboPen(i).SelectedIndexChanged, AddressOf cboPen_SelectedIndexChanged
            AddHandler txtPen(i).KeyPress, AddressOf txtPen_KeyPress
            AddHandler txtPen(i).Leave, AddressOf txtPen_Leave
            Me.Controls.Add(lblPen(i))
            Me.Controls.Add(cboPen(i))
            Me.Controls.Add(txtPen(i))
        Next i
        cmdOK = New Button
        cmdOK.SetBounds(40, 260, 60, 32)
        cmdCancel = New Button
        cmdCancel.SetBounds(140, 260, 60, 32)
        Me.Controls.Add(cmdOK)
        Me.Controls.Add(cmdCancel)
        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdCancel
        Me.ClientSize = New Size(240, 310)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.KeyPreview = True
        Me.Name = "frmSetPens"
        Me.Text = "Set Pens"
        Me.ResumeLayout(False)
    End Sub

    Private Sub frmSetPens_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.Escape Then Dispose()
    End Sub

    Private Sub frmSetPens_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim sData As String
        Dim cmd As OleDbCommand
        Dim rsTemp As OleDbDataReader

        Me.Text = " " & LoadLangString("0265")
        cmdOK.Text = g_strCmdOK
        cmdOK.Font = g_fFontA9
        cmdCancel.Text = g_strCmdCancel
        cmdCancel.Font = g_fFontA9

        For i = 1 To 8
            lblPen(i).Text = LoadLangString("0270") & " " & i
            lblPen(i).Font = g_fFontA9
            cboPen(i).Font = g_fFontC9
            txtPen(i).Font = g_fFontA9
            cboPen(i).Items.Clear()
            cboPen(i).Items.Add("None")
            cboPen(i).Items.Add("AI")
            cboPen(i).Items.Add("AQ")
            cboPen(i).Items.Add("AM")
            ' RAM (remote analog flags) exists only on the 5388 screen.
            If InStr(f_sFormName, "5388") > 0 Then
                cboPen(i).Items.Add("RAM")
            End If
            cboPen(i).SelectedIndex = 0
            txtPen(i).Text = ""
        Next i

        cmd = New OleDbCommand("Select Pen, sData From TrendHist Where SNum=? Order By Pen", g_cnControl)
        cmd.Parameters.AddWithValue("@SNum", If(f_sSNum, ""))
        rsTemp = cmd.ExecuteReader()
        Do While rsTemp.Read()
            i = Val(Mid(rsTemp.Item("Pen").ToString, 4))
            sData = rsTemp.Item("sData").ToString
            If i >= 1 AndAlso i <= 8 AndAlso sData <> "None" AndAlso sData <> "" Then
                ' The three-letter RAM prefix is tested first, so "RAM5" is not split as "RA".
                If Mid(sData, 1, 3) = "RAM" Then
                    cboPen(i).SelectedIndex = cboPen(i).Items.IndexOf(Strings.Left(sData, 3))
                    txtPen(i).Text = Strings.Right(sData, Len(sData) - 3)
                Else
                    cboPen(i).SelectedIndex = cboPen(i).Items.IndexOf(Strings.Left(sData, 2))
                    txtPen(i).Text = Strings.Right(sData, Len(sData) - 2)
                End If
            End If
        Loop
        rsTemp.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim i As Integer
        Dim sData(8) As String
        Dim objCmd As OleDbCommand

        For i = 1 To 8
            If cboPen(i).Text = "None" Then
                sData(i) = "None"
            Else
                If Trim(txtPen(i).Text) = "" Then
                    MsgBox("Please input a number." & Space(6), MsgBoxStyle.Exclamation, "ATC")
                    txtPen(i).Focus()
                    Exit Sub
                End If
                If (cboPen(i).Text = "AI" AndAlso Val(txtPen(i).Text) > 63) OrElse _
                   (cboPen(i).Text = "AQ" AndAlso Val(txtPen(i).Text) > 31) OrElse _
                   (cboPen(i).Text = "AM" AndAlso Val(txtPen(i).Text) > 511) OrElse _
                   (cboPen(i).Text = "RAM" AndAlso Val(txtPen(i).Text) > 255) Then
                    MsgBox("The index of " & cboPen(i).Text & " is out of range." & Space(6), MsgBoxStyle.Exclamation, "ATC")
                    txtPen(i).Focus()
                    Exit Sub
                End If
                sData(i) = cboPen(i).Text & Val(txtPen(i).Text)
            End If
        Next i

        For i = 1 To 8
            objCmd = New OleDbCommand("Update TrendHist Set sData=? Where SNum=? And Pen=?", g_cnControl)
            objCmd.Parameters.AddWithValue("@sData", sData(i))
            objCmd.Parameters.AddWithValue("@SNum", If(f_sSNum, ""))
            objCmd.Parameters.AddWithValue("@Pen", "Pen" & i)
            Try
                objCmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        Next i

        ' The caller is picked by its form name, as frmSetRealTimePens does.
        Dim frmCaller As Form
        If InStr(f_sFormName, "5288") > 0 Then
            frmCaller = DatabaseForm2
        ElseIf InStr(f_sFormName, "5388") > 0 Then
            frmCaller = DatabaseForm3
        Else
            frmCaller = DatabaseForm
        End If
        For i = 1 To 8
            Dim found() As Control = frmCaller.Controls.Find("lblPen" & i, True)
            If found.Length > 0 Then found(0).Text = sData(i)
        Next i
        Close()
        Dispose()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Dispose()
    End Sub

    Private Sub cboPen_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer = Val(Mid(sender.Name, 7))
        If cboPen(i).Text = "None" Then
            txtPen(i).Text = ""
            txtPen(i).Enabled = False
        Else
            If txtPen(i).Text = "" Then txtPen(i).Text = "0"
            txtPen(i).Enabled = True
        End If
    End Sub

    Private Sub txtPen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Only backspace and the digits 0 to 9 are accepted.
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = ""
    End Sub

    Private Sub txtPen_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.Text = Val(sender.Text)
    End Sub
End Class
