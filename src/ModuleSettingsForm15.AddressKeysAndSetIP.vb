' Makes four digit-only txtGway boxes act like one dotted address field, and enables or disables
' the address inputs to match the radio buttons. KeyPress lets only digits and backspace through,
' Leave caps each value at 255, and TextChanged moves focus on after three characters. KeyDown
' lets the Left and Right arrows cross between neighbouring boxes when the caret is at an edge.
' Either radio click calls SetIP, which reads DhcpRadioButton.Checked.
Partial Public Class ModuleSettingsForm15
    Inherits System.Windows.Forms.Form

#Region "    Control Events    "
    ''' <summary>
    ''' sender is typed Object, so SelectionStart and Text are reached by late binding. Left at
    ''' position 0 puts the caret after the last character of txtGway1.
    ''' </summary>
    Private Sub txtGway2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway2.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtGway1.Focus()
                txtGway1.SelectionStart = Len(txtGway1.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            ' The caret is at the end when SelectionStart equals the text length, for example "12"
            ' with the caret at 2. Only then does Right jump to the start of txtGway3.
            If Len(sender.Text) = sender.SelectionStart Then
                txtGway3.Focus()
                txtGway3.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtGway3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway3.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtGway2.Focus()
                txtGway2.SelectionStart = Len(txtGway2.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtGway4.Focus()
                txtGway4.SelectionStart = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' txtGway4 is the last box, so only Left is handled here.
    ''' </summary>
    Private Sub txtGway4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway4.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtGway3.Focus()
                txtGway3.SelectionStart = Len(txtGway3.Text)
            End If
        End If
    End Sub

    Private Sub txtGway1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway1.KeyPress
        ' Only backspace (code 8) and the digits 0 to 9 (codes 48 to 57) pass. Any other key, '.'
        ' included, becomes Chr(0), so no character is inserted.
        If Not ((Asc(e.KeyChar) = 8) Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtGway2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway2.KeyPress
        If Not ((Asc(e.KeyChar) = 8) Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtGway3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway3.KeyPress
        If Not ((Asc(e.KeyChar) = 8) Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtGway4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway4.KeyPress
        If Not ((Asc(e.KeyChar) = 8) Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtGway1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway1.Leave
        ' Val reads the leading number, so "300" becomes "255", while "12" or an empty box (Val
        ' gives 0) is left as it is.
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtGway2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway2.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtGway3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway3.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtGway4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway4.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtGway1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGway1.TextChanged
        ' Typing "192" moves focus to txtGway2 on the third digit. Leave writing "255" also raises
        ' this event with three characters.
        If Len(sender.Text) = 3 Then
            txtGway2.Focus()
        End If
    End Sub

    Private Sub txtGway2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGway2.TextChanged
        If Len(sender.Text) = 3 Then
            txtGway3.Focus()
        End If
    End Sub

    Private Sub txtGway3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGway3.TextChanged
        If Len(sender.Text) = 3 Then
            txtGway4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Nothing follows txtGway4, so a full box moves focus nowhere.
    ''' </summary>
    Private Sub txtGway4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGway4.TextChanged
    End Sub

    Private Sub txtLPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLPort.KeyPress
        ' This is the same digit-and-backspace filter as the txtGway boxes.
        If Not ((Asc(e.KeyChar) = 8) Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub


#End Region

#Region "    Form Functions    "

    ''' <summary>
    ''' Both radio buttons route here, and SetIP decides from DhcpRadioButton.Checked alone.
    ''' </summary>
    Private Sub optDHCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DhcpRadioButton.Click
        SetIP()
    End Sub

    Private Sub optUseIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseIP.Click
        SetIP()
    End Sub

    Private Sub SetIP()

        ' When m_sModuleType is "3289", every box and label keeps its current enabled state and
        ' colour.
        If m_sModuleType = "3289" Then Exit Sub
        ' When checked, all twelve address boxes are disabled and the nine labels are grayed.
        If DhcpRadioButton.Checked Then
            txtIPL1.Enabled = False
            txtIPL2.Enabled = False
            txtIPL3.Enabled = False
            txtIPL4.Enabled = False
            txtMask1.Enabled = False
            txtMask2.Enabled = False
            txtMask3.Enabled = False
            txtMask4.Enabled = False
            txtGway1.Enabled = False
            txtGway2.Enabled = False
            txtGway3.Enabled = False
            txtGway4.Enabled = False

            IpAddressLabel1.ForeColor = Color.Gray
            IpAddressLabel2.ForeColor = Color.Gray
            IpAddressLabel3.ForeColor = Color.Gray

            SubnetMaskLabel1.ForeColor = Color.Gray
            SubnetMaskLabel2.ForeColor = Color.Gray
            SubnetMaskLabel3.ForeColor = Color.Gray

            GatewayLabel1.ForeColor = Color.Gray
            GatewayLabel2.ForeColor = Color.Gray
            GatewayLabel3.ForeColor = Color.Gray

        Else
            ' This branch mirrors the one above. A control added to only one branch would stay
            ' stuck in a single state.
            txtIPL1.Enabled = True
            txtIPL2.Enabled = True
            txtIPL3.Enabled = True
            txtIPL4.Enabled = True
            txtMask1.Enabled = True
            txtMask2.Enabled = True
            txtMask3.Enabled = True
            txtMask4.Enabled = True
            txtGway1.Enabled = True
            txtGway2.Enabled = True
            txtGway3.Enabled = True
            txtGway4.Enabled = True

            IpAddressLabel1.ForeColor = Color.Black
            IpAddressLabel2.ForeColor = Color.Black
            IpAddressLabel3.ForeColor = Color.Black

            SubnetMaskLabel1.ForeColor = Color.Black
            SubnetMaskLabel2.ForeColor = Color.Black
            SubnetMaskLabel3.ForeColor = Color.Black

            GatewayLabel1.ForeColor = Color.Black
            GatewayLabel2.ForeColor = Color.Black
            GatewayLabel3.ForeColor = Color.Black
        End If
    End Sub

#End Region

End Class
