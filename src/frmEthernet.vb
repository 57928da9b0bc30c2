''' <summary>
''' Lets the user edit the Ethernet connection settings of the current module, keeping shared
''' globals (g_strConnectType, g_strClientType, g_iTimeout, g_sServerIP, g_iDisconnectedLimit) and
''' the g_arrCOMModule entry at g_iModuleIndex in step with the controls. Load sets the localized
''' captions and then sets m_flgLoaded; handlers that test this flag do nothing until Load has
''' finished. Numeric boxes accept only digits and Backspace on KeyPress, then normalize and clamp
''' their value with Val when focus leaves. The connection combo box decides which port and timeout
''' boxes are enabled and how they are labelled. The four IP octet boxes rebuild the dotted address
''' on every change and move focus between each other like a single field.
''' </summary>
Public Class frmEthernet
    ''' <summary>
    ''' Filled from the language table when the form instance is created, before Load runs; both
    ''' port labels show it in the two RTU modes.
    ''' </summary>
    Dim m_txtPort As String = LoadLangString("1204")
    ''' <summary>
    ''' Stays False until the last step of Load; Resize, the combo TextChanged, both station
    ''' TextChanged handlers and chkModbusE0 return at once while it is False.
    ''' </summary>
    Dim m_flgLoaded As Boolean = False

    Private Sub frmEthernet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------------------------------------------------
        'Purpose: Control the Ethernet form at load time
        '-----------------------------------------------------------------
        Me.MdiParent = frmMainMDI
        ' Fixed offset of the background picture; Resize later keeps the picture 8 pixels smaller
        ' than the form in each direction.
        picEthernet.Location = New Point(3, 5)

        ' Group captions get one space on each side so the text does not touch the group border.
        grpEthernet0.Text = " " & LoadLangString("0060") & " "
        grpEthernet2.Text = " " & LoadLangString("0051") & " "

        Label14.Text = LoadLangString("0055")
        Label13.Text = LoadLangString("0056")
        grpEthernet3.Text = " " & LoadLangString("1202") & " "
        lblIP.Text = LoadLangString("1203")
        lblTimeoutConnect.Text = LoadLangString("1205")
        grpEthernet4.Text = " " & LoadLangString("0053") & " "

        ' The form starts out assuming Modbus TCP/IP whatever the combo shows; g_strClientType is
        ' not set here and only changes when the combo text changes.
        g_strConnectType = "Modbus TCP/IP"
        ' Reads the timeout box as it stands at load, so an empty box gives 0; the minimum of 100
        ' is applied only when that box loses focus.
        g_iTimeout = Val(txtTimeoutEthernet.Text)
        ' Set last so that gated handlers fired while captions and values are being assigned above
        ' do not act on half-set state.
        m_flgLoaded = True
    End Sub

    Private Sub frmEthernet_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        '-----------------------------------------------------------------
        'Purpose: Control the Ethernet form at Resize time
        '-----------------------------------------------------------------
        If m_flgLoaded = False Then Return

        ' Skipped before load, so picEthernet keeps its designer size until the form is first
        ' resized after Load.
        picEthernet.Height = Me.Height - 8
        picEthernet.Width = Me.Width - 8
    End Sub

    Private Sub cboConnection_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboConnection.TextChanged
        '-----------------------------------------------------------------
        'Purpose: Change Connect type
        '-----------------------------------------------------------------
        If m_flgLoaded = False Then Return

        ' From here, any runtime error in a statement is skipped and execution goes on with the
        ' next statement, so the label and global updates still run even if the module array write
        ' fails.
        On Error Resume Next
        ' Stored before the branches, so text that matches none of the four modes is still saved
        ' to the module while the rest of the form is left unchanged.
        g_arrCOMModule(g_iModuleIndex).sConnection = cboConnection.Text
        ' Each mode sets the same group of things: Rx port enabled only for UDP variants, connect
        ' timeout enabled only for TCP variants, a client type code, the connect type, the list
        ' index and a disconnect limit.
        If cboConnection.Text = "Modbus TCP/IP" Then
            lblTx.Visible = False
            lblRx.Visible = False
            txtPortRx.Enabled = False
            lblPortTx.Text = "Local Port"
            lblPortRx.Text = "Remote Port"
            txtTimeoutConnect.Enabled = True

            g_strClientType = "TCP"
            g_strConnectType = "Modbus TCP/IP"

            ' The index relies on the list items being in the order TCP/IP, UDP/IP, RTU over
            ' TCP/IP, RTU over UDP/IP.
            cboConnection.SelectedIndex = 0
            ' TCP modes use a disconnect limit of 2; both UDP modes use 3.
            g_iDisconnectedLimit = 2
        ElseIf cboConnection.Text = "Modbus UDP/IP" Then
            lblTx.Visible = False
            lblRx.Visible = False
            txtPortRx.Enabled = True
            lblPortTx.Text = "Local Port"
            lblPortRx.Text = "Remote Port"
            txtTimeoutConnect.Enabled = False

            g_strClientType = "UDP"
            g_strConnectType = "Modbus UDP/IP"

            cboConnection.SelectedIndex = 1
            g_iDisconnectedLimit = 3
        ElseIf cboConnection.Text = "Modbus RTU Over TCP/IP" Then
            lblTx.Visible = True
            lblRx.Visible = True
            ' With RTU over TCP only the first port box is enabled, so it serves both directions;
            ' RTU over UDP below enables the Rx box and labels this one Tx alone.
            lblTx.Text = "Tx/Rx"
            txtPortRx.Enabled = False
            lblPortTx.Text = m_txtPort
            lblPortRx.Text = m_txtPort
            txtTimeoutConnect.Enabled = True

            g_strClientType = "TCP_RTU"
            g_strConnectType = "Modbus RTU Over TCP/IP"

            cboConnection.SelectedIndex = 2
            g_iDisconnectedLimit = 2
        ElseIf cboConnection.Text = "Modbus RTU Over UDP/IP" Then
            lblTx.Visible = True
            lblRx.Visible = True
            lblTx.Text = "Tx"
            txtPortRx.Enabled = True
            lblPortTx.Text = m_txtPort
            lblPortRx.Text = m_txtPort
            txtTimeoutConnect.Enabled = False

            g_strClientType = "UDP_RTU"
            g_strConnectType = "Modbus RTU Over UDP/IP"

            cboConnection.SelectedIndex = 3
            g_iDisconnectedLimit = 3
        End If
    End Sub

    ''' <summary>
    ''' Every key is replaced by Chr(0), the same way the digit filters below drop keys, so the mode
    ''' can only be changed by picking from the list.
    ''' </summary>
    Private Sub cboConnection_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboConnection.KeyPress
        '-----------------------------------------------------------------
        'Purpose: disable the InputBox
        '-----------------------------------------------------------------
        e.KeyChar = Chr(0)
    End Sub

    Private Sub txtStationE0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStationE0.TextChanged
        '-----------------------------------------------------------------
        'Purpose: Display the Ethernet station 0 ID to Hex value at real time
        '-----------------------------------------------------------------
        If Not m_flgLoaded Then Return

        Dim strTemp As String

        ' Val drops non-digits and leading zeros, and Trim turns the number back into a string.
        ' Examples: "26" gives "1A"; "5" gives "5", which is padded to "05". While typing, a value
        ' above 255 such as 300 gives "12C", which is shown as it is. The clamp on LostFocus later
        ' brings it back to FF.
        strTemp = Trim(Val(txtStationE0.Text))
        strTemp = Hex(strTemp)
        strTemp = IIf(Len(strTemp) >= 2, strTemp, "0" & strTemp)
        lblHexE0.Text = "(Hex : " & strTemp & ")"
    End Sub

    ''' <summary>
    ''' Asc 8 is Backspace and 48 to 57 are the characters 0 to 9; any other key is replaced by
    ''' Chr(0) and not entered.
    ''' </summary>
    Private Sub txtStationE0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStationE0.KeyPress
        '-----------------------------------------------------------------
        'Purpose: User only can enter Number and "Backspace" no other keys
        '-----------------------------------------------------------------
        If (Asc(e.KeyChar) <> 8) AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Not gated by m_flgLoaded. An empty box becomes 1 and anything over 255 becomes 255;
    ''' otherwise the text is rewritten in its Val form, e.g. "007" becomes "7". A typed 0 stays 0,
    ''' since only an empty box is raised.
    ''' </summary>
    Public Sub txtStationE0_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStationE0.LostFocus
        '-----------------------------------------------------------------
        'Purpose: Check the Station 0 boundary when focus is out of TextBox
        '-----------------------------------------------------------------
        Dim strTemp As String

        strTemp = Trim(Val(txtStationE0.Text))
        If Len(Trim(txtStationE0.Text)) = 0 Then
            txtStationE0.Text = "1"
            strTemp = "1"
        ElseIf Val(strTemp) > 255 Then
            ' The integer 255 is converted to the string "255" by assignment; strTemp gets the
            ' same string for the Hex step.
            txtStationE0.Text = 255
            strTemp = 255
        Else
            txtStationE0.Text = strTemp
        End If

        strTemp = Hex(strTemp)
        ' After the clamp the value is at most 255, so Hex gives one or two digits and this
        ' equality test pads the same way as the >= 2 test in TextChanged; e.g. 255 gives "FF" and
        ' 0 gives "00".
        strTemp = IIf(Len(strTemp) = 2, strTemp, "0" & strTemp)
        lblHexE0.Text = "(Hex : " & strTemp & ")"
    End Sub

    ''' <summary>
    ''' Same steps as station 0, applied to txtStationE1 and shown in lblHexE1.
    ''' </summary>
    Private Sub txtStationE1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStationE1.TextChanged
        '-----------------------------------------------------------------
        'Purpose: Display the Ethernet station 1 ID to Hex value at real time
        '-----------------------------------------------------------------
        If Not m_flgLoaded Then Return

        Dim strTemp As String

        strTemp = Trim(Val(txtStationE1.Text))
        strTemp = Hex(strTemp)
        strTemp = IIf(Len(strTemp) >= 2, strTemp, "0" & strTemp)
        lblHexE1.Text = "(Hex : " & strTemp & ")"
    End Sub

    Private Sub txtStationE1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStationE1.KeyPress
        '-----------------------------------------------------------------
        'Purpose: User only can enter Number and "BackSpace" no other keys
        '-----------------------------------------------------------------
        If (Asc(e.KeyChar) <> 8) AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Same clamp as station 0: empty becomes 1, over 255 becomes 255, otherwise the Val form; e.g.
    ''' "300" becomes "255" and shows "(Hex : FF)".
    ''' </summary>
    Public Sub txtStationE1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStationE1.LostFocus
        '-----------------------------------------------------------------
        'Purpose: Check the Station 1 boundary when focus is out of TextBox
        '-----------------------------------------------------------------
        Dim strTemp As String

        strTemp = Trim(Val(txtStationE1.Text))
        If Len(Trim(txtStationE1.Text)) = 0 Then
            txtStationE1.Text = "1"
            strTemp = "1"
        ElseIf Val(strTemp) > 255 Then
            txtStationE1.Text = 255
            strTemp = 255
        Else
            txtStationE1.Text = strTemp
        End If

        strTemp = Hex(strTemp)
        strTemp = IIf(Len(strTemp) = 2, strTemp, "0" & strTemp)
        lblHexE1.Text = "(Hex : " & strTemp & ")"
    End Sub

    Private Sub txtTimeoutEthernet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutEthernet.KeyPress
        '-----------------------------------------------------------------
        'Purpose: User only can enter Number and "BackSpace" no other keys
        '-----------------------------------------------------------------
        If (Asc(e.KeyChar) <> 8) AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Normalizes the text first, e.g. "0150" becomes "150", then raises anything below 100 to 100,
    ''' e.g. "40" or an empty box becomes "100"; there is no upper limit. g_iTimeout is updated only
    ''' here and in Load.
    ''' </summary>
    Private Sub txtTimeoutEthernet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutEthernet.LostFocus
        '-----------------------------------------------------------------
        'Purpose: Check the Timeout value of Ethernet connection
        '-----------------------------------------------------------------
        txtTimeoutEthernet.Text = Val(txtTimeoutEthernet.Text)
        ' sender is used late-bound; it is txtTimeoutEthernet, so this reads the value just
        ' normalized above.
        If Val(sender.Text) < 100 Then
            sender.Text = 100
        End If

        g_iTimeout = Val(txtTimeoutEthernet.Text)
    End Sub

    Private Sub txtPortTx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPortTx.KeyPress
        '-----------------------------------------------------------------
        'Purpose: User only can enter Number and "BackSpace" no other keys
        '-----------------------------------------------------------------
        If (Asc(e.KeyChar) <> 8) AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Empty becomes 0, over 65535 becomes 65535, then the Val form is kept; e.g. "070000" gives
    ''' Val 70000 and becomes "65535", and "0080" becomes "80". The result is stored in the current
    ''' module's iPortTx.
    ''' </summary>
    Private Sub txtPortTx_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPortTx.LostFocus
        '-----------------------------------------------------------------
        'Purpose: Check the TX port value when focus is out
        '-----------------------------------------------------------------
        If sender.Text = "" Then
            sender.Text = 0
        End If
        If Val(sender.Text) > 65535 Then
            sender.Text = "65535"
        End If

        sender.Text = Val(sender.Text)
        g_arrCOMModule(g_iModuleIndex).iPortTx = sender.Text
    End Sub

    Private Sub txtPortRx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPortRx.KeyPress
        '-----------------------------------------------------------------
        'Purpose: User only can enter Number and "BackSpace" no other keys
        '-----------------------------------------------------------------
        If (Asc(e.KeyChar) <> 8) AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Same clamp as the Tx port, for values from 0 to 65535, stored in the current module's
    ''' iPortRx.
    ''' </summary>
    Private Sub txtPortRx_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPortRx.LostFocus
        '-----------------------------------------------------------------
        'Purpose: Check the Rx port value when focus is out
        '-----------------------------------------------------------------
        If sender.Text = "" Then
            sender.Text = 0
        End If
        If Val(sender.Text) > 65535 Then
            sender.Text = "65535"
        End If

        sender.Text = Val(sender.Text)
        g_arrCOMModule(g_iModuleIndex).iPortRx = sender.Text
    End Sub

    Private Sub txtTimeoutConnect_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutConnect.KeyPress
        '-----------------------------------------------------------------
        'Purpose: User only can enter Number and "BackSpace" no other keys
        '-----------------------------------------------------------------
        If (Asc(e.KeyChar) <> 8) AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Normalizes and raises anything below 500 to 500, e.g. an empty box gives "0" and then "500".
    ''' The handler stores the value nowhere but the text box.
    ''' </summary>
    Private Sub txtTimeoutConnect_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutConnect.LostFocus
        '-----------------------------------------------------------------
        'Purpose: Check the Connect Timeout value
        '-----------------------------------------------------------------
        sender.Text = Val(sender.Text)
        If Val(sender.Text) < 500 Then
            sender.Text = 500
        End If
    End Sub

    ''' <summary>
    ''' Once loaded, clearing this box sets it back at once, so it stays checked. Setting Checked
    ''' raises CheckedChanged again, but the second call finds it checked and stops.
    ''' </summary>
    Private Sub chkModbusE0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkModbusE0.CheckedChanged
        '-----------------------------------------------------------------
        'Purpose: Make sure the checked position and control the check event type: ASCII or None (default)
        '-----------------------------------------------------------------
        If m_flgLoaded = False Then Return

        If sender.checked = False Then
            sender.checked = True
        End If
    End Sub

    ''' <summary>
    ''' Not gated by m_flgLoaded: checking this box clears it at once, so it always stays unchecked;
    ''' the nested CheckedChanged finds it clear and stops.
    ''' </summary>
    Private Sub chkModbusE1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkModbusE1.CheckedChanged
        '-----------------------------------------------------------------
        'Purpose: Make sure the checked position and control the check event type: ASCII or None (default)
        '-----------------------------------------------------------------
        If sender.checked = True Then
            sender.checked = False
        End If
    End Sub

    ''' <summary>
    ''' The IP handlers do not check m_flgLoaded. Every change rebuilds the address from all four
    ''' boxes, so empty boxes give e.g. "192.168.." and no range check applies here; a third digit
    ''' moves focus to the next octet.
    ''' </summary>
    Private Sub txtIP1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP1.TextChanged
        g_sServerIP = txtIP1.Text & "." & _
                      txtIP2.Text & "." & _
                      txtIP3.Text & "." & _
                      txtIP4.Text
        ' g_sServerIP and the current module's sServerIP always receive the same string.
        g_arrCOMModule(g_iModuleIndex).sServerIP = g_sServerIP

        If Len(sender.Text) = 3 Then
            txtIP2.Focus()
        End If
    End Sub

    Private Sub txtIP2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP2.TextChanged
        g_sServerIP = txtIP1.Text & "." & _
                      txtIP2.Text & "." & _
                      txtIP3.Text & "." & _
                      txtIP4.Text
        g_arrCOMModule(g_iModuleIndex).sServerIP = g_sServerIP

        If Len(sender.Text) = 3 Then
            txtIP3.Focus()
        End If
    End Sub

    Private Sub txtIP3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP3.TextChanged
        g_sServerIP = txtIP1.Text & "." & _
                      txtIP2.Text & "." & _
                      txtIP3.Text & "." & _
                      txtIP4.Text
        g_arrCOMModule(g_iModuleIndex).sServerIP = g_sServerIP

        If Len(sender.Text) = 3 Then
            txtIP4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The last octet has no auto-advance. The Leave handlers' cap to 255 changes Text, which fires
    ''' these handlers again, so the stored address follows the capped value.
    ''' </summary>
    Private Sub txtIP4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP4.TextChanged
        g_sServerIP = txtIP1.Text & "." & _
                      txtIP2.Text & "." & _
                      txtIP3.Text & "." & _
                      txtIP4.Text
        g_arrCOMModule(g_iModuleIndex).sServerIP = g_sServerIP
    End Sub

    ''' <summary>
    ''' The Right arrow at the end of the text jumps to the start of the next octet; the first box
    ''' has no Left handling.
    ''' </summary>
    Private Sub txtIP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP2.Focus()
                txtIP2.SelectionStart = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Left arrow at the caret start jumps to the end of the previous octet, and the Right
    ''' arrow at the end jumps to the start of the next, so arrows move across the four boxes as one
    ''' field.
    ''' </summary>
    Private Sub txtIP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP1.Focus()
                txtIP1.SelectionStart = Len(txtIP1.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP3.Focus()
                txtIP3.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtIP3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP3.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP2.Focus()
                txtIP2.SelectionStart = Len(txtIP2.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP4.Focus()
                txtIP4.SelectionStart = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' The last box handles only the Left arrow, as there is no octet after it.
    ''' </summary>
    Private Sub txtIP4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP4.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP3.Focus()
                txtIP3.SelectionStart = Len(txtIP3.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same digit and Backspace filter as the other numeric boxes; Val in the other handlers still
    ''' copes with text that gets in some other way.
    ''' </summary>
    Private Sub txtIP1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP1.KeyPress
        '-----------------------------------------------------------------
        'Purpose: User only can enter Number and "BackSpace" no other keys
        '-----------------------------------------------------------------
        If (Asc(e.KeyChar) <> 8) AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtIP2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP2.KeyPress
        '-----------------------------------------------------------------
        'Purpose: User only can enter Number and "BackSpace" no other keys
        '-----------------------------------------------------------------
        If (Asc(e.KeyChar) <> 8) AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtIP3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP3.KeyPress
        '-----------------------------------------------------------------
        'Purpose: User only can enter Number and "BackSpace" no other keys
        '-----------------------------------------------------------------
        If (Asc(e.KeyChar) <> 8) AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtIP4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP4.KeyPress
        '-----------------------------------------------------------------
        'Purpose: User only can enter Number and "BackSpace" no other keys
        '-----------------------------------------------------------------
        If (Asc(e.KeyChar) <> 8) AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Only an upper cap: "300" becomes "255", while an empty octet stays empty and keeps an empty
    ''' part in the address.
    ''' </summary>
    Private Sub txtIP1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP1.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub

    Private Sub txtIP2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP2.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub

    Private Sub txtIP3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP3.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub

    Private Sub txtIP4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP4.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub

    ''' <summary>
    ''' Blocks whichever thread calls it for g_iConnectTimeout milliseconds, then closes g_TcpClient
    ''' if it has not connected by then.
    ''' </summary>
    Private Sub CheckConnect()
        '-----------------------------------------------------------------
        'Purpose: Check Sock is connected to Device or not
        'Date: 17/04/2009
        '-----------------------------------------------------------------
        Threading.Thread.Sleep(g_iConnectTimeout)

        ' Errors in the check or the close, such as g_TcpClient being Nothing, are skipped.
        On Error Resume Next
        If g_TcpClient.Connected = False Then
            g_TcpClient.Close()
        End If
    End Sub

    ''' <summary>
    ''' Hands the first three octets and the selected node's text to frmSearchIP; the fourth octet
    ''' is not passed.
    ''' </summary>
    Private Sub cmdSearchIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearchIP.Click
        frmMainMDI.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor
        frmSearchIP.FirstIpPart = txtIP1.Text
        frmSearchIP.SecondIpPart = txtIP2.Text
        frmSearchIP.ThirdIpPart = txtIP3.Text
        frmSearchIP.f_sSelectedNodeIP = g_SelectedNode.Text
        ' ShowDialog blocks until the search form closes, so the wait cursors set above stay on
        ' both forms for as long as it is open.
        frmSearchIP.ShowDialog()
        frmMainMDI.Cursor = Cursors.Default
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Any click on the background picture, which fills the form after Resize, sets g_sGartatiaKey
    ''' to an empty string.
    ''' </summary>
    Private Sub picEthernet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEthernet.Click
        '-----------------------------------------------------------------
        'Purpose: Clear BarCode Editing MODE
        '-----------------------------------------------------------------
        g_sGartatiaKey = ""
    End Sub
End Class
