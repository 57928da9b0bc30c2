' Handles double-clicks on this form's grids by loading the clicked entry's name, current value,
' device address, allowed range and the station and protocol into the frmForceAMData form, then
' showing it modally. Each grid stores entries as column pairs, with the name in an even column
' and the value in the odd column to its right, so either cell of a pair picks the same entry. The
' address is a fixed base per grid plus a row offset scaled by the value's width; the auxiliary
' grid also adds a column offset. The monitor timer is stopped around every dialog, and dialog
' fields must be set before ShowDialog. The form also copies the serial number without dashes and
' sends ten switch buttons to SwitchClick by number.
Partial Public Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows of the auxiliary memory grid are eight addresses apart from &amp;H17A0, and each column
    ''' pair adds one. Example: column 5 of row 2 is the value half of pair 2, giving &amp;H17A0 + 2
    ''' + 16 = &amp;H17B2.
    ''' </summary>
    Private Sub GridKAMData_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridKAMData.CellDoubleClick
        Dim ColFrom As Integer
        Dim RowFrom As Integer
        Dim iAddr As Integer

        iAddr = &H17A0
        ColFrom = e.ColumnIndex
        RowFrom = e.RowIndex
        ' Clicks on header cells report an index of -1 and are ignored.
        If (ColFrom < 0 Or RowFrom < 0) Then
            Exit Sub
        End If
        ' An even column is the name and the odd column beside it is the value, so the same pair
        ' results whichever half is clicked.
        If (ColFrom Mod 2 = 0) Then
            frmForceAMData.f_sItem = "KAM" & sender.Item(ColFrom, RowFrom).Value
            frmForceAMData.f_ulngValue = sender.Item(ColFrom + 1, RowFrom).Value
            ' ColFrom is even on this branch, so the floating division ColFrom / 2 is exact; CInt
            ' only turns it back into an integer.
            frmForceAMData.f_iAddr = CInt(iAddr + ColFrom / 2 + RowFrom * 8)
        Else
            frmForceAMData.f_sItem = "KAM" & sender.Item(ColFrom - 1, RowFrom).Value
            frmForceAMData.f_ulngValue = sender.Item(ColFrom, RowFrom).Value
            frmForceAMData.f_iAddr = CInt(iAddr + (ColFrom - 1) / 2 + RowFrom * 8)
        End If
        frmForceAMData.f_sTitle = "Auxiliary memory"
        frmForceAMData.f_ulngRangeLo = 0
        frmForceAMData.f_ulngRangeHi = &HFFFFUI
        frmForceAMData.f_iStation = Me.f_iStation
        frmForceAMData.f_sProtocol = Me.f_sProtocol
        frmForceAMData.f_iUpdateLen = 4
        ' Polling is paused while the modal dialog is open, and here DisplayKAMData redraws the
        ' grid before the timer is enabled again.
        TimerMonitor.Enabled = False
        frmForceAMData.ShowDialog()
        DisplayKAMData()
        TimerMonitor.Enabled = True
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim ColFrom As Integer
        Dim RowFrom As Integer
        Dim iAddr As Integer

        ' Each row holds one 16-bit value, so row n maps to address 408 + n whichever column was
        ' clicked.
        iAddr = 408
        ColFrom = e.ColumnIndex
        RowFrom = e.RowIndex
        If (ColFrom < 0 Or RowFrom < 0) Then
            Exit Sub
        End If
        If (ColFrom Mod 2 = 0) Then
            frmForceAMData.f_sItem = sender.Item(ColFrom, RowFrom).Value
            frmForceAMData.f_ulngValue = sender.Item(ColFrom + 1, RowFrom).Value
        Else
            frmForceAMData.f_sItem = sender.Item(ColFrom - 1, RowFrom).Value
            frmForceAMData.f_ulngValue = sender.Item(ColFrom, RowFrom).Value
        End If
        frmForceAMData.f_iAddr = iAddr + RowFrom
        frmForceAMData.f_sTitle = lblInput.Text
        frmForceAMData.f_ulngRangeLo = 0
        frmForceAMData.f_ulngRangeHi = &HFFFFUI
        frmForceAMData.f_iStation = Me.f_iStation
        frmForceAMData.f_sProtocol = Me.f_sProtocol
        frmForceAMData.f_iUpdateLen = 4

        TimerMonitor.Enabled = False
        frmForceAMData.ShowDialog()
        TimerMonitor.Enabled = True
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        Dim ColFrom As Integer
        Dim RowFrom As Integer
        Dim iAddr As Integer

        ' 32-bit values take two addresses each. Example: row 3 maps to 424 + 6 = 430.
        iAddr = 424
        ColFrom = e.ColumnIndex
        RowFrom = e.RowIndex
        If (ColFrom < 0 Or RowFrom < 0) Then
            Exit Sub
        End If
        If (ColFrom Mod 2 = 0) Then
            frmForceAMData.f_sItem = sender.Item(ColFrom, RowFrom).Value
            frmForceAMData.f_ulngValue = sender.Item(ColFrom + 1, RowFrom).Value
        Else
            frmForceAMData.f_sItem = sender.Item(ColFrom - 1, RowFrom).Value
            frmForceAMData.f_ulngValue = sender.Item(ColFrom, RowFrom).Value
        End If
        frmForceAMData.f_iAddr = iAddr + RowFrom * 2
        frmForceAMData.f_sTitle = lblInput32.Text
        frmForceAMData.f_ulngRangeLo = 0
        frmForceAMData.f_ulngRangeHi = &HFFFFFFFFUI
        frmForceAMData.f_iStation = Me.f_iStation
        frmForceAMData.f_sProtocol = Me.f_sProtocol
        frmForceAMData.f_iUpdateLen = 8
        ' f_iBits stays set on the dialog between uses, so it is put back to 16 after the dialog
        ' closes. Handlers that never set it rely on that value.
        frmForceAMData.f_iBits = 32

        TimerMonitor.Enabled = False
        frmForceAMData.ShowDialog()
        frmForceAMData.f_iBits = 16
        TimerMonitor.Enabled = True
    End Sub

    Private Sub DataGridView3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        Dim ColFrom As Integer
        Dim RowFrom As Integer
        Dim iAddr As Integer

        ' 64-bit values take four addresses each. Example: row 2 maps to 456 + 8 = 464.
        iAddr = 456
        ColFrom = e.ColumnIndex
        RowFrom = e.RowIndex
        If (ColFrom < 0 Or RowFrom < 0) Then
            Exit Sub
        End If
        If (ColFrom Mod 2 = 0) Then
            frmForceAMData.f_sItem = sender.Item(ColFrom, RowFrom).Value
            frmForceAMData.f_ulngValue = sender.Item(ColFrom + 1, RowFrom).Value
        Else
            frmForceAMData.f_sItem = sender.Item(ColFrom - 1, RowFrom).Value
            frmForceAMData.f_ulngValue = sender.Item(ColFrom, RowFrom).Value
        End If
        frmForceAMData.f_iAddr = iAddr + RowFrom * 4
        frmForceAMData.f_sTitle = lblInput64.Text
        frmForceAMData.f_ulngRangeLo = 0
        frmForceAMData.f_ulngRangeHi = &HFFFFFFFFFFFFFFFFUL
        frmForceAMData.f_iStation = Me.f_iStation
        frmForceAMData.f_sProtocol = Me.f_sProtocol
        ' The update length grows with the value width: 4 for 16-bit, 8 for 32-bit and 16 for
        ' 64-bit.
        frmForceAMData.f_iUpdateLen = 16
        frmForceAMData.f_iBits = 64

        TimerMonitor.Enabled = False
        frmForceAMData.ShowDialog()
        frmForceAMData.f_iBits = 16
        TimerMonitor.Enabled = True
    End Sub

    Private Sub DataGridView4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellDoubleClick
        Dim ColFrom As Integer
        Dim RowFrom As Integer
        Dim iAddr As Integer

        ' Only station 0 may edit this grid. For any other station a localized message is shown
        ' and the handler returns before the click position is read.
        If (Me.f_iStation > 0) Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If
        iAddr = 520
        ColFrom = e.ColumnIndex
        RowFrom = e.RowIndex
        If (ColFrom < 0 Or RowFrom < 0) Then
            Exit Sub
        End If
        If (ColFrom Mod 2 = 0) Then
            frmForceAMData.f_sItem = sender.Item(ColFrom, RowFrom).Value
            frmForceAMData.f_ulngValue = sender.Item(ColFrom + 1, RowFrom).Value
        Else
            frmForceAMData.f_sItem = sender.Item(ColFrom - 1, RowFrom).Value
            frmForceAMData.f_ulngValue = sender.Item(ColFrom, RowFrom).Value
        End If
        frmForceAMData.f_iAddr = iAddr + RowFrom
        frmForceAMData.f_sTitle = lblAILevel.Text
        frmForceAMData.f_ulngRangeLo = 0
        ' Unlike the other 16-bit grids, the allowed range is capped at 1000 instead of &HFFFF.
        frmForceAMData.f_ulngRangeHi = 1000
        frmForceAMData.f_iStation = Me.f_iStation
        frmForceAMData.f_sProtocol = Me.f_sProtocol
        frmForceAMData.f_iUpdateLen = 4

        TimerMonitor.Enabled = False
        frmForceAMData.ShowDialog()
        TimerMonitor.Enabled = True
    End Sub

    Private Sub lblSerialNumber_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        Dim s1 As String = ""
        Dim s2 As String
        Dim i As Integer

        ' Surrounding spaces are trimmed and every dash is dropped before copying. Example:
        ' "AB-12-CD" becomes "AB12CD".
        s2 = Trim(sender.Text)
        For i = 1 To Len(s2)
            If (Mid(s2, i, 1) <> "-") Then
                s1 = s1 & Mid(s2, i, 1)
            End If
        Next

        Clipboard.SetText(s1)
    End Sub

    ''' <summary>
    ''' The ten switch handlers differ only in the fixed number, 1 to 10, that they pass to
    ''' SwitchClick.
    ''' </summary>
    Private Sub cmdSwitch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch1.Click
        SwitchClick(1)
    End Sub

    Private Sub cmdSwitch2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch2.Click
        SwitchClick(2)
    End Sub

    Private Sub cmdSwitch3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch3.Click
        SwitchClick(3)
    End Sub

    Private Sub cmdSwitch4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch4.Click
        SwitchClick(4)
    End Sub

    Private Sub cmdSwitch5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch5.Click
        SwitchClick(5)
    End Sub

    Private Sub cmdSwitch6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch6.Click
        SwitchClick(6)
    End Sub

    Private Sub cmdSwitch7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch7.Click
        SwitchClick(7)
    End Sub

    Private Sub cmdSwitch8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch8.Click
        SwitchClick(8)
    End Sub

    Private Sub cmdSwitch9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch9.Click
        SwitchClick(9)
    End Sub

    Private Sub cmdSwitch10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch10.Click
        SwitchClick(10)
    End Sub
End Class
