' Handles typed input for the form's address, mask and gateway boxes, plus helpers for connecting
' to and querying the device. Each four-box octet group filters typed keys to digits, clamps
' values above 255 when focus leaves, and moves focus on after three digits; the gateway group
' also lets the arrow keys cross between boxes. Any user edit sets m_flgBypassScanIP unless
' m_flgWritingIP is True, so code that fills the boxes must set that flag first. The DHCP and
' fixed-address option buttons both call SetIP, which enables the fields only for a fixed address
' while g_flgUpdate is set. ConnectTcpClient opens the shared g_TcpClient with a watchdog thread
' that enforces the timeout, and IsInitMode checks a device register over TCP or RTU. Option
' Strict Off is required because the handlers read sender.Text and sender.SelectionStart
' late-bound on an Object.
Option Strict Off

Partial Public Class ModuleSettingsForm12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Val reads the leading number and gives 0 for empty or non-numeric text, so only values above
    ''' 255 change. For example "300" becomes "255", while an empty box stays empty.
    ''' </summary>
    Private Sub txtMask2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask2.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtMask3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask3.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtMask4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask4.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub


    ''' <summary>
    ''' Any edit but the DHCP readback's sets m_flgBypassScanIP, including text set from code.
    ''' Three digits fill an octet, so focus moves to the next box.
    ''' </summary>
    Private Sub txtMask1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask1.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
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
    ''' <summary>
    ''' The last mask box hands focus to the first gateway box, so typing three digits per octet
    ''' runs straight from the mask into the gateway.
    ''' </summary>
    Private Sub txtMask4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask4.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtGway1.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Right arrow with the caret after the last character moves into the next octet box with the
    ''' caret at its start. Anywhere else the arrow moves within this box as usual.
    ''' </summary>
    Private Sub txtGway1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway1.KeyDown
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtGway2.Focus()
                txtGway2.SelectionStart = 0
            End If
        End If
    End Sub
    Private Sub txtGway2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway2.KeyDown
        If e.KeyCode = Keys.Left Then
            ' Left arrow at position 0 returns to the previous box with the caret placed after its
            ' last character. Together with the Right case, this lets the arrows walk through the
            ' four boxes as one field.
            If sender.SelectionStart = 0 Then
                txtGway1.Focus()
                txtGway1.SelectionStart = Len(txtGway1.Text)
            End If
            Exit Sub
        End If

        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtGway3.Focus()
                txtGway3.SelectionStart = 0
            End If
            Exit Sub
        End If
    End Sub
    Private Sub txtGway3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway3.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtGway2.Focus()
                txtGway2.SelectionStart = Len(txtGway2.Text)
            End If
            Exit Sub
        End If

        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtGway4.Focus()
                txtGway4.SelectionStart = 0
            End If
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The last box has only the leftward jump, since no gateway box follows it.
    ''' </summary>
    Private Sub txtGway4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway4.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtGway3.Focus()
                txtGway3.SelectionStart = Len(txtGway3.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Codes 48 to 57 are the digits 0 to 9, and 8 is Backspace. Every other character is replaced
    ''' with Chr(0), so the box inserts nothing. Only typed keys pass through here, so the Leave
    ''' clamp is what keeps the value at 255 or below.
    ''' </summary>
    Private Sub txtGway1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway1.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtGway2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway2.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtGway3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway3.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtGway4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway4.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Same clamp as the mask boxes: "256" becomes "255", while "0" or an empty box is left alone.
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

    ''' <summary>
    ''' Same guard and flag as the mask boxes. Three digits move focus to the next gateway octet.
    ''' </summary>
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
    ''' The final gateway box only flags the edit. No box follows it, so focus stays put at three
    ''' digits.
    ''' </summary>
    Private Sub txtGway4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway4.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
    End Sub

    ''' <summary>
    ''' Both option buttons call SetIP, which reads DhcpOption.Checked itself, so either click gives
    ''' the layout for the current choice.
    ''' </summary>
    Private Sub optDHCP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DhcpOption.Click
        SetIP()
    End Sub
    Private Sub optUseIP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optUseIP.Click
        SetIP()
    End Sub

    ''' <summary>
    ''' The ID and the two port boxes accept only digits and Backspace, like the octet boxes. No
    ''' numeric range is checked here.
    ''' </summary>
    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtLPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLPort.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtRPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRPort.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' DHCP checked disables all twelve octet boxes and grays the nine labels. A fixed address then
    ''' depends on g_flgUpdate.
    ''' </summary>
    Private Sub SetIP()
        If DhcpOption.Checked = True Then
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

            Part1Label.ForeColor = Color.Gray
            Part2Label.ForeColor = Color.Gray
            Part3Label.ForeColor = Color.Gray

            Mask1Label.ForeColor = Color.Gray
            Mask2Label.ForeColor = Color.Gray
            Mask3Label.ForeColor = Color.Gray

            Gateway1Label.ForeColor = Color.Gray
            Gateway2Label.ForeColor = Color.Gray
            Gateway3Label.ForeColor = Color.Gray
        Else
            ' With g_flgUpdate True the boxes are enabled and the labels turn black. With it False
            ' they are disabled and grayed exactly as for DHCP, so fixed values stay visible but
            ' cannot be edited.
            If g_flgUpdate Then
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

                Part1Label.ForeColor = Color.Black
                Part2Label.ForeColor = Color.Black
                Part3Label.ForeColor = Color.Black

                Mask1Label.ForeColor = Color.Black
                Mask2Label.ForeColor = Color.Black
                Mask3Label.ForeColor = Color.Black

                Gateway1Label.ForeColor = Color.Black
                Gateway2Label.ForeColor = Color.Black
                Gateway3Label.ForeColor = Color.Black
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

                Part1Label.ForeColor = Color.Gray
                Part2Label.ForeColor = Color.Gray
                Part3Label.ForeColor = Color.Gray

                Mask1Label.ForeColor = Color.Gray
                Mask2Label.ForeColor = Color.Gray
                Mask3Label.ForeColor = Color.Gray

                Gateway1Label.ForeColor = Color.Gray
                Gateway2Label.ForeColor = Color.Gray
                Gateway3Label.ForeColor = Color.Gray
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on its own thread as a connect watchdog. It copies g_TcpClient when it starts;
    ''' ConnectTcpClient assigns that field before starting the thread, so this is the client for
    ''' the current attempt. It then sleeps g_iConnectTimeout milliseconds.
    ''' </summary>
    Private Sub CheckConnect()
        Dim client As System.Net.Sockets.TcpClient = g_TcpClient
        Threading.Thread.Sleep(g_iConnectTimeout)
        On Error Resume Next
        ' If the connection is not up by then, closing the client makes the blocking Connect in
        ' ConnectTcpClient fail, and that failure comes back through its catch blocks as a
        ' message. On Error Resume Next keeps an error from Close, or from a client that is
        ' Nothing, from escaping this thread.
        If Not client.Connected Then client.Close()
    End Sub
    ''' <summary>
    ''' Returns "OK" when Connect succeeds. Otherwise it returns the exception's message, and every
    ''' failure path sets g_iDisconnectedCount to 10.
    ''' </summary>
    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String
        Dim portTx As Integer

        ' Both parses here run before the Try. A non-numeric m_sPortTx or an invalid sIP therefore
        ' throws to the caller instead of returning a message.
        portTx = Integer.Parse(m_sPortTx)
        ' Port 0 lets the system pick any free local port, while binding to sIP chooses which
        ' local interface the connection leaves from.
        Dim Localaddr As New System.Net.IPEndPoint(System.Net.IPAddress.Parse(sIP), 0)

        Try
            g_TcpClient = Nothing

            ' The timeout text is read as whole milliseconds for Thread.Sleep in CheckConnect.
            ' Non-numeric text throws here and is turned into a returned message below.
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            g_TcpClient = New System.Net.Sockets.TcpClient(Localaddr)
            ' The watchdog must start before Connect, because Connect blocks this thread until it
            ' succeeds or fails.
            Dim tcnt As System.Threading.Thread = New System.Threading.Thread(AddressOf CheckConnect)
            tcnt.Start()

            g_TcpClient.Connect(sServerIP, portTx)
            ' False leaves the Nagle algorithm on, so small writes may be combined before sending.
            g_TcpClient.NoDelay = False
        Catch ex As Threading.ThreadAbortException
            ' Every catch does the same thing. The specific handlers only sort exceptions by type
            ' ahead of the general Exception handler.
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As ArgumentOutOfRangeException
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As System.Net.Sockets.SocketException
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As Exception
            g_iDisconnectedCount = 10
            Return ex.Message
        End Try

        Return "OK"
    End Function

    ''' <summary>
    ''' Reads one holding register, address 223, from station g_iStation with Modbus function 03,
    ''' over TCP or serial RTU as _useTcp selects.
    ''' </summary>
    Private Function IsInitMode() As Boolean

        Dim sRet As String

        If _useTcp Then
            sRet = Modbus03H_TCP(g_iStation, 223, 1, False)
        Else
            sRet = Modbus03H_RTU(g_iStation, 223, 1, False)
        End If

        ' An empty reply means the read failed, so the stored error text is shown with six
        ' trailing spaces of padding.
        If sRet = "" Then
            SettingForUpdateOK(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
            Return False
        End If

        ' A reply of exactly "0001" shows language string 0922 and returns False. Any other
        ' non-empty reply, for example "0000", falls through to True.
        If sRet = "0001" Then
            SettingForUpdateOK(LoadLangString("0922") & Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
            Return False
        End If

        Return True

    End Function


    ''' <summary>
    ''' Passes the label's own text to Process.Start, so the shell opens it with whatever handler is
    ''' registered; for a web address that is the default browser.
    ''' </summary>
    Private Sub lnkToIP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles IpAddressLink.LinkClicked
        Process.Start(IpAddressLink.Text)
    End Sub

    ''' <summary>
    ''' Accepts Backspace, digits, space and ASCII letters A to Z and a to z. The empty branches
    ''' mean "accept", and every other character becomes Chr(0). For example "-" (45) and "_" (95)
    ''' are dropped, as are accented letters, whose codes fall outside both letter ranges.
    ''' </summary>
    Private Sub txtDI0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI0.KeyPress
        If Asc(e.KeyChar) <> 8 AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            If Asc(e.KeyChar) = 32 Then
            ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 OrElse _
                    Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtDI1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI1.KeyPress
        If Asc(e.KeyChar) <> 8 AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            If Asc(e.KeyChar) = 32 Then
            ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 OrElse _
                    Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtDI2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI2.KeyPress
        If Asc(e.KeyChar) <> 8 AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            If Asc(e.KeyChar) = 32 Then
            ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 OrElse _
                    Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtDI3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI3.KeyPress
        If Asc(e.KeyChar) <> 8 AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            If Asc(e.KeyChar) = 32 Then
            ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 OrElse _
                    Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtDI4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI4.KeyPress
        If Asc(e.KeyChar) <> 8 AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            If Asc(e.KeyChar) = 32 Then
            ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 OrElse _
                    Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtDI5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI5.KeyPress
        If Asc(e.KeyChar) <> 8 AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            If Asc(e.KeyChar) = 32 Then
            ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 OrElse _
                    Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' This is the last of seven identical filters, txtDI0 to txtDI6, so a change to the allowed
    ''' characters must be made in each of them.
    ''' </summary>
    Private Sub txtDI6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI6.KeyPress
        If Asc(e.KeyChar) <> 8 AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            If Asc(e.KeyChar) = 32 Then
            ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 OrElse _
                    Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

End Class
