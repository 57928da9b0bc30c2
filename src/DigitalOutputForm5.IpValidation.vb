Imports System.Net.Sockets

Partial Public Class DigitalOutputForm5
  Inherits System.Windows.Forms.Form

#Region "Module Level Variables"

#End Region

#Region "IP Address Validation"

  ''' <summary>
  ''' The limit is applied only when focus leaves, so a typed 300 stays visible until then. Val
  ''' reads the leading digits and gives 0 for empty text, so an empty box passes unchanged and
  ''' 0 is never written into it.
  ''' </summary>
  Private Sub txtIP2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP2.Leave

    ' Ensure that the value is not greater that 255 

    If Val(sender.Text) > 255 Then
      ' Assigning Text raises TextChanged, and "255" is three characters long. That handler is
      ' detached for the assignment so focus stays where the user put it; its flag is set here.
      RemoveHandler txtIP2.TextChanged, AddressOf txtIP2_TextChanged
      sender.Text = "255"
      AddHandler txtIP2.TextChanged, AddressOf txtIP2_TextChanged
      m_flgBypassScanIP = True
    End If

  End Sub

  Private Sub txtIP3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP3.Leave

    ' Ensure that the value is not greater that 255 

    If Val(sender.Text) > 255 Then
      sender.Text = "255"
    End If

  End Sub

  Private Sub txtIP4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP4.Leave

    ' Ensure that the value is not greater that 255 

    If Val(sender.Text) > 255 Then
      sender.Text = "255"
    End If

  End Sub

  ''' <summary>
  ''' Runs on every change, typed or assigned by code, so the clamp in the Leave handlers also
  ''' sets the flag. Only the DHCP readback's own writes leave it alone.
  ''' </summary>
  Private Sub txtIP1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP1.TextChanged
    If m_flgWritingIP Then Exit Sub

    ' When 3 characters are reached in the IP Address area, 
    ' move the focus to next field.

    m_flgBypassScanIP = True

    ' Three characters is the most a digit-only octet can have, so typing 192 jumps on right
    ' after the 2. Shorter values such as 10 need Tab or a click to move on. The test is for
    ' exactly 3, so the jump also fires when a full value is edited back to three characters.
    If Len(sender.Text) = 3 Then

      txtIP2.Focus()

    End If

  End Sub

  Private Sub txtIP2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP2.TextChanged
    If m_flgWritingIP Then Exit Sub

    ' When 3 characters are reached in the IP Address area, 
    ' move the focus to next field.

    m_flgBypassScanIP = True

    If Len(sender.Text) = 3 Then

      txtIP3.Focus()

    End If

  End Sub


  Private Sub txtIP3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP3.TextChanged
    If m_flgWritingIP Then Exit Sub

    ' When 3 characters are reached in the IP Address area, 
    ' move the focus to next field.

    m_flgBypassScanIP = True

    If Len(sender.Text) = 3 Then

      txtIP4.Focus()

    End If

  End Sub

  Private Sub txtIP4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP4.TextChanged
    If m_flgWritingIP Then Exit Sub

    ' When 3 characters are reached in the IP Address area, 
    ' move the focus to next field.

    m_flgBypassScanIP = True

    If Len(sender.Text) = 3 Then

      ' The last address box hands focus to the first mask box, so the address, mask and
      ' gateway boxes are typed as one run of twelve fields.
      txtMask1.Focus()

    End If

  End Sub

  Private Sub txtMask1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask1.KeyDown

    'Go to the next textbox if right arrow key is pressed and current position reaches to the end

    If e.KeyCode = Keys.Right Then
      ' SelectionStart equals the text length only when the caret sits after the last
      ' character. If the whole text is selected, SelectionStart is 0 and Right stays in this
      ' box. The caret is put at the start of the next box so further Right presses walk
      ' through it.
      If Len(sender.Text) = sender.SelectionStart Then txtMask2.Focus() : txtMask2.SelectionStart = 0
    End If

  End Sub

  Private Sub txtMask2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask2.KeyDown

    'Go to the previous textbox if left arrow key is pressed and current position reaches to beginning
    'Otherwise, go to next textbox if right arrow key is pressed and current position reaches to the end

    If e.KeyCode = Keys.Left Then
      ' Mirror of the Right case: at position 0, focus goes back one box with the caret after
      ' its last character.
      If sender.SelectionStart = 0 Then txtMask1.Focus() : txtMask1.SelectionStart = Len(txtMask1.Text)
    ElseIf e.KeyCode = Keys.Right Then
      If Len(sender.Text) = sender.SelectionStart Then txtMask3.Focus() : txtMask3.SelectionStart = 0
    End If

  End Sub

  Private Sub txtMask3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask3.KeyDown

    'Go to the previous textbox if left arrow key is pressed and current position reaches to beginning
    'Otherwise, go to next textbox if right arrow key is pressed and current position reaches to the end

    If e.KeyCode = Keys.Left Then
      If sender.SelectionStart = 0 Then txtMask2.Focus() : txtMask2.SelectionStart = Len(txtMask2.Text)
    ElseIf e.KeyCode = Keys.Right Then
      If Len(sender.Text) = sender.SelectionStart Then txtMask4.Focus() : txtMask4.SelectionStart = 0
    End If

  End Sub

  Private Sub txtMask4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask4.KeyDown

    'Go to the previous textbox if left arrow key is pressed and current position reaches to beginning

    If e.KeyCode = Keys.Left Then
      If sender.SelectionStart = 0 Then txtMask3.Focus() : txtMask3.SelectionStart = Len(txtMask3.Text)
    End If

  End Sub

  Private Sub txtMask1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask1.KeyPress

    ' Determine whether the keystroke is a number from 0 to 9.
    If (Asc(e.KeyChar) <> 8) Then
      ' 8 is Backspace and is let through so digits can be deleted; 48 to 57 are the
      ' characters 0 to 9. KeyPress sees only keystrokes, so pasted text or text set by code
      ' is not filtered here. The Leave clamp later reads such text with Val.
      If (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
        ' If it is not, then the key press is discarded.
        e.KeyChar = Chr(0)
      End If
    End If

  End Sub

  Private Sub txtMask2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask2.KeyPress

    ' Determine whether the keystroke is a number from 0 to 9.
    If (Asc(e.KeyChar) <> 8) Then
      If (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
        ' If it is not, then the key press is discarded.
        e.KeyChar = Chr(0)
      End If
    End If

  End Sub
  Private Sub txtMask3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask3.KeyPress

    ' Determine whether the keystroke is a number from 0 to 9.
    If (Asc(e.KeyChar) <> 8) Then
      If (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
        ' If it is not, then the key press is discarded.
        e.KeyChar = Chr(0)
      End If
    End If

  End Sub
  Private Sub txtMask4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask4.KeyPress

    ' Determine whether the keystroke is a number from 0 to 9.
    If (Asc(e.KeyChar) <> 8) Then
      If (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
        ' If it is not, then the key press is discarded.
        e.KeyChar = Chr(0)
      End If
    End If

  End Sub

  Private Sub txtMask1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask1.Leave

    ' Ensure that the value is not greater that 255 

    If Val(sender.Text) > 255 Then
      sender.Text = "255"
    End If

  End Sub

  Private Sub txtMask2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask2.Leave

    ' Ensure that the value is not greater that 255 

    If Val(sender.Text) > 255 Then
      sender.Text = "255"
    End If

  End Sub
  Private Sub txtMask3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask3.Leave

    ' Ensure that the value is not greater that 255 

    If Val(sender.Text) > 255 Then
      sender.Text = "255"
    End If

  End Sub
  Private Sub txtMask4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask4.Leave

    ' Ensure that the value is not greater that 255 

    If Val(sender.Text) > 255 Then
      sender.Text = "255"
    End If

  End Sub

  Private Sub txtMask1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask1.TextChanged
    If m_flgWritingIP Then Exit Sub

    ' When 3 characters are reached in the IP Address area, 
    ' move the focus to next field.

    m_flgBypassScanIP = True

    If Len(sender.Text) = 3 Then

      txtMask2.Focus()

    End If

  End Sub

  Private Sub txtMask2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask2.TextChanged
    If m_flgWritingIP Then Exit Sub

    ' When 3 characters are reached in the IP Address area, 
    ' move the focus to next field.

    m_flgBypassScanIP = True

    If Len(sender.Text) = 3 Then

      txtMask3.Focus()

    End If

  End Sub

  Private Sub txtMask3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask3.TextChanged
    If m_flgWritingIP Then Exit Sub

    ' When 3 characters are reached in the IP Address area, 
    ' move the focus to next field.

    m_flgBypassScanIP = True

    If Len(sender.Text) = 3 Then

      txtMask4.Focus()

    End If

  End Sub

  Private Sub txtMask4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask4.TextChanged
    If m_flgWritingIP Then Exit Sub

    ' When 3 characters are reached in the IP Address area, 
    ' move the focus to next field.

    m_flgBypassScanIP = True

    If Len(sender.Text) = 3 Then

      ' Same hand-over, from the last mask box to the first gateway box.
      txtGway1.Focus()

    End If

  End Sub

  Private Sub txtGway1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway1.KeyDown

    'Go to the next textbox if right arrow key is pressed and current position reaches to the end

    If e.KeyCode = Keys.Right Then
      If Len(sender.Text) = sender.SelectionStart Then txtGway2.Focus() : txtGway2.SelectionStart = 0
    End If

  End Sub

  Private Sub txtGway2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway2.KeyDown

    'Go to the previous textbox if left arrow key is pressed and current position reaches to beginning
    'Otherwise, go to next textbox if right arrow key is pressed and current position reaches to the end

    If e.KeyCode = Keys.Left Then
      If sender.SelectionStart = 0 Then txtGway1.Focus() : txtGway1.SelectionStart = Len(txtGway1.Text)
    ElseIf e.KeyCode = Keys.Right Then
      If Len(sender.Text) = sender.SelectionStart Then txtGway3.Focus() : txtGway3.SelectionStart = 0
    End If

  End Sub

  Private Sub txtGway3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway3.KeyDown

    'Go to the previous textbox if left arrow key is pressed and current position reaches to beginning
    'Otherwise, go to next textbox if right arrow key is pressed and current position reaches to the end

    If e.KeyCode = Keys.Left Then
      If sender.SelectionStart = 0 Then txtGway2.Focus() : txtGway2.SelectionStart = Len(txtGway2.Text)
    ElseIf e.KeyCode = Keys.Right Then
      If Len(sender.Text) = sender.SelectionStart Then txtGway4.Focus() : txtGway4.SelectionStart = 0
    End If

  End Sub

  Private Sub txtGway4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway4.KeyDown

    'Go to the previous textbox if left arrow key is pressed and current position reaches to beginning

    If e.KeyCode = Keys.Left Then
      If sender.SelectionStart = 0 Then txtGway3.Focus() : txtGway3.SelectionStart = Len(txtGway3.Text)
    End If

  End Sub

  Private Sub txtGway1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway1.KeyPress

    ' Determine whether the keystroke is a number from 0 to 9.
    If (Asc(e.KeyChar) <> 8) Then
      If (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
        ' If it is not, then the key press is discarded.
        e.KeyChar = Chr(0)
      End If
    End If

  End Sub

  Private Sub txtGway2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway2.KeyPress

    ' Determine whether the keystroke is a number from 0 to 9.
    If (Asc(e.KeyChar) <> 8) Then
      If (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
        ' If it is not, then the key press is discarded.
        e.KeyChar = Chr(0)
      End If
    End If

  End Sub
  Private Sub txtGway3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway3.KeyPress

    ' Determine whether the keystroke is a number from 0 to 9.
    If (Asc(e.KeyChar) <> 8) Then
      If (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
        ' If it is not, then the key press is discarded.
        e.KeyChar = Chr(0)
      End If
    End If

  End Sub
  Private Sub txtGway4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway4.KeyPress

    ' Determine whether the keystroke is a number from 0 to 9.
    If (Asc(e.KeyChar) <> 8) Then
      If (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
        ' If it is not, then the key press is discarded.
        e.KeyChar = Chr(0)
      End If
    End If

  End Sub

  Private Sub txtGway1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway1.Leave

    ' Ensure that the value is not greater that 255 

    If Val(sender.Text) > 255 Then
      sender.Text = "255"
    End If

  End Sub

  Private Sub txtGway2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway2.Leave

    ' Ensure that the value is not greater that 255 

    If Val(sender.Text) > 255 Then
      sender.Text = "255"
    End If

  End Sub
  Private Sub txtGway3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway3.Leave

    ' Ensure that the value is not greater that 255 

    If Val(sender.Text) > 255 Then
      sender.Text = "255"
    End If

  End Sub
  Private Sub txtGway4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway4.Leave

    ' Ensure that the value is not greater that 255 

    If Val(sender.Text) > 255 Then
      sender.Text = "255"
    End If

  End Sub

  Private Sub txtGway1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway1.TextChanged
    If m_flgWritingIP Then Exit Sub

    ' When 3 characters are reached in the IP Address area, 
    ' move the focus to next field.

    m_flgBypassScanIP = True

    If Len(sender.Text) = 3 Then

      txtGway2.Focus()

    End If

  End Sub

  Private Sub txtGway2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway2.TextChanged
    If m_flgWritingIP Then Exit Sub

    ' When 3 characters are reached in the IP Address area, 
    ' move the focus to next field.

    m_flgBypassScanIP = True

    If Len(sender.Text) = 3 Then

      txtGway3.Focus()

    End If

  End Sub

  Private Sub txtGway3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway3.TextChanged
    If m_flgWritingIP Then Exit Sub

    ' When 3 characters are reached in the IP Address area, 
    ' move the focus to next field.

    m_flgBypassScanIP = True

    If Len(sender.Text) = 3 Then

      txtGway4.Focus()

    End If

  End Sub

  ''' <summary>
  ''' Last box of the run, so there is no next box to move to and only the flag is set.
  ''' </summary>
  Private Sub txtGway4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway4.TextChanged
    If m_flgWritingIP Then Exit Sub

    m_flgBypassScanIP = True

  End Sub

