' Input helpers for the motor settings form. Key filters let the button-mode and frequency text
' boxes accept only digits and backspace. One routine leaves exactly one grid row selected.
' Another enables or disables every control on a tab page from the shared g_flgUpdate flag.
Option Strict Off
Option Explicit On

Partial Public Class frmMotorSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clearing every row first makes iRow the only selected row even when the grid allows multiple
    ''' selection; iRow must lie between 0 and RowCount - 1, or Rows(iRow) throws.
    ''' </summary>
    Private Sub ClearSelectedRow(ByRef Grid As DataGridView, ByVal iRow As Integer)
        Dim i As Integer

        With Grid
            For i = 0 To .RowCount - 1
                .Rows(i).Selected = False
            Next i
            .Rows(iRow).Selected = True
        End With
    End Sub

    Private Sub txtButtonMode1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtButtonMode1.KeyPress
        ' Codes 48 to 57 are the digits 0 to 9 and 8 is backspace; any other key, such as a minus
        ' sign or decimal point, is replaced by the null character so the box does not insert it.
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtButtonMode2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtButtonMode2.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtButtonMode3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtButtonMode3.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtButtonMode4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtButtonMode4.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtButtonMode5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtButtonMode5.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtButtonMode6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtButtonMode6.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtFrequency3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFrequency3.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtFrequency5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFrequency5.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Only direct children of the tab page are changed; controls nested inside a container follow
    ''' that container's Enabled state.
    ''' </summary>
    Private Sub SetComponent(ByRef TabPass As System.Windows.Forms.TabPage)
        Dim i As Object

        ' Because i is typed Object, Enabled is reached by late binding, which Option Strict Off
        ' allows.
        For Each i In TabPass.Controls
            i.Enabled = g_flgUpdate
        Next i
    End Sub
End Class
