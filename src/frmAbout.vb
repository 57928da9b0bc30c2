Public Class frmAbout

    ''' <summary>
    ''' The layout is applied in Load, so every position and text is set before the form first
    ''' appears.
    ''' </summary>
    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetLayout()
    End Sub

    ''' <summary>
    ''' obj is late-bound, so any control with Font, Left and Top works, but a missing member fails
    ''' only at run time.
    ''' </summary>
    Private Sub SetPos(ByRef obj As Object, ByVal x As Integer, ByVal y As Integer)
        obj.Font = g_fFontA9
        obj.Left = x
        obj.Top = y

    End Sub
    Private Sub SetLayout()
        Me.Height = 215
        Me.Width = 400
        ' The title comes from the language-string lookup, so it follows the current language.
        Me.Text = LoadLangString("0034")

        Call SetPos(lblVersion, 40, 75)

        Call SetPos(lblDisplay, 93, 75)

        lblDisplay.Text = "5.7.52"
        Call SetPos(lblCopyRight, 40, 97)
        ' The year is read from the system clock on each load, not stored.
        lblCopyRight.Text = "Copyright (C) " & Year(Date.Now())
        Call SetPos(lblCompany, 40, 119)
        lblCompany.Text = ""
        Call SetPos(lblAllRights, 40, 141)

        If (False) Then
            PictureBox1.SetBounds(43, 27, 32, 32)
            Call SetPos(lblUtility, 85, 34)
        ElseIf (False) Then
            lblCompany.Text = "Example Learning Services"
            lblAllRights.Text = "Technology Co., Ltd."
        ElseIf (False) Then
            Call SetPos(lblUtility, 85, 34)
        ElseIf (False) Then
            Call SetPos(lblVersion, 40, 75)

            Call SetPos(lblDisplay, 93, 75)
            lblDisplay.Text = "5.7.52"
            Call SetPos(lblCopyRight, 40, 97)
            lblCopyRight.Text = "Copyright (C) " & Year(Date.Now())
            Call SetPos(lblCompany, 40, 119)
            lblCompany.Text = ""
            Call SetPos(lblAllRights, 40, 119)
            lblUtility.Visible = False
        ElseIf (False) Then
            PictureBox1.SetBounds(40, 27, 75, 38)
            Call SetPos(lblUtility, 126, 40)
        ElseIf (False) Then
            PictureBox1.SetBounds(40, 26, 100, 34)
            Call SetPos(lblUtility, 150, 34)
        ElseIf (False) Then
            PictureBox1.SetBounds(40, 21, 120, 20)
            Call SetPos(lblUtility, 40, 47)
        ElseIf (False) Then
            PictureBox1.SetBounds(43, 16, 52, 46)
            Call SetPos(lblUtility, 105, 30)
        ElseIf (False) Then
            PictureBox1.SetBounds(40, 26, 94, 36)
            Call SetPos(lblUtility, 140, 35)
        ElseIf (True) Then

            If (True) Then
                PictureBox1.SetBounds(40, 27, 128, 46)
                Call SetPos(lblUtility, 173, 40)
            ElseIf (False) Then
                PictureBox1.SetBounds(40, 35, 32, 32)
                Call SetPos(lblUtility, 98, 40)
            End If

            Call SetPos(lblVersion, 40, 101)
            Call SetPos(lblDisplay, 93, 101)
            Call SetPos(lblCopyRight, 40, 122)
        ElseIf (False) Then
            PictureBox1.SetBounds(43, 31, 64, 24)
            Call SetPos(lblUtility, 120, 34)
        Else
            PictureBox1.SetBounds(43, 27, 32, 32)
            Call SetPos(lblUtility, 100, 34)
        End If
        ' This must follow the SetPos calls, since SetPos would reset the font to g_fFontA9.
        lblUtility.Font = New Font("Arial", 11, FontStyle.Bold)
        lblUtility.Text = "Utility"

        cmdOK.SetBounds(257, 35, 85, 33)
        cmdOK.Text = g_strCmdOK
        cmdOK.Font = g_fFontA9
    End Sub

    Private Sub frmAbout_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Only character code 27, Escape, is handled; every other key is ignored.
        Select Case Asc(e.KeyChar)
            Case 27
                ' Close ends the dialog and Dispose frees the form, so a caller must create a new
                ' frmAbout to show it again.
                Me.Close()
                Me.Dispose()
        End Select
    End Sub


    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' This is the same close-and-dispose path as Escape.
        Me.Close()
        Me.Dispose()
    End Sub

End Class
