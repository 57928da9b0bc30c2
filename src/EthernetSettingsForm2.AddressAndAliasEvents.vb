' Handles address and alias input on the Ethernet settings form. It filters keystrokes in the
' numeric boxes and the DQ/DI alias boxes, enables or locks the IP, mask and gateway boxes, opens
' a TCP connection guarded by a watchdog thread, and writes aliases to the device. SetIP is the
' one place that decides whether the twelve address boxes can be edited, and both option buttons
' go through it. ConnectTcpClient starts CheckConnect on a second thread that reads g_TcpClient
' and g_iConnectTimeout, so both globals must be set before that thread starts. cmdUpdateAlias
' checks every alias locally, then passes CommandButtonPreHandle and IsInitMode before any write,
' and reports the outcome through g_strErrMessage. Option Strict Off is what lets handlers read
' sender.Text on a plain Object.
Option Strict Off
Option Explicit On
Partial Public Class EthernetSettingsForm2
    Inherits System.Windows.Forms.Form
#Region "Member Variables for Text Boxes Arrays"
#End Region 'Member Variables for arrays of text boxes for DO/DIAlias
#Region "Procedures for Initialize IP"

    ''' <summary>
    ''' Any edit of the gateway but the DHCP readback's sets m_flgBypassScanIP. Once three
    ''' characters are typed, a full octet such as "254", focus moves on to the next box.
    ''' </summary>
    Private Sub txtGway3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGway3.TextChanged
        ' Returning here before touching m_flgBypassScanIP also skips the focus jump, so text
        ' written by code never moves the caret to the next box.
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        ' sender is typed Object, so .Text binds late under Option Strict Off. A three-character
        ' paste triggers the jump the same way typing does.
        If Len(sender.Text) = 3 Then
            Me.txtGway4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This is the last gateway octet, so it flags the edit like txtGway3 but no focus move
    ''' follows.
    ''' </summary>
    Private Sub txtGway4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGway4.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
    End Sub

    ''' <summary>
    ''' Both option buttons call SetIP rather than switching boxes themselves, so the enable rules
    ''' stay in a single method.
    ''' </summary>
    Private Sub optDHCP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDHCP.Click
        SetIP()
    End Sub

    Private Sub optUseIP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optUseIP.Click
        SetIP()
    End Sub

    ''' <summary>
    ''' Allows only backspace (8) and digits 48 to 57. And binds tighter than Or, so the test reads
    ''' as 8 Or (48 to 57). Any other key, such as '.' (46) or '-' (45), is replaced by Chr(0) and
    ''' dropped.
    ''' </summary>
    Private Sub txtID_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        '只能输入数字
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Same backspace-or-digit filter as txtID. It checks characters only, not the value, so
    ''' "99999" gets through here and any range check must happen elsewhere.
    ''' </summary>
    Private Sub txtLPort_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLPort.KeyPress
        '只能输入数字
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter as txtLPort, and it also places no bound on the port value.
    ''' </summary>
    Private Sub txtRPort_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRPort.KeyPress
        '只能输入数字
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter as the other numeric boxes, so a sign or decimal point cannot be typed.
    ''' </summary>
    Private Sub txtAuto_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAuto.KeyPress
        '只能输入数字
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Has three outcomes. With DHCP checked, all twelve address boxes are disabled and the nine
    ''' dot labels turn gray. With a static address and g_flgUpdate True, the boxes are enabled and
    ''' the dots turn black. With a static address and g_flgUpdate False, the boxes are disabled and
    ''' grayed as in the DHCP case. The dot colors follow the boxes so each address row looks locked
    ''' or open as a whole.
    ''' </summary>
    Private Sub SetIP()
        If (optDHCP.Checked) Then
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

            _lblIPDot1.ForeColor = System.Drawing.Color.Gray
            _lblIPDot2.ForeColor = System.Drawing.Color.Gray
            _lblIPDot3.ForeColor = System.Drawing.Color.Gray

            _lblMaskDot1.ForeColor = System.Drawing.Color.Gray
            _lblMaskDot2.ForeColor = System.Drawing.Color.Gray
            _lblMaskDot3.ForeColor = System.Drawing.Color.Gray

            _lblGatewayDot1.ForeColor = System.Drawing.Color.Gray
            _lblGatewayDot2.ForeColor = System.Drawing.Color.Gray
            _lblGatewayDot3.ForeColor = System.Drawing.Color.Gray

        Else
            ' Even with a static address chosen, the boxes stay locked unless g_flgUpdate is True.
            ' A new address box or dot label must be added to all three branches to keep them
            ' consistent.
            If (g_flgUpdate) Then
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

                _lblIPDot1.ForeColor = System.Drawing.Color.Black
                _lblIPDot2.ForeColor = System.Drawing.Color.Black
                _lblIPDot3.ForeColor = System.Drawing.Color.Black

                _lblMaskDot1.ForeColor = System.Drawing.Color.Black
                _lblMaskDot2.ForeColor = System.Drawing.Color.Black
                _lblMaskDot3.ForeColor = System.Drawing.Color.Black

                _lblGatewayDot1.ForeColor = System.Drawing.Color.Black
                _lblGatewayDot2.ForeColor = System.Drawing.Color.Black
                _lblGatewayDot3.ForeColor = System.Drawing.Color.Black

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

                _lblIPDot1.ForeColor = System.Drawing.Color.Gray
                _lblIPDot2.ForeColor = System.Drawing.Color.Gray
                _lblIPDot3.ForeColor = System.Drawing.Color.Gray

                _lblMaskDot1.ForeColor = System.Drawing.Color.Gray
                _lblMaskDot2.ForeColor = System.Drawing.Color.Gray
                _lblMaskDot3.ForeColor = System.Drawing.Color.Gray

                _lblGatewayDot1.ForeColor = System.Drawing.Color.Gray
                _lblGatewayDot2.ForeColor = System.Drawing.Color.Gray
                _lblGatewayDot3.ForeColor = System.Drawing.Color.Gray
            End If
        End If
    End Sub
