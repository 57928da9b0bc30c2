' Three menu handlers each show one 64-slot RAM range next to the analog flag label and enable the
' hex/decimal group and both category combos, while a tab handler keeps the controller tab
' selected whenever an action is pending.
Option Strict Off
Option Explicit On

Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    Private Sub ItemAM10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemAM10.Click

        lblSelection.Text = _analogFlagLabel & " (RAM64 ~ RAM127)"
        grpHexDec.Enabled = True 'Enable handled
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        ' The display combo is enabled only when the main category is not "All", so choosing "All"
        ' leaves it disabled.
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)

    End Sub

    Private Sub ItemAM11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemAM11.Click

        lblSelection.Text = _analogFlagLabel & " (RAM128 ~ RAM191)"
        grpHexDec.Enabled = True 'Enable handled
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)

    End Sub

    Private Sub ItemAM12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemAM12.Click

        lblSelection.Text = _analogFlagLabel & " (RAM192 ~ RAM255)"
        grpHexDec.Enabled = True 'Enable handled
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)

    End Sub

    Private Sub SSTabMain_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles SSTabMain.Selected

        ' A non-empty main or sub action means work is in progress, so leaving the controller tab
        ' is reverted.
        If (m_sMainAction <> "" Or m_sAction <> "") Then

            ' Window redrawing is frozen so the switch back does not flicker, and passing zero
            ' afterwards releases the lock.
            Call LockWindowUpdate(Me.Handle.ToInt64)

            If e.TabPage IsNot TabController Then
                SSTabMain.SelectedTab = TabController
            End If

            Call LockWindowUpdate(0)

        End If

    End Sub

End Class
