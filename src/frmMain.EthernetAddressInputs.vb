' Opens the UDP sockets for a module and runs the four-box IPv4 address editor on the main form.
' ConnectUdpClient reads both port boxes and builds the receive endpoint. It then opens a send
' client toward the server IP and a receive client bound to the server port, and returns "OK" or a
' localized error text. Each octet box accepts only digits and backspace, clamps values above 255
' when focus leaves, and moves focus with the arrow keys at its edges. Every text change rebuilds
' the dotted server IP into the selected module entry, while DivideServerIP splits a stored IP
' back into the boxes.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Net
Imports System.Management
Imports System.IO.Ports
Imports System.Threading
Imports System.Net.Sockets
Imports System.Math

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '機能　　：udpClientのインスタンスを生成
    '引数　　：sIPは受信側エンドポイントのIP
    '　Ｉ　　：sServerIPはサーバー側（COM）のIP
    '戻り値　：成功する場合は、"OK"
    '　Ｏ　　：失敗する場合は、エラーメッセージ
    Private Function ConnectUdpClient(ByVal sIP As String, ByVal sServerIP As String) As String
        Dim iClientPort As Integer      'クライアント側ポート番号
        Dim iServerPort As Integer      'サーバー側ポート番号

        ' Both parses run before the Try, so an empty or non-numeric port box throws to the caller
        ' instead of producing the error message below.
        iClientPort = Integer.Parse(txtPortTx.Text)
        iServerPort = Integer.Parse(txtPortRx.Text)
        ' The receive endpoint pairs sIP with iServerPort, the same port the receive client binds
        ' to.
        g_ReceEndPoint = New IPEndPoint(IPAddress.Parse(sIP), iServerPort)

        ' Toolbar and tree stay disabled while sockets are created; Finally re-enables them, plus
        ' ToolbarSearch, on success and on every failure path.
        ToolStrip1.Enabled = False
        TreeView1.Enabled = False
        Try
            g_UdpSendClient = New UdpClient(sServerIP, iClientPort)
            Try
                ' If binding the receive port fails, the send client already opened is closed
                ' before rethrowing, so a failed connect leaves neither socket open.
                g_UdpReceClient = New UdpClient(iServerPort)
            Catch
                g_UdpSendClient.Close()
                Throw
            End Try
        Catch ex As ThreadAbortException
            ' All four handlers give the same result: localized string 1201 followed by the server
            ' IP, shown in lblMessage and returned, so callers can only tell success by comparing
            ' with "OK".
            lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            Return lblMessage.Text
        Catch ex As ArgumentOutOfRangeException
            lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            Return lblMessage.Text
        Catch ex As SocketException
            lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            Return lblMessage.Text
        Catch ex As Exception
            lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            Return lblMessage.Text
        Finally
            ToolStrip1.Enabled = True
            ToolbarSearch.Enabled = True
            TreeView1.Enabled = True
        End Try
        ' Reached only when both clients were created, so m_isUdpOpen is never set after a
        ' failure.
        m_isUdpOpen = True
        ConnectUdpClient = "OK"
    End Function

    'CheckBox値の違いや順番によってデータの書き換えを防止
    Private Sub chkModbusE0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkModbusE0.CheckedChanged
        ' Any attempt to uncheck is reverted, so this box always stays checked; the reassignment
        ' raises CheckedChanged again, which then sees True and stops.
        If sender.checked = False Then
            sender.checked = True
            Exit Sub
        End If

    End Sub

    Private Sub chkModbusE1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkModbusE1.CheckedChanged
        ' Mirror of the E0 handler: checking is reverted, so this box always stays unchecked.
        If sender.checked = True Then
            sender.checked = False

            Exit Sub

        End If

    End Sub

    Private Sub txtIP1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP1.TextChanged
        m_sServerIP = txtIP1.Text & "." & txtIP2.Text & "." & txtIP3.Text & "." & txtIP4.Text
        g_arrCOMModule(g_iModuleIndex).sServerIP = m_sServerIP
    End Sub

    Private Sub txtIP2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP2.TextChanged
        m_sServerIP = txtIP1.Text & "." & txtIP2.Text & "." & txtIP3.Text & "." & txtIP4.Text
        g_arrCOMModule(g_iModuleIndex).sServerIP = m_sServerIP
    End Sub

    Private Sub txtIP3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP3.TextChanged
        m_sServerIP = txtIP1.Text & "." & txtIP2.Text & "." & txtIP3.Text & "." & txtIP4.Text
        g_arrCOMModule(g_iModuleIndex).sServerIP = m_sServerIP
    End Sub

    Private Sub txtIP4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIP4.TextChanged
        m_sServerIP = txtIP1.Text & "." & txtIP2.Text & "." & txtIP3.Text & "." & txtIP4.Text
        g_arrCOMModule(g_iModuleIndex).sServerIP = m_sServerIP
    End Sub

    Private Sub txtIP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown
        'カーソルが端にある場合、矢印キーでフォーカス移動

        If e.KeyCode = Keys.Right Then
            ' Right arrow jumps only when the caret is after the last character; the next box gets
            ' its caret at the start. The first box has no Left handling.
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP2.Focus()
                txtIP2.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtIP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyDown

        'カーソルが端にある場合、矢印キーでフォーカス移動
        If e.KeyCode = Keys.Left Then
            ' Left at position 0 moves to the previous box with the caret at its end, so the
            ' arrows cross the four boxes like one field.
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

        'カーソルが端にある場合、矢印キーでフォーカス移動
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

    Private Sub txtIP4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP4.KeyDown

        'カーソルが端にある場合、矢印キーでフォーカス移動
        If e.KeyCode = Keys.Left Then
            ' The last box handles only Left, since there is no box after it.
            If sender.SelectionStart = 0 Then
                txtIP3.Focus()
                txtIP3.SelectionStart = Len(txtIP3.Text)
            End If
        End If
    End Sub

    Private Sub txtIP1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP1.KeyPress

        ' Only backspace (8) and the digits '0' to '9' (48 to 57) pass; any other key, including
        ' '.', is replaced by ChrW(0), which discards it.
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtIP2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP2.KeyPress

        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub
    Private Sub txtIP3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP3.KeyPress

        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub
    Private Sub txtIP4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP4.KeyPress

        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtIP1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP1.Leave
        ' Val reads the digits, so "300" becomes "255"; changing Text fires TextChanged, which
        ' stores the clamped address.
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

    'サーバー側（COM）のIPからＩＰ１～４の要素を分離
    Private Sub DivideServerIP()
        Dim arrIP() As String

        If m_sServerIP = "" Then
            txtIP1.Text = ""
            txtIP2.Text = ""
            txtIP3.Text = ""
            txtIP4.Text = ""
            Exit Sub
        Else
            ' Split must yield at least four parts, or the missing index throws. Each assignment
            ' fires TextChanged, which rebuilds the module's IP from a mix of old and new octets
            ' until the fourth box is set. m_flgExitIP is raised during the fill, but the handlers
            ' in this file do not read it.
            arrIP = Split(m_sServerIP, ".")
            m_flgExitIP = True
            txtIP1.Text = arrIP(0)
            txtIP2.Text = arrIP(1)
            txtIP3.Text = arrIP(2)
            txtIP4.Text = arrIP(3)
            m_flgExitIP = False
        End If
    End Sub


End Class
