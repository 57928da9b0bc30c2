' Holds the Ethernet-settings handlers of a settings form. The octet boxes accept only digits and
' are clamped to 255 when they lose focus. Arrow keys move the caret between neighbouring octet
' boxes, and a full three-character octet moves focus on by itself. Edits set m_flgBypassScanIP
' unless m_flgWritingIP is set. SetLayout fills the fields for "AP" or "Remote" mode and ends with
' SetIP, which enables, shows or greys the address controls from the DHCP choice, g_flgUpdate and
' cboMode. ConnectTcpClient starts CheckConnect on a second thread as a timeout watchdog and then
' makes a blocking connect, returning "OK" or the exception text.
Partial Public Class ModuleSettingsForm8
    Inherits Form

#Region "Eth setting"
    ''' <summary>
    ''' Left with the caret at position 0 moves to the end of the previous box, and Right with the
    ''' caret after the last character moves to the start of the next box, so the four boxes behave
    ''' like one address field. sender is an Object, so SelectionStart and Text are read late-bound.
    ''' </summary>
    Private Sub txtMask3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask3.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtMask2.Focus()
                txtMask2.SelectionStart = Len(txtMask2.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            ' The caret is at the end when SelectionStart equals the text length, e.g. 3 for "255"
            ' or 0 for an empty box, so Right on an empty box jumps at once.
            If Len(sender.Text) = sender.SelectionStart Then
                txtMask4.Focus()
                txtMask4.SelectionStart = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' This box handles only Left, so Right at its end stays here instead of moving on to the
    ''' gateway boxes.
    ''' </summary>
    Private Sub txtMask4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask4.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtMask3.Focus()
                txtMask3.SelectionStart = Len(txtMask3.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Asc codes 48 to 57 are the characters '0' to '9', and Keys.Back (8) lets Backspace through.
    ''' Anything else is replaced by ChrW(0), so the box inserts nothing: '7' (55) passes, '.' (46)
    ''' is dropped. Only typed keys pass through this filter, so text set in code, as SetLayout
    ''' does, is not checked.
    ''' </summary>
    Private Sub txtMask1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask1.KeyPress
        If Not Asc(e.KeyChar) = Keys.Back AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Same digits-and-Backspace filter as txtMask1.
    ''' </summary>
    Private Sub txtMask2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask2.KeyPress
        If Not Asc(e.KeyChar) = Keys.Back AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtMask3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask3.KeyPress
        If Not Asc(e.KeyChar) = Keys.Back AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtMask4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask4.KeyPress
        If Not Asc(e.KeyChar) = Keys.Back AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Val reads the leading number, so "300" becomes "255". An empty box gives 0 and is left
    ''' empty. This runs when the auto-advance in TextChanged moves focus away, so typing 3, 0, 0
    ''' jumps to the next box and rewrites this one as "255".
    ''' </summary>
    Private Sub txtMask1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask1.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtMask2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask2.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtMask3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask3.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtMask4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask4.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtMask1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask1.TextChanged
        ' While m_flgWritingIP is set the handler returns at once, so a write done under that flag
        ' neither sets the bypass flag nor moves focus.
        If m_flgWritingIP Then Exit Sub
        ' Any edit but the DHCP readback's, including the assignments in SetLayout (TextChanged
        ' fires on programmatic changes too), sets this flag.
        m_flgBypassScanIP = True
        ' Three digits is the longest an octet can be, so the third typed digit moves focus on. A
        ' shorter octet such as "0" needs an arrow key, Tab or a click.
        If Len(sender.Text) = 3 Then
            txtMask2.Focus()
        End If
    End Sub

    Private Sub txtMask2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask2.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtMask3.Focus()
        End If
    End Sub

    Private Sub txtMask3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask3.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtMask4.Focus()
        End If
    End Sub

    Private Sub txtMask4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask4.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        ' The last mask box advances into the first gateway box, so typing runs from one group
        ' into the next, although Left in txtGway1 does not lead back here.
        If Len(sender.Text) = 3 Then
            txtGway1.Focus()
        End If

    End Sub
    '--------------------------------------------------------
    Private Sub txtGway1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway1.KeyDown
        ' As the first gateway box this handles only Right. Left at position 0 does nothing here.
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtGway2.Focus()
                txtGway2.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtGway2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway2.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtGway1.Focus()
                txtGway1.SelectionStart = Len(txtGway1.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtGway3.Focus()
                txtGway3.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtGway3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway3.KeyDown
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

    Private Sub txtGway4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway4.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtGway3.Focus()
                txtGway3.SelectionStart = Len(txtGway3.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gateway boxes use the same digit filter as the mask boxes.
    ''' </summary>
    Private Sub txtGway1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway1.KeyPress
        If Not Asc(e.KeyChar) = Keys.Back AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtGway2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway2.KeyPress
        If Not Asc(e.KeyChar) = Keys.Back AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtGway3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway3.KeyPress
        If Not Asc(e.KeyChar) = Keys.Back AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtGway4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway4.KeyPress
        If Not Asc(e.KeyChar) = Keys.Back AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Same 255 clamp as the mask boxes, with an empty box left empty.
    ''' </summary>
    Private Sub txtGway1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway1.Leave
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

    Private Sub txtGway1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway1.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtGway2.Focus()
        End If
    End Sub

    Private Sub txtGway2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway2.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtGway3.Focus()
        End If
    End Sub

    Private Sub txtGway3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway3.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtGway4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The last gateway box has nowhere to advance, so it only records the edit.
    ''' </summary>
    Private Sub txtGway4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway4.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
    End Sub

    ''' <summary>
    ''' Both radio buttons re-run SetIP on click, so switching between DHCP and a fixed address
    ''' updates the controls at once.
    ''' </summary>
    Private Sub optDHCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDHCP.Click
        SetIP()
    End Sub

    Private Sub optUseIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseIP.Click
        SetIP()
    End Sub
    ''' <summary>
    ''' The ID and port boxes take the same digit filter. Nothing in these handlers limits their
    ''' length or value.
    ''' </summary>
    Private Sub txtID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        If Not Asc(e.KeyChar) = Keys.Back AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtLPort_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLPort.KeyPress
        If Not Asc(e.KeyChar) = Keys.Back AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtRPort_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRPort.KeyPress
        If Not Asc(e.KeyChar) = Keys.Back AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' "AP" writes fixed values and locks the ID, port and mode controls. "Remote" copies the
    ''' stored m_ values and lets g_flgUpdate decide editability. Any other sMode changes no field
    ''' but still reaches SetIP.
    ''' </summary>
    Private Sub SetLayout(ByVal sMode As String)
        Select Case sMode
            Case "AP"
                txtID.Enabled = False
                ToolTip1.SetToolTip(txtID, "")
                optDHCP.Enabled = False
                optUseIP.Enabled = False
                ' Forcing the fixed-address option makes SetIP take its non-DHCP branch. SetIP
                ' then checks cboMode.Text, not sMode, so the address boxes are disabled here only
                ' if the combo shows "AP".
                optDHCP.Checked = False
                optUseIP.Checked = True
                ' The numbers become text through implicit conversion, e.g. 192 becomes "192".
                ' Each assignment raises TextChanged, so three-digit values such as 255 in
                ' txtMask1 also trigger the focus advance.
                txtIP1.Text = 192
                txtIP2.Text = 168
                txtIP3.Text = 1
                txtIP4.Text = 1
                txtMask1.Text = 255
                txtMask2.Text = 255
                txtMask3.Text = 255
                txtMask4.Text = 0
                txtGway1.Text = 192
                txtGway2.Text = 168
                txtGway3.Text = 1
                txtGway4.Text = 1
                txtID.Text = 1
                txtLPort.Text = 502
                txtRPort.Text = 2000
                txtLPort.Enabled = False
                txtRPort.Enabled = False

            Case "Remote"

                ' With g_flgUpdate False the remote values are shown read-only.
                txtID.Enabled = g_flgUpdate
                ToolTip1.SetToolTip(txtID, "1~255")
                optDHCP.Enabled = g_flgUpdate
                optUseIP.Enabled = g_flgUpdate
                optDHCP.Checked = m_flgDHCP
                optUseIP.Checked = m_flgUseIP
                txtIP1.Text = m_iIP1
                txtIP2.Text = m_iIP2
                txtIP3.Text = m_iIP3
                txtIP4.Text = m_iIP4
                txtMask1.Text = m_iMask1
                txtMask2.Text = m_iMask2
                txtMask3.Text = m_iMask3
                txtMask4.Text = m_iMask4
                txtGway1.Text = m_iGway1
                txtGway2.Text = m_iGway2
                txtGway3.Text = m_iGway3
                txtGway4.Text = m_iGway4
                txtID.Text = m_iID
                txtLPort.Text = m_iLPort
                txtRPort.Text = m_iRPort
                txtLPort.Enabled = g_flgUpdate
                txtRPort.Enabled = g_flgUpdate
        End Select

        ' Runs for every mode so that enabled, visible and colour states match the option and text
        ' just set.
        Call SetIP()


    End Sub
    ''' <summary>
    ''' There are three outcomes. With DHCP, every octet box is disabled, the mask and gateway boxes
    ''' are hidden and the labels turn gray, while the IP boxes stay visible. With a fixed address,
    ''' editing allowed and a mode other than AP, everything is shown, enabled and black. In every
    ''' other case the boxes are shown but disabled and gray.
    ''' </summary>
    Private Sub SetIP()
        If optDHCP.Checked = True Then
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
            txtMask1.Visible = False
            txtMask2.Visible = False
            txtMask3.Visible = False
            txtMask4.Visible = False
            txtGway1.Visible = False
            txtGway2.Visible = False
            txtGway3.Visible = False
            txtGway4.Visible = False
            lblP1.ForeColor = Color.Gray
            lblP2.ForeColor = Color.Gray
            lblP3.ForeColor = Color.Gray
            MaskLabel1.ForeColor = Color.Gray
            MaskLabel2.ForeColor = Color.Gray
            MaskLabel3.ForeColor = Color.Gray
            GatewayLabel1.ForeColor = Color.Gray
            GatewayLabel2.ForeColor = Color.Gray
            GatewayLabel3.ForeColor = Color.Gray
        Else
            txtMask1.Visible = True
            txtMask2.Visible = True
            txtMask3.Visible = True
            txtMask4.Visible = True
            txtGway1.Visible = True
            txtGway2.Visible = True
            txtGway3.Visible = True
            txtGway4.Visible = True
            ' For example, with g_flgUpdate True and cboMode "Remote" the boxes become editable.
            ' The same state with cboMode "AP" leaves them shown but locked.
            If g_flgUpdate = True AndAlso Not (cboMode.Text = "AP") Then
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
                MaskLabel1.ForeColor = Color.Black
                MaskLabel2.ForeColor = Color.Black
                MaskLabel3.ForeColor = Color.Black
                GatewayLabel1.ForeColor = Color.Black
                GatewayLabel2.ForeColor = Color.Black
                GatewayLabel3.ForeColor = Color.Black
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
                MaskLabel1.ForeColor = Color.Gray
                MaskLabel2.ForeColor = Color.Gray
                MaskLabel3.ForeColor = Color.Gray
                GatewayLabel1.ForeColor = Color.Gray
                GatewayLabel2.ForeColor = Color.Gray
                GatewayLabel3.ForeColor = Color.Gray
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on its own thread and always sleeps the full g_iConnectTimeout milliseconds, even if
    ''' the connection succeeded sooner. Closing a client that is still connecting ends the blocking
    ''' Connect in ConnectTcpClient with an exception, which its Catch blocks turn into a returned
    ''' message.
    ''' </summary>
    Private Sub CheckConnect()
        Dim client As System.Net.Sockets.TcpClient = g_TcpClient
        Threading.Thread.Sleep(g_iConnectTimeout)
        ' Errors from Connected or Close on this thread are swallowed, so the watchdog itself
        ' never throws.
        On Error Resume Next
        ' The client is taken before the wait, so a newer one from a later ConnectTcpClient call
        ' is left alone. A connected client is left open.
        If client.Connected = False Then client.Close()

    End Sub
    ''' <summary>
    ''' sIP is the local address to bind, with port 0 so the system picks the local port. sServerIP
    ''' and the port parsed from m_sPortTx are the remote end. The result is "OK" or the caught
    ''' exception's Message, and every caught failure sets g_iDisconnectedCount to 10.
    ''' </summary>
    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String


        Dim t As Threading.Thread
        Dim iServerPort As Integer

        ' These parses sit outside the Try, so a non-numeric m_sPortTx or a bad sIP throws to the
        ' caller instead of returning a message.
        iServerPort = Integer.Parse(m_sPortTx)
        Dim l As New System.Net.IPEndPoint(Net.IPAddress.Parse(sIP), 0)

        Try
            ' g_TcpClient is cleared first, so if the timeout text fails to parse, it stays
            ' Nothing and only the message is returned.
            g_TcpClient = Nothing
            ' The value is in milliseconds, because CheckConnect passes it to Thread.Sleep; "3000"
            ' gives a three-second limit.
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            g_TcpClient = New System.Net.Sockets.TcpClient(l)
            ' The watchdog starts after g_TcpClient holds the new client, so CheckConnect captures
            ' this one, and before Connect, so the timer runs during the blocking call.
            t = New Threading.Thread(AddressOf CheckConnect)
            t.Start()
            g_TcpClient.Connect(sServerIP, iServerPort)
            ' False keeps Nagle's algorithm on, so small writes may be combined before sending.
            g_TcpClient.NoDelay = False

        Catch excp As Threading.ThreadAbortException
            g_iDisconnectedCount = 10
            Return excp.Message

        Catch excp2 As ArgumentOutOfRangeException
            g_iDisconnectedCount = 10
            Return excp2.Message

        Catch excp3 As System.Net.Sockets.SocketException
            g_iDisconnectedCount = 10
            Return excp3.Message

        Catch excp4 As Exception
            g_iDisconnectedCount = 10
            Return excp4.Message
        End Try
        ' Reached only when Connect returned without throwing within the watchdog's time.
        Return "OK"

    End Function
#End Region

End Class
