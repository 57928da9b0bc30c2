' A blank MDI child whose picture box is resized to follow the form's size.
Option Strict Off
Option Explicit On

Public Class frmNone
    Dim m_flgLoaded As Boolean = False

    Private Sub frmNone_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMainMDI
        picNone.Location = New Point(3, 5)
        m_flgLoaded = True
    End Sub

    Private Sub frmNone_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Resize can fire before Load has positioned picNone, and the flag skips those calls.
        If m_flgLoaded = False Then Exit Sub

        picNone.Height = Me.Height - 8
        picNone.Width = Me.Width - 8
    End Sub
End Class