#End Region

#Region "Handles DHCP & IP"

  ''' <summary>
  ''' Both radio buttons route to SetIP, so the box state follows the option just clicked.
  ''' </summary>
  Private Sub optDHCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDHCP.Click

    Call SetIP()

  End Sub

  Private Sub optUseIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseIP.Click

    Call SetIP()

  End Sub
#End Region

#Region "Error Checking on entered data."

  ''' <summary>
  ''' Same digit filter as the octet boxes, but no upper limit is applied to this field here, so
  ''' any run of digits is accepted.
  ''' </summary>
  Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress

    If (Asc(e.KeyChar) <> 8) Then
      If (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
        ' If it is not, then the key press is canceled.
        e.KeyChar = Chr(0)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Digits only, with no range check here on the value typed.
  ''' </summary>
  Private Sub txtLPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLPort.KeyPress

    If (Asc(e.KeyChar) <> 8) Then
      If (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
        ' If it is not, then the key press is canceled.
        e.KeyChar = Chr(0)
      End If
    End If

  End Sub

  Private Sub txtRPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRPort.KeyPress

    If (Asc(e.KeyChar) <> 8) Then
      If (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
        ' If it is not, then the key press is canceled.
        e.KeyChar = Chr(0)
      End If
    End If

  End Sub

#End Region

#Region "Sets the IP according to radiobuttons"

  ''' <summary>
  ''' The address, mask and gateway boxes are editable only when DHCP is not chosen and
  ''' g_flgUpdate is True. Every other case disables them and greys the labels. Disabling keeps
  ''' the values already in the boxes; only editing is blocked.
  ''' </summary>
  Private Sub SetIP()

    ' Under DHCP the boxes are disabled whatever g_flgUpdate holds.
    If optDHCP.Checked Then
      txtIP1.Enabled = False
      txtIP2.Enabled = False
      txtIP3.Enabled = False
      txtIP4.Enabled = False
      txtMask1.Enabled = False
      txtMask2.Enabled = False
      txtMask3.Enabled = False
      txtMask4.Enabled = False
      txtGway1.Enabled = False
      txtGway2.Enabled = False
      txtGway3.Enabled = False
      txtGway4.Enabled = False
      lblP1.ForeColor = Color.Gray
      lblP2.ForeColor = Color.Gray
      lblP3.ForeColor = Color.Gray
      ModuleOneLabel.ForeColor = Color.Gray
      lblM2.ForeColor = Color.Gray
      lblM3.ForeColor = Color.Gray
      lblG1.ForeColor = Color.Gray
      lblG2.ForeColor = Color.Gray
      lblG3.ForeColor = Color.Gray
    Else
      ' g_flgUpdate is read only at the moment SetIP runs. Changing it later does not enable
      ' or disable the boxes until SetIP runs again.
      If modOperationMDI.g_flgUpdate Then
        txtIP1.Enabled = True
        txtIP2.Enabled = True
        txtIP3.Enabled = True
        txtIP4.Enabled = True
        txtMask1.Enabled = True
        txtMask2.Enabled = True
        txtMask3.Enabled = True
        txtMask4.Enabled = True
        txtGway1.Enabled = True
        txtGway2.Enabled = True
        txtGway3.Enabled = True
        txtGway4.Enabled = True
        lblP1.ForeColor = Color.Black
        lblP2.ForeColor = Color.Black
        lblP3.ForeColor = Color.Black
        ModuleOneLabel.ForeColor = Color.Black
        lblM2.ForeColor = Color.Black
        lblM3.ForeColor = Color.Black
        lblG1.ForeColor = Color.Black
        lblG2.ForeColor = Color.Black
        lblG3.ForeColor = Color.Black
      Else
        txtIP1.Enabled = False
        txtIP2.Enabled = False
        txtIP3.Enabled = False
        txtIP4.Enabled = False
        txtMask1.Enabled = False
        txtMask2.Enabled = False
        txtMask3.Enabled = False
        txtMask4.Enabled = False
        txtGway1.Enabled = False
        txtGway2.Enabled = False
        txtGway3.Enabled = False
        txtGway4.Enabled = False
        lblP1.ForeColor = Color.Gray
        lblP2.ForeColor = Color.Gray
        lblP3.ForeColor = Color.Gray
        ModuleOneLabel.ForeColor = Color.Gray
        lblM2.ForeColor = Color.Gray
        lblM3.ForeColor = Color.Gray
        lblG1.ForeColor = Color.Gray
        lblG2.ForeColor = Color.Gray
        lblG3.ForeColor = Color.Gray
      End If

    End If

  End Sub
#End Region

#Region "Disconnect after connect timeout"

  Private Sub CheckConnect()
    Dim tcpClient As Net.Sockets.TcpClient = modOperation.g_TcpClient

    ' Thread.Sleep blocks the calling thread for g_iConnectTimeout milliseconds. If this runs
    ' on the UI thread, the form stops painting and taking input until it returns; a value of
    ' 3000 means a three-second freeze.
    Threading.Thread.Sleep(modOperationMDI.g_iConnectTimeout)

    ' From here to the end of the method, any runtime error is skipped instead of raised,
    ' including the one from the client being Nothing. The caller cannot tell whether Close
    ' ran.
    On Error Resume Next

    ' The client is closed only if it is still not connected once the wait ends, so a
    ' connection made within the timeout stays open. Connected reports the state as of the
    ' socket's last operation, not a fresh check of the link.
    If tcpClient.Connected = False Then tcpClient.Close()

  End Sub

#End Region

End Class