#End Region
#Region "Procedure for Initialize COMs"
    ''' <summary>
    ''' Runs on its own thread as a connect watchdog. It sleeps, then closes the client if Connect
    ''' has not finished, which cuts off a Connect still blocking on the calling thread so it ends
    ''' in one of ConnectTcpClient's Catch blocks. A client that connected in time is left open.
    ''' </summary>
    Private Sub CheckConnect()
        ' Takes g_TcpClient as it is when this thread runs, so later reassignment of the global
        ' does not change which client this check closes.
        Dim client As Net.Sockets.TcpClient = g_TcpClient
        ' Thread.Sleep takes milliseconds, so a g_iConnectTimeout of 3000 gives the connect three
        ' seconds.
        Threading.Thread.Sleep(g_iConnectTimeout)
        ' From here on, errors are ignored rather than ending the thread with an unhandled
        ' exception. That covers Close throwing or client being Nothing.
        On Error Resume Next
        If Not client.Connected Then
            client.Close()
        End If
    End Sub

    ''' <summary>
    ''' Binds a new TcpClient to local address sIP with port 0, so the system picks the local port,
    ''' then connects to sServerIP on the port parsed from m_sPortTx. Returns "OK" on success or the
    ''' exception's message on failure, and each caught failure sets g_iDisconnectedCount to 10.
    ''' Both Parse calls before Try throw to the caller on bad text instead of returning a message.
    ''' </summary>
    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String
        Dim iTxStation As Integer = Integer.Parse(m_sPortTx)
        Dim localEndPoint As New Net.IPEndPoint(Net.IPAddress.Parse(sIP), 0)
        Try
            g_TcpClient = Nothing
            ' Must be read before the watchdog starts, because CheckConnect sleeps for this value.
            ' A non-numeric timeout box falls into the general Catch and returns its message.
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            ' The global has to hold the new client before thCheck starts, since CheckConnect
            ' takes its client from g_TcpClient.
            g_TcpClient = New Net.Sockets.TcpClient(localEndPoint)
            Dim thCheck As New Threading.Thread(AddressOf CheckConnect)
            thCheck.Start()
            ' Blocks until the connection succeeds, is refused, or the watchdog closes the client.
            g_TcpClient.Connect(sServerIP, iTxStation)
            ' False keeps Nagle's algorithm on, so small writes may be combined before sending.
            g_TcpClient.NoDelay = False
        Catch ex As Threading.ThreadAbortException
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As ArgumentOutOfRangeException
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As Net.Sockets.SocketException
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As Exception
            g_iDisconnectedCount = 10
            Return ex.Message
        End Try
        Return "OK"
    End Function

    ''' <summary>
    ''' Reads one value at &amp;HDF from station g_iStation, over TCP or RTU depending on _usingTcp,
    ''' and decides whether the alias write may go ahead. An empty reply and the reply "0001" each
    ''' call SettingForUpdateOK with a warning and return False. Any other reply, such as "0000",
    ''' returns True.
    ''' </summary>
    Private Function IsInitMode() As Boolean
        Dim sRtn As String
        If _usingTcp Then
            sRtn = Modbus03H_TCP(g_iStation, &HDF, 1, False)
        Else
            sRtn = Modbus03H_RTU(g_iStation, &HDF, 1, False)
        End If
        ' An empty reply counts as a failed read, and g_strErrMessage supplies the text shown for
        ' it.
        If sRtn = "" Then
            SettingForUpdateOK(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
            Return False
        ElseIf sRtn = "0001" Then
            ' This branch shows language string 0922 instead of g_strErrMessage, so the read
            ' itself succeeded.
            SettingForUpdateOK(LoadLangString("0922") & Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
            Return False
        Else
            Return True
        End If
    End Function

#End Region
    ''' <summary>
    ''' Passes the label's own text to the shell, so that text must be something Process.Start can
    ''' open, such as a URL.
    ''' </summary>
    Private Sub lnkToIP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkToIP.LinkClicked
        System.Diagnostics.Process.Start(lnkToIP.Text)
    End Sub

    ''' <summary>
    ''' Alias filter: accepts backspace, digits, space and ASCII letters, and empty If branches mean
    ''' allow. Anything else, for example '_' (95) or '-' (45), becomes Chr(0) and is dropped.
    ''' cmdUpdateAlias checks the same character set, so a change here must be matched there.
    ''' </summary>
    Private Sub txtDQ0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDQ0.KeyPress
        '只能输入字母, 数字,若是其他字符，则不输入
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            If (Asc(eventArgs.KeyChar) = 32) Then
                '允许空格输入
            Else
                ' Asc("A") to Asc("Z") covers 65 to 90 and Asc("a") to Asc("z") covers 97 to 122.
                ' Letters outside plain ASCII fall through to the reject branch.
                If (Asc(eventArgs.KeyChar) >= Asc("A") And Asc(eventArgs.KeyChar) <= Asc("Z")) Then
                ElseIf (Asc(eventArgs.KeyChar) >= Asc("a") And Asc(eventArgs.KeyChar) <= Asc("z")) Then
                Else
                    eventArgs.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same alias character rule as txtDQ0; keep the copies identical.
    ''' </summary>
    Private Sub txtDQ1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDQ1.KeyPress
        '只能输入字母, 数字,若是其他字符，则不输入
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            If (Asc(eventArgs.KeyChar) = 32) Then
                '允许空格输入
            Else
                If (Asc(eventArgs.KeyChar) >= Asc("A") And Asc(eventArgs.KeyChar) <= Asc("Z")) Then
                ElseIf (Asc(eventArgs.KeyChar) >= Asc("a") And Asc(eventArgs.KeyChar) <= Asc("z")) Then
                Else
                    eventArgs.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same alias character rule as txtDQ0.
    ''' </summary>
    Private Sub txtDQ2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDQ2.KeyPress
        '只能输入字母, 数字,若是其他字符，则不输入
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            If (Asc(eventArgs.KeyChar) = 32) Then
                '允许空格输入
            Else
                If (Asc(eventArgs.KeyChar) >= Asc("A") And Asc(eventArgs.KeyChar) <= Asc("Z")) Then
                ElseIf (Asc(eventArgs.KeyChar) >= Asc("a") And Asc(eventArgs.KeyChar) <= Asc("z")) Then
                Else
                    eventArgs.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same alias character rule as txtDQ0.
    ''' </summary>
    Private Sub txtDQ3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDQ3.KeyPress
        '只能输入字母, 数字,若是其他字符，则不输入
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            If (Asc(eventArgs.KeyChar) = 32) Then
                '允许空格输入
            Else
                If (Asc(eventArgs.KeyChar) >= Asc("A") And Asc(eventArgs.KeyChar) <= Asc("Z")) Then
                ElseIf (Asc(eventArgs.KeyChar) >= Asc("a") And Asc(eventArgs.KeyChar) <= Asc("z")) Then
                Else
                    eventArgs.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Input-alias filter, with the same character set as the DQ boxes and the check in
    ''' cmdUpdateAlias.
    ''' </summary>
    Private Sub txtDI0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDI0.KeyPress
        '只能输入字母, 数字,若是其他字符，则不输入
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            If (Asc(eventArgs.KeyChar) = 32) Then
                '允许空格输入
            Else
                If (Asc(eventArgs.KeyChar) >= Asc("A") And Asc(eventArgs.KeyChar) <= Asc("Z")) Then
                ElseIf (Asc(eventArgs.KeyChar) >= Asc("a") And Asc(eventArgs.KeyChar) <= Asc("z")) Then
                Else
                    eventArgs.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same alias character rule as txtDI0.
    ''' </summary>
    Private Sub txtDI1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDI1.KeyPress
        '只能输入字母, 数字,若是其他字符，则不输入
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            If (Asc(eventArgs.KeyChar) = 32) Then
                '允许空格输入
            Else
                If (Asc(eventArgs.KeyChar) >= Asc("A") And Asc(eventArgs.KeyChar) <= Asc("Z")) Then
                ElseIf (Asc(eventArgs.KeyChar) >= Asc("a") And Asc(eventArgs.KeyChar) <= Asc("z")) Then
                Else
                    eventArgs.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same alias character rule as txtDI0.
    ''' </summary>
    Private Sub txtDI2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDI2.KeyPress
        '只能输入字母, 数字,若是其他字符，则不输入
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            If (Asc(eventArgs.KeyChar) = 32) Then
                '允许空格输入
            Else
                If (Asc(eventArgs.KeyChar) >= Asc("A") And Asc(eventArgs.KeyChar) <= Asc("Z")) Then
                ElseIf (Asc(eventArgs.KeyChar) >= Asc("a") And Asc(eventArgs.KeyChar) <= Asc("z")) Then
                Else
                    eventArgs.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same alias character rule as txtDI0.
    ''' </summary>
    Private Sub txtDI3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDI3.KeyPress
        '只能输入字母, 数字,若是其他字符，则不输入
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            If (Asc(eventArgs.KeyChar) = 32) Then
                '允许空格输入
            Else
                If (Asc(eventArgs.KeyChar) >= Asc("A") And Asc(eventArgs.KeyChar) <= Asc("Z")) Then
                ElseIf (Asc(eventArgs.KeyChar) >= Asc("a") And Asc(eventArgs.KeyChar) <= Asc("z")) Then
                Else
                    eventArgs.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same alias character rule as txtDI0.
    ''' </summary>
    Private Sub txtDI4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDI4.KeyPress
        '只能输入字母, 数字,若是其他字符，则不输入
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            If (Asc(eventArgs.KeyChar) = 32) Then
                '允许空格输入
            Else
                If (Asc(eventArgs.KeyChar) >= Asc("A") And Asc(eventArgs.KeyChar) <= Asc("Z")) Then
                ElseIf (Asc(eventArgs.KeyChar) >= Asc("a") And Asc(eventArgs.KeyChar) <= Asc("z")) Then
                Else
                    eventArgs.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same alias character rule as txtDI0.
    ''' </summary>
    Private Sub txtDI5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDI5.KeyPress
        '只能输入字母, 数字,若是其他字符，则不输入
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            If (Asc(eventArgs.KeyChar) = 32) Then
                '允许空格输入
            Else
                If (Asc(eventArgs.KeyChar) >= Asc("A") And Asc(eventArgs.KeyChar) <= Asc("Z")) Then
                ElseIf (Asc(eventArgs.KeyChar) >= Asc("a") And Asc(eventArgs.KeyChar) <= Asc("z")) Then
                Else
                    eventArgs.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same alias character rule as txtDI0.
    ''' </summary>
    Private Sub txtDI6_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDI6.KeyPress
        '只能输入字母, 数字,若是其他字符，则不输入
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            If (Asc(eventArgs.KeyChar) = 32) Then
                '允许空格输入
            Else
                If (Asc(eventArgs.KeyChar) >= Asc("A") And Asc(eventArgs.KeyChar) <= Asc("Z")) Then
                ElseIf (Asc(eventArgs.KeyChar) >= Asc("a") And Asc(eventArgs.KeyChar) <= Asc("z")) Then
                Else
                    eventArgs.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same alias character rule as txtDI0.
    ''' </summary>
    Private Sub txtDI7_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDI7.KeyPress
        '只能输入字母, 数字,若是其他字符，则不输入
        If (Asc(eventArgs.KeyChar) = 8) Or (Asc(eventArgs.KeyChar) >= 48) And (Asc(eventArgs.KeyChar) <= 57) Then
        Else
            If (Asc(eventArgs.KeyChar) = 32) Then
                '允许空格输入
            Else
                If (Asc(eventArgs.KeyChar) >= Asc("A") And Asc(eventArgs.KeyChar) <= Asc("Z")) Then
                ElseIf (Asc(eventArgs.KeyChar) >= Asc("a") And Asc(eventArgs.KeyChar) <= Asc("z")) Then
                Else
                    eventArgs.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks every DO alias and then every DI alias, one character at a time, against the set the
    ''' KeyPress filters allow, and stops at the first bad box. That box gets focus, its whole text
    ''' is selected and language string 0076 is shown, with no device traffic. An empty alias passes
    ''' because its inner loop runs zero times.
    ''' </summary>
    Private Sub cmdUpdateAlias_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateAlias.Click
        Dim i As Integer
        Dim j As Integer
        Dim iLen As Integer
        For i = 0 To UBound(txtDOAlias)
            iLen = Len(txtDOAlias(i).Text)
            For j = 1 To iLen
                ' Example: "Pump 1" passes all six characters, while "Pump-1" stops at j = 5
                ' because '-' is 45. This recheck also catches text that reached a box without a
                ' KeyPress, such as a paste from the context menu.
                If (Asc(Mid(txtDOAlias(i).Text, j, 1)) = 8) Or (Asc(Mid(txtDOAlias(i).Text, j, 1)) >= 48) And (Asc(Mid(txtDOAlias(i).Text, j, 1)) <= 57) Then
                Else
                    If (Asc(Mid(txtDOAlias(i).Text, j, 1)) = 32) Then
                    ElseIf (Asc(Mid(txtDOAlias(i).Text, j, 1)) >= Asc("A") And Asc(Mid(txtDOAlias(i).Text, j, 1)) <= Asc("Z")) Then
                    ElseIf (Asc(Mid(txtDOAlias(i).Text, j, 1)) >= Asc("a") And Asc(Mid(txtDOAlias(i).Text, j, 1)) <= Asc("z")) Then
                    Else
                        txtDOAlias(i).Focus()
                        txtDOAlias(i).SelectionStart = 0
                        txtDOAlias(i).SelectionLength = Len(txtDOAlias(i).Text)
                        MsgBox(LoadLangString("0076") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                        Exit Sub
                    End If
                End If
            Next j
        Next i
        ' The DI boxes are checked only after every DO box has passed, so a bad DO alias is always
        ' reported first.
        For i = 0 To UBound(txtDIAlias)
            iLen = Len(txtDIAlias(i).Text)
            For j = 1 To iLen
                If (Asc(Mid(txtDIAlias(i).Text, j, 1)) = 8) Or (Asc(Mid(txtDIAlias(i).Text, j, 1)) >= 48) And (Asc(Mid(txtDIAlias(i).Text, j, 1)) <= 57) Then
                Else
                    If (Asc(Mid(txtDIAlias(i).Text, j, 1)) = 32) Then
                    ElseIf (Asc(Mid(txtDIAlias(i).Text, j, 1)) >= Asc("A") And Asc(Mid(txtDIAlias(i).Text, j, 1)) <= Asc("Z")) Then
                    ElseIf (Asc(Mid(txtDIAlias(i).Text, j, 1)) >= Asc("a") And Asc(Mid(txtDIAlias(i).Text, j, 1)) <= Asc("z")) Then
                    Else
                        txtDIAlias(i).Focus()
                        txtDIAlias(i).SelectionStart = 0
                        txtDIAlias(i).SelectionLength = Len(txtDIAlias(i).Text)
                        MsgBox(LoadLangString("0076") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                        Exit Sub
                    End If
                End If
            Next j
        Next i
        ' Order matters: the local check runs first, then CommandButtonPreHandle, then IsInitMode.
        ' A False from either call ends the handler before anything is written.
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        If Not IsInitMode() Then Exit Sub
        WriteData(&H447, 8, 1)
        ' Leaves a 10 ms gap between the two writes instead of sending them back to back.
        Threading.Thread.Sleep(10)
        WriteData(&H4E7, 4, 2)
        ' g_strErrMessage is tested once, after both writes, so this branch reflects what it holds
        ' after the second WriteData. "OK" leads to the success message, and anything else leads
        ' to SettingParams plus a box showing that text.
        If g_strErrMessage <> "OK" Then
            SettingParams(TimerSearch)
            MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ATC")
        Else
            SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
        End If
    End Sub

End Class
