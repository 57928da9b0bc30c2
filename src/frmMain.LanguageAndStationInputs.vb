' Gives the main form its language handling, its station and network input checks, a launcher for
' the analog info window and a TCP connect routine. HandleLanguage reads a language code from row
' '0000' of the MultiLanguage table and fills g_arrLang; the three language menu handlers only
' write a new code into that same cell, so a switch takes effect the next time HandleLanguage
' runs. The text boxes share one pattern: KeyPress filters keys, TextChanged previews hex, and
' LostFocus clamps and stores the value. ConnectTcpClient starts CheckConnect on a second thread,
' which closes g_TcpClient if the connect timeout passes first.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.IO.Ports.SerialPort
Imports System.Text
Imports System.Threading
Imports System.Net
Imports System.Net.IPAddress
Imports System.Net.Sockets
Imports System.Math
Imports System.Globalization.UnicodeCategory

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the analog database, then shows frmAnalogInfo with this form's protocol, baud rate,
    ''' station, settings and module type. While that window is open, the display and search timers,
    ''' the module tab, the AO and DO groups, the tree, refresh and both analog info buttons stay
    ''' disabled; nothing in this method enables them again.
    ''' </summary>
    Private Sub cmdAnaloInfoClick()
        Dim l_sProviderSource As String
        Dim l_sMsg(4) As String

        ' A port value of 99 ends the click with no message and nothing changed.
        If g_iCOMPort = 99 Then Exit Sub
        ' Any error text other than "OK" shows the wait cursor for one second, then the localized
        ' warning, then restores the default cursor.
        If g_strErrMessage <> "OK" Then
            Me.Cursor = Cursors.WaitCursor
            Threading.Thread.Sleep(1000)
            MsgBox(LoadLangString("9035") & Space(6), vbExclamation + vbOKOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Uses the Jet 4.0 OLE DB provider, and the database file must sit in the application's
        ' startup folder.
        l_sProviderSource = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\ARAnalog.mdb"
        Try
            g_cnAnalog = New System.Data.OleDb.OleDbConnection(l_sProviderSource)
            g_cnAnalog.Open()
        Catch ex As Exception
            ' The message is the localized text, a space, the full path of the database and six
            ' spaces of padding. Since nothing has been disabled yet, leaving here keeps the whole
            ' form usable.
            l_sMsg(0) = LoadLangString("9002") : l_sMsg(1) = " " : l_sMsg(2) = Application.StartupPath : l_sMsg(3) = "\ARAnalog.mdb" : l_sMsg(4) = Space(6)
            MsgBox(Join(l_sMsg, ""), vbOKOnly + vbCritical, "Fabrikam")
            Exit Sub
        End Try
        frmAnalogInfo.f_sDatabaseFile = Application.StartupPath + "\ARAnalog.mdb"


        Me.Cursor = Cursors.WaitCursor
        Me.TreeView1.Enabled = False
        TimerDisplay.Enabled = False : TimerSearch.Enabled = False : SSTabModule.Enabled = False : grpAO.Enabled = False : grpDO.Enabled = False
        g_flgRedo = True ' 再次執行的時候，表示是從 frmAnalogInfo 要求

        ' These values go into the fields of frmAnalogInfo's default instance before Show is
        ' called, so they are already set when that window appears.
        frmAnalogInfo.f_sProtocol = Me.m_sProtocol
        frmAnalogInfo.f_iBaudRate = Me.m_iBaudRate
        frmAnalogInfo.f_iStation = Me.m_iStation
        frmAnalogInfo.f_sSettings = Me.m_sSettings
        frmAnalogInfo.f_sModuleType = Me.m_sModuleType

        'Toolbar and Menu
        MenuItemRefresh.Enabled = False
        ToolbarRefresh.Enabled = False
        cmdAnaloInfo.Enabled = False : cmdAnaloInfo2.Enabled = False

        '管理畫面
        f_flgFormDBControllerIsOpen = True

        frmAnalogInfo.f_sDatabaseFile = Application.StartupPath + "\ARAnalog.mdb"
        ' Show is modeless, so this method returns while the analog window stays open.
        frmAnalogInfo.Show()
        Me.Cursor = Cursors.Default
    End Sub

    'UPGRADE_WARNING: 事件 TimerMsgLog.Tick 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub TimerMsgLog_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMsgLog.Tick
        Dim strErr As String
        Dim l_lngLength As Long

        ' The header is the OS name, its service pack and the CPU name, each followed by a line
        ' break, then a dashed separator.
        strErr = My.Computer.Info.OSFullName & vbCrLf
        strErr = strErr & Environment.OSVersion.ServicePack.ToString & vbCrLf
        ' GetValue returns Nothing when the registry value is absent, and Trim turns that into an
        ' empty string, so the CPU line is then just blank.
        strErr = strErr & Trim(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\HARDWARE\DESCRIPTION\System\CentralProcessor\0", "ProcessorNameString", Nothing)) & vbCrLf
        strErr = strErr & "---------------------------------------------------------------------" & vbCrLf
        ' Only a log longer than 10000 bytes is replaced by the header: a 10001-byte file shrinks
        ' to the header, while a 10000-byte file is left alone. Append is False, so the old
        ' contents are lost.
        Try
            l_lngLength = FileLen(Application.StartupPath & "\ErrMsg.log")
            If l_lngLength > 10000 Then
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", strErr, False, System.Text.Encoding.Default)
            End If
        Catch ex As Exception
            ' FileLen throws when the log does not exist, so this branch creates a new log that
            ' holds only the header.
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ErrMsg.log", strErr, False, System.Text.Encoding.Default)
        End Try
    End Sub

    ''' <summary>
    ''' Needs m_CnLanguage to be open. The English column of row '0000' holds the current language
    ''' code rather than a translation. Any code other than "TChi" or "SChi" falls back to English,
    ''' rewrites f_sLanguage to "Eng" and checks the English menu item.
    ''' </summary>
    Private Sub HandleLanguage()
        Dim sSQL As String
        Dim LangCommand As System.Data.OleDb.OleDbCommand
        Dim LangReader As System.Data.OleDb.OleDbDataReader

        sSQL = "Select index, English From MultiLanguage Where Index='0000'"

        LangCommand = New System.Data.OleDb.OleDbCommand(sSQL, m_CnLanguage)
        LangReader = LangCommand.ExecuteReader()
        ' The result of Read is not tested, so row '0000' must exist, or reading the column below
        ' throws.
        LangReader.Read()
        f_sLanguage = Convert.ToString(LangReader("English"))
        LangReader.Close()


        If f_sLanguage = "TChi" Then
            ' The column is aliased to the language code, so the loop below can read it by the
            ' same name held in f_sLanguage.
            sSQL = "Select index, [Traditional Chinese] as TChi From MultiLanguage Order By index"
            Me.MenuItemEng.Checked = False
            Me.MenuItemCHS.Checked = False
            Me.MenuItemCHT.Checked = True
        ElseIf f_sLanguage = "SChi" Then
            sSQL = "Select index, [Simplified Chinese] as SChi From MultiLanguage Order By index"
            Me.MenuItemEng.Checked = False
            Me.MenuItemCHS.Checked = True
            Me.MenuItemCHT.Checked = False
        Else
            f_sLanguage = "Eng"
            sSQL = "Select index, English From MultiLanguage Order By index"
            Me.MenuItemEng.Checked = True
            Me.MenuItemCHS.Checked = False
            Me.MenuItemCHT.Checked = False
        End If

        LangCommand = New System.Data.OleDb.OleDbCommand(sSQL, m_CnLanguage)
        LangReader = LangCommand.ExecuteReader()
        ' The array grows by one element per row, so rows '0000', '0005' and '1201' end up in
        ' g_arrLang(0) to g_arrLang(2), in index order. If the query returns no rows, g_arrLang is
        ' left untouched.
        Dim i As Integer = -1
        While LangReader.Read()
            i = i + 1
            ReDim Preserve g_arrLang(i)
            g_arrLang(i).sIndex = LangReader("index")
            If f_sLanguage = "TChi" Then
                ' A DBNull translation leaves sLang as it was for that entry, while sIndex is
                ' still set.
                If Not IsDBNull(LangReader("TChi")) Then
                    g_arrLang(i).sLang = LangReader("TChi")
                End If
            ElseIf f_sLanguage = "SChi" Then
                If Not IsDBNull(LangReader("SChi")) Then
                    g_arrLang(i).sLang = LangReader("SChi")
                End If
            Else
                If Not IsDBNull(LangReader("English")) Then
                    g_arrLang(i).sLang = LangReader("English")
                End If
            End If
        End While
        LangReader.Close()
        LangReader = Nothing
    End Sub

    'UPGRADE_WARNING: 事件 MenuItemEng.Click 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub MenuItemEng_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemEng.Click
        Dim sSQL As String
        Dim LangCommand As System.Data.OleDb.OleDbCommand
        Dim i As Integer

        ' The check mark acts as a guard, so clicking the language that is already active does
        ' nothing.
        If MenuItemEng.Checked Then Exit Sub
        ' This writes the code into the same cell HandleLanguage reads. g_arrLang is not reloaded
        ' here, so message 0005 still appears in the current language.
        sSQL = "Update MultiLanguage Set English = 'Eng' Where Index = '0000'"
        LangCommand = New System.Data.OleDb.OleDbCommand(sSQL, m_CnLanguage)
        Try
            i = LangCommand.ExecuteNonQuery()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "Fabrikam")
            Exit Sub
        End Try
        MsgBox(LoadLangString("0005") & Space(8), MsgBoxStyle.Information, "Fabrikam")

        MenuItemEng.Checked = True
        MenuItemCHS.Checked = False
        MenuItemCHT.Checked = False
    End Sub

    'UPGRADE_WARNING: 事件 MenuItemCHS.Click 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub MenuItemCHS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCHS.Click
        Dim sSQL As String
        Dim LangCommand As System.Data.OleDb.OleDbCommand
        Dim i As Integer

        If MenuItemCHS.Checked Then Exit Sub
        ' Works like the English item, but stores "SChi".
        sSQL = "Update MultiLanguage Set English = 'SChi' Where Index = '0000'"
        LangCommand = New System.Data.OleDb.OleDbCommand(sSQL, m_CnLanguage)
        Try
            i = LangCommand.ExecuteNonQuery()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "Fabrikam")
            Exit Sub
        End Try
        MsgBox(LoadLangString("0005") & Space(8), MsgBoxStyle.Information, "Fabrikam")

        MenuItemEng.Checked = False
        MenuItemCHS.Checked = True
        MenuItemCHT.Checked = False
    End Sub

    'UPGRADE_WARNING: 事件 MenuItemCHT.Click 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub MenuItemCHT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCHT.Click
        Dim sSQL As String
        Dim LangCommand As System.Data.OleDb.OleDbCommand
        Dim i As Integer

        If MenuItemCHT.Checked Then Exit Sub
        ' Works like the English item, but stores "TChi".
        sSQL = "Update MultiLanguage Set English = 'TChi' Where Index = '0000'"
        LangCommand = New System.Data.OleDb.OleDbCommand(sSQL, m_CnLanguage)
        Try
            i = LangCommand.ExecuteNonQuery()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "Fabrikam")
            Exit Sub
        End Try
        MsgBox(LoadLangString("0005") & Space(8), MsgBoxStyle.Information, "Fabrikam")

        MenuItemEng.Checked = False
        MenuItemCHS.Checked = False
        MenuItemCHT.Checked = True
    End Sub

    'UPGRADE_WARNING: 事件 cboConnection.TextChanged 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub cboConnection_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboConnection.TextChanged
        ' On Error Resume Next skips every failing step, including an index that has no entry in
        ' g_arrCOMModule.
        On Error Resume Next
        g_arrCOMModule(g_iModuleIndex).sConnection = cboConnection.Text
        ' TCP uses one port for both directions, so the Rx box is disabled and the label reads
        ' "Tx/Rx"; it also uses the connect timeout and a disconnect limit of 3. UDP needs a
        ' separate Rx port, has no connect timeout and allows 5. Any other text changes only
        ' sConnection.
        If cboConnection.Text = "Modbus RTU Over TCP/IP" Then
            lblTx.Text = "Tx/Rx"
            txtPortRx.Enabled = False
            txtTimeoutConnect.Enabled = True
            g_strClientType = "TCP_RTU"
            ' This relies on the TCP entry being item 0 of the list and the UDP entry item 1.
            cboConnection.SelectedIndex = 0
            m_iDisconnectedLimit = 3
        ElseIf cboConnection.Text = "Modbus RTU Over UDP/IP" Then
            lblTx.Text = "Tx"
            txtPortRx.Enabled = True
            txtTimeoutConnect.Enabled = False
            g_strClientType = "UDP_RTU"
            cboConnection.SelectedIndex = 1
            m_iDisconnectedLimit = 5
        End If
    End Sub

    'UPGRADE_WARNING: 事件 cboConnection.KeyPress 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub cboConnection_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboConnection.KeyPress
        ' Every key is swallowed, so the connection can only be changed by choosing from the list.
        e.KeyChar = Chr(0)
    End Sub

    'UPGRADE_WARNING: 事件 txtStationE0.TextChanged 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtStationE0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStationE0.TextChanged
        Dim strTemp As String

        ' Val keeps the leading number, Trim turns it back into text, and Hex converts it again.
        ' An empty box gives "00", and "300" shows as "12C" until LostFocus clamps it.
        strTemp = Trim(Val(txtStationE0.Text))
        strTemp = Hex(strTemp)
        strTemp = IIf(Len(strTemp) >= 2, strTemp, "0" & strTemp)
        lblHexE0.Text = "(Hex : " & strTemp & ")"
    End Sub

    'UPGRADE_WARNING: 事件 txtStationE0.KeyPress 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtStationE0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStationE0.KeyPress
        ' Same filter as the start station box: Backspace and digits only.
        If Not (Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    'UPGRADE_WARNING: 事件 txtStationE0.LostFocus 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtStationE0_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStationE0.LostFocus
        Dim strTemp As String

        ' An empty box becomes 1 and anything above 255 becomes 255. Otherwise the box gets its
        ' normalized number, so "007" becomes "7" and shows as "07". A typed 0 is kept as 0.
        strTemp = Trim(Val(txtStationE0.Text))

        If Len(Trim(txtStationE0.Text)) = 0 Then
            txtStationE0.Text = "1" : strTemp = "1"
        ElseIf Val(strTemp) > 255 Then
            txtStationE0.Text = 255 : strTemp = 255
        Else
            txtStationE0.Text = strTemp
        End If

        strTemp = Hex(strTemp)
        ' After clamping, the hex text has one or two digits, so a single padding zero always
        ' gives two.
        strTemp = IIf(Len(strTemp) = 2, strTemp, "0" & strTemp)
        lblHexE0.Text = "(Hex : " & strTemp & ")"
    End Sub

    'UPGRADE_WARNING: 事件 txtStationE1.TextChanged 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtStationE1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStationE1.TextChanged
        Dim strTemp As String

        ' Same hex preview as the E0 box, written to lblHexE1.
        strTemp = Trim(Val(txtStationE1.Text))
        strTemp = Hex(strTemp)
        strTemp = IIf(Len(strTemp) >= 2, strTemp, "0" & strTemp)
        lblHexE1.Text = "(Hex : " & strTemp & ")"
    End Sub

    'UPGRADE_WARNING: 事件 txtStationE1.KeyPress 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtStationE1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStationE1.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    'UPGRADE_WARNING: 事件 txtStationE1.LostFocus 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtStationE1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStationE1.LostFocus
        Dim strTemp As String

        ' Same clamping to 1 when empty and 255 at most as the E0 box.
        strTemp = Trim(Val(txtStationE1.Text))

        If Len(Trim(txtStationE1.Text)) = 0 Then
            txtStationE1.Text = "1" : strTemp = "1"
        ElseIf Val(strTemp) > 255 Then
            txtStationE1.Text = 255 : strTemp = 255
        Else
            txtStationE1.Text = strTemp
        End If

        strTemp = Hex(strTemp)
        strTemp = IIf(Len(strTemp) = 2, strTemp, "0" & strTemp)
        lblHexE1.Text = "(Hex : " & strTemp & ")"
    End Sub

    Private Sub txtStation0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStation0.TextChanged
        Dim strTemp As String

        ' Shows the start station in hex, padded to two digits: 5 gives "05", 26 gives "1A".
        strTemp = Trim(Val(txtStation0.Text))
        strTemp = Hex(strTemp)
        strTemp = IIf(Len(strTemp) >= 2, strTemp, "0" & strTemp)
        lblHex0.Text = "(Hex : " & strTemp & ")"
    End Sub

    Private Sub txtStation0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStation0.KeyPress
        ' Only Backspace (8) and the digits 0 to 9 (48 to 57) get through.
        If Not (Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Also run directly by the serial search before it reads the station range.
    ''' </summary>
    Private Sub txtStation0_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStation0.LostFocus
        Dim strTemp As String

        strTemp = Trim(Val(txtStation0.Text))

        If Len(Trim(txtStation0.Text)) = 0 Then
            txtStation0.Text = "1" : strTemp = "1"
        ElseIf Val(strTemp) > 255 Then
            txtStation0.Text = 255 : strTemp = 255
        Else
            txtStation0.Text = strTemp
        End If

        ' The value is now between 0 and 255, so the hex text has two digits after padding: 255
        ' gives "FF" and 0 gives "00".
        strTemp = Hex(strTemp)
        strTemp = IIf(Len(strTemp) = 2, strTemp, "0" & strTemp)
        lblHex0.Text = "(Hex : " & strTemp & ")"
    End Sub

    Private Sub txtStation1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStation1.TextChanged
        Dim strTemp As String

        ' Shows the end station in hex the same way as the start station.
        strTemp = Trim(Val(txtStation1.Text))
        strTemp = Hex(strTemp)
        strTemp = IIf(Len(strTemp) >= 2, strTemp, "0" & strTemp)
        lblHex1.Text = "(Hex : " & strTemp & ")"
    End Sub

    Private Sub txtStation1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStation1.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtStation1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStation1.LostFocus
        Dim strTemp As String

        ' Clamps the value the same way as the start station.
        strTemp = Trim(Val(txtStation1.Text))

        If Len(Trim(txtStation1.Text)) = 0 Then
            txtStation1.Text = "1" : strTemp = "1"
        ElseIf Val(strTemp) > 255 Then
            txtStation1.Text = 255 : strTemp = 255
        Else
            txtStation1.Text = strTemp
        End If

        ' Same two-digit padding as the start station.
        strTemp = Hex(strTemp)
        strTemp = IIf(Len(strTemp) = 2, strTemp, "0" & strTemp)
        lblHex1.Text = "(Hex : " & strTemp & ")"
    End Sub

    'UPGRADE_WARNING: 事件 txtTimeoutEthernet.KeyPress 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtTimeoutEthernet_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutEthernet.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    'UPGRADE_WARNING: 事件 txtTimeoutEthernet.LostFocus 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtTimeoutEthernet_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimeoutEthernet.LostFocus
        ' Normalizes the text first and then enforces a floor of 200, so "50" and an empty box
        ' both become 200. No upper limit is applied.
        txtTimeoutEthernet.Text = Val(txtTimeoutEthernet.Text)
        If Val(sender.Text) < 200 Then sender.Text = 200
        ' g_iTimeout is read after the floor, so it never holds less than 200.
        g_iTimeout = Val(txtTimeoutEthernet.Text)
    End Sub

    'UPGRADE_WARNING: 事件 txtDelayEthernet.KeyPress 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtDelayEthernet_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDelayEthernet.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    'UPGRADE_WARNING: 事件 txtDelayEthernet.LostFocus 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtDelayEthernet_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDelayEthernet.LostFocus
        txtDelayEthernet.Text = Val(txtDelayEthernet.Text)
        ' An empty box or any value under 10 becomes 10 before g_iDelay is set.
        If Val(sender.Text) < 10 Then sender.Text = 10
        g_iDelay = Val(txtDelayEthernet.Text)
    End Sub

    'UPGRADE_WARNING: 事件 txtPortTx.KeyPress 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtPortTx_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPortTx.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    'UPGRADE_WARNING: 事件 txtPortTx.LostFocus 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtPortTx_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPortTx.LostFocus
        ' Empty becomes 0 and anything above 65535 becomes 65535. Val then drops leading zeros, so
        ' "0080" becomes "80". Port 0 is accepted.
        If sender.Text = "" Then sender.Text = 0
        If Val(sender.Text) > 65535 Then sender.Text = "65535"
        sender.Text = Val(sender.Text)

        ' There is no error trap here, unlike the connection handler, so an index with no entry in
        ' g_arrCOMModule raises an error.
        g_arrCOMModule(g_iModuleIndex).iPortTx = sender.Text
    End Sub

    'UPGRADE_WARNING: 事件 txtPortRx.KeyPress 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtPortRx_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPortRx.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    'UPGRADE_WARNING: 事件 txtPortRx.LostFocus 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtPortRx_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPortRx.LostFocus
        If sender.Text = "" Then sender.Text = 0
        If Val(sender.Text) > 65535 Then sender.Text = "65535"
        sender.Text = Val(sender.Text)

        ' The Rx port is only used by UDP. It is clamped the same way as Tx and stored into the
        ' same module entry.
        g_arrCOMModule(g_iModuleIndex).iPortRx = sender.Text
    End Sub

    'UPGRADE_WARNING: 事件 txtTimeoutConnect.KeyPress 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtTimeoutConnect_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutConnect.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    'UPGRADE_WARNING: 事件 txtTimeoutConnect.LostFocus 可能會在元件初始化期間觸發。請點一下 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"' 以取得詳細資訊。
    Private Sub txtTimeoutConnect_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimeoutConnect.LostFocus
        ' Applies a floor of 500 without storing the value anywhere; ConnectTcpClient reads this
        ' box itself each time it connects.
        sender.Text = Val(sender.Text)
        If Val(sender.Text) < 500 Then sender.Text = 500
    End Sub


    ''' <summary>
    ''' Runs on the watchdog thread. It keeps the client that ConnectTcpClient created just before
    ''' starting this thread, sleeps for m_iConnectTimeout milliseconds, and closes that client if
    ''' it is still not connected. Closing it makes the blocking Connect on the calling thread
    ''' throw.
    ''' </summary>
    Private Sub CheckConnect()
        Dim client As TcpClient = g_TcpClient
        Threading.Thread.Sleep(m_iConnectTimeout)
        ' Errors after the sleep, such as closing a client that is already gone, are ignored.
        On Error Resume Next
        If client.Connected = False Then
            client.Close()
        End If
    End Sub


    ''' <summary>
    ''' Binds the client to the local address sIP and connects to sServerIP on the port in the Tx
    ''' box. It returns "OK" on success; on any failure it returns localized message 1201 plus the
    ''' server address, which also goes into lblMessage.
    ''' </summary>
    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String
        ' These parses sit outside the Try block, so the Tx box must hold a number and sIP a valid
        ' address, or the exception reaches the caller.
        Dim l_iPort As Integer = Integer.Parse(Me.txtPortTx.Text)
        ' Port 0 lets the operating system pick the local port.
        Dim l_eLocalEP As New IPEndPoint(IPAddress.Parse(sIP), 0)
        ' Both assignments belong to the single-line If, so the toolbar and tree are disabled only
        ' when flgAction is True.
        If flgAction Then Me.ToolStrip1.Enabled = False : Me.TreeView1.Enabled = False
        Try
            ' A timeout box that is not a number fails here, before any client exists, and is
            ' reported through the general handler.
            m_iConnectTimeout = Integer.Parse(Me.txtTimeoutConnect.Text)
            g_TcpClient = New TcpClient(l_eLocalEP)
            Dim CheckingThread As New Threading.Thread(AddressOf CheckConnect)
            CheckingThread.Start()
            ' Connect blocks the calling thread until it succeeds or the watchdog closes the
            ' client.
            g_TcpClient.Connect(sServerIP, l_iPort)
            ' False keeps the Nagle algorithm on, so small writes can be grouped before they are
            ' sent.
            g_TcpClient.NoDelay = False
        Catch ex As Threading.ThreadAbortException
            Me.lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            Return Me.lblMessage.Text
        Catch e As ArgumentOutOfRangeException
            Me.lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            Return Me.lblMessage.Text
        Catch ex As Sockets.SocketException
            Me.lblMessage.Text = ex.Message
            Me.lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            Return Me.lblMessage.Text
        Catch err As Exception
            Me.lblMessage.Text = LoadLangString("1201") & " " & sServerIP
            Return Me.lblMessage.Text

        Finally
            ' When flgAction is True this also enables ToolbarSearch, which this method never
            ' disabled.
            If flgAction Then Me.ToolStrip1.Enabled = True : Me.ToolbarSearch.Enabled = True : Me.TreeView1.Enabled = True
        End Try
        Return "OK"
    End Function

End Class
