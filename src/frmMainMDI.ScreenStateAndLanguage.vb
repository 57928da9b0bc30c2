' Keeps the main window's connection display and language choice in step with shared global state.
' A timer tick blinks the Status4 pane according to g_strErrMessage, the search flag and, for
' Ethernet clients, a disconnect counter, while ComIsDisconnected stops that timer and resets the
' tree, search state and status panes once a link is lost. HandleLanguage reads a code from
' ARLanguage.txt beside the executable, ticks the matching menu item and builds the g_arrLang
' key/text table; the three menu handlers only rewrite that file. Paired routines lock or unlock
' the serial and Ethernet settings, and IsEthernet checks a node name or the stored server
' address.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Math
Imports System.Threading

Partial Public Class frmMainMDI
    Inherits System.Windows.Forms.Form

    Private Sub ComIsDisconnected()
        ' With the "Ports" node selected there are no module nodes to remove, so nothing is reset.
        If g_SelectedNode.Text = "Ports" Then
            Return
        End If

        RemoveModuleNodes(g_SelectedNode)
        ' The active child form is closed in favour of frmNone, whose label then shows the error
        ' text.
        gs_CloseActiveForm(frmNone) : Me.Cursor = Cursors.Default
        m_iSearchedModules = 0
        g_isInSearching = False
        g_flgWriteToDB = False

        ' Stopping TimerDisplay halts the Status4 blinking driven by its tick, so the static image
        ' set below is the one that stays.
        TimerDisplay.Enabled = False

        frmNone.lblMessage.Text = g_strErrMessage + "."

        Status1.Text = ""
        Status2.Text = ""
        Status3.Text = ""
        Status4.Text = ""

        Status5.Text = ""

        Status4.Image = Image16.Images(1)

        MsgBox(g_strErrMessage + Space(6), MsgBoxStyle.Exclamation, "ATC")

    End Sub
    
    Private Sub DisableScreen()

        frmCOM.chkModbus0.Enabled = False
        frmCOM.chkModbus1.Enabled = False
        frmCOM.txtStation0.Enabled = False
        frmCOM.txtStation1.Enabled = False

        ' LBound to UBound covers every control in each settings array, whatever its size.
        For i As Integer = LBound(frmCOM.radSettings) To UBound(frmCOM.radSettings)
            frmCOM.radSettings(i).Enabled = False
        Next i

        For i As Integer = LBound(frmCOM.chkBaudRate) To UBound(frmCOM.chkBaudRate)
            frmCOM.chkBaudRate(i).Enabled = False
        Next i

        ' Mirror of EnableScreen; any control added here needs the matching line there so the two
        ' stay paired.
        DigitalOutputForm.txtTimeoutCFS.Enabled = False
    End Sub
    Private Sub EnableScreen()

        frmCOM.chkModbus0.Enabled = True
        frmCOM.chkModbus1.Enabled = True
        frmCOM.txtStation0.Enabled = True
        frmCOM.txtStation1.Enabled = True

        For i As Integer = LBound(frmCOM.radSettings) To UBound(frmCOM.radSettings)
            frmCOM.radSettings(i).Enabled = True
        Next i

        For i As Integer = LBound(frmCOM.chkBaudRate) To UBound(frmCOM.chkBaudRate)
            frmCOM.chkBaudRate(i).Enabled = True
        Next i

        DigitalOutputForm.txtTimeoutCFS.Enabled = True
    End Sub
    Private Sub DisableScreenEthernet()

        ' Only the Modbus and station controls are locked; the IP boxes keep their state.
        frmEthernet.chkModbusE0.Enabled = False
        frmEthernet.chkModbusE1.Enabled = False
        frmEthernet.txtStationE0.Enabled = False
        frmEthernet.txtStationE1.Enabled = False

    End Sub
    Private Sub EnableScreenEthernet()

        frmEthernet.chkModbusE0.Enabled = True
        frmEthernet.chkModbusE1.Enabled = True
        frmEthernet.txtStationE0.Enabled = True
        frmEthernet.txtStationE1.Enabled = True

    End Sub

    Private Sub TimerDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDisplay.Tick


        ' When the port number is 99 the tick does nothing, leaving the pane as it was.
        If g_iCOMPort = 99 Then
            Return
        End If

        ' Flipped on every tick, so each branch below alternates between two images, giving the
        ' blink.
        m_flgImage = Not m_flgImage

        ' A healthy link or a running search blinks images 0 and 1 and clears the local disconnect
        ' count.
        If g_strErrMessage = "OK" OrElse g_isInSearching Then

            m_iDisconnectedCount = 0
            If m_flgImage = True Then
                Status4.Image = Image16.Images(0)
            ElseIf m_flgImage = False Then
                Status4.Image = Image16.Images(1)
            End If

            Return
        ElseIf g_strErrMessage = "Error" Then
            g_iCOMPort = g_iCOMPort
            Return
        End If

        ' The count wraps from 1001 back to 1, so it never overflows however long the link stays
        ' down.
        m_iDisconnectedCount += 1
        If m_iDisconnectedCount > 1000 Then
            m_iDisconnectedCount = 1
        End If

        If m_iDisconnectedCount < 1 Then

            If m_flgImage = True Then
                Status4.Image = Image16.Images(0)
            ElseIf m_flgImage = False Then
                Status4.Image = Image16.Images(1)
            End If

        ElseIf m_iDisconnectedCount >= 1 Then

            ' Ethernet clients show "Disconnected" only once the shared g_iDisconnectedCount
            ' reaches g_iDisconnectedLimit; with a limit of 3, a count of 2 leaves the pane alone
            ' and 3 starts blinking images 2 and 3. Client types other than the four listed never
            ' change the pane here.
            If g_isEthernetConnected Then

                If g_strClientType = "TCP" Or g_strClientType = "TCP_RTU" Then

                    If g_iDisconnectedCount >= g_iDisconnectedLimit Then
                        If m_flgImage = True Then
                            Status4.Image = Image16.Images(2)
                        Else
                            Status4.Image = Image16.Images(3)
                        End If
                        Status4.Text = "Disconnected"
    
                    End If


                ElseIf g_strClientType = "UDP" Or g_strClientType = "UDP_RTU" Then
    
                    If g_iDisconnectedCount >= g_iDisconnectedLimit Then
                        If m_flgImage = True Then
                            Status4.Image = Image16.Images(2)
                        Else
                            Status4.Image = Image16.Images(3)
                        End If
                        Status4.Text = "Disconnected"
    
                    End If
                    
                End If


            Else 
            
                ' Serial links show the disconnected blink straight away, with no limit.
                If m_flgImage = True Then
                    Status4.Image = Image16.Images(2)
                Else
                    Status4.Image = Image16.Images(3)
                End If
                Status4.Text = "Disconnected"

            End If

        End If


    End Sub

    Private Sub HandleLanguage()
        Dim iIndex As Integer
        Dim flgError As Boolean

        flgError = False
        Try
            ' A missing or unreadable file sets flgError instead of raising.
            f_sLanguage = My.Computer.FileSystem.ReadAllText(Application.StartupPath + "\ARLanguage.txt")
        Catch ex As Exception
            flgError = True
        End Try

        ' The comparison is exact, so any extra text, such as a trailing newline, counts as
        ' invalid and resets the choice to "Eng".
        If flgError = True OrElse Not (f_sLanguage = "TChi" OrElse f_sLanguage = "SChi" OrElse f_sLanguage = "Eng") Then
            
            Try
                f_sLanguage = "Eng"
                ' Rewriting the file is best effort; if it fails the session still runs in
                ' English.
                My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\ARLanguage.txt", "Eng", False, System.Text.Encoding.Default)
            Catch ex As Exception
                f_sLanguage = "Eng"
            End Try

        End If

        If f_sLanguage = "TChi" Then
            MenuItemEng.Checked = False
            MenuItemCHS.Checked = False
            MenuItemCHT.Checked = True
        ElseIf f_sLanguage = "SChi" Then
            MenuItemEng.Checked = False
            MenuItemCHS.Checked = True
            MenuItemCHT.Checked = False
        Else
            MenuItemEng.Checked = True
            MenuItemCHS.Checked = False
            MenuItemCHT.Checked = False
        End If

        iIndex = -1
        ' The arrays hold key/text pairs: even indexes are keys, always taken from g_arrLangTChi,
        ' and the following odd index is the text in the chosen language. With g_arrLangTChi =
        ' {"0005", a, "0006", b}, g_arrLang(0).sIndex becomes "0005" and g_arrLang(1).sIndex
        ' "0006". The three arrays must line up index by index, and an empty array leaves
        ' g_arrLang untouched.
        For i As Integer = 0 To UBound(g_arrLangTChi)
            If i Mod 2 = 0 Then 'even index, copy into index first

                iIndex += 1
                ' The table grows by one entry per key, with earlier entries kept.
                ReDim Preserve g_arrLang(iIndex)
                g_arrLang(iIndex).sIndex = g_arrLangTChi(i)

            Else

                If f_sLanguage = "TChi" Then
                    g_arrLang(iIndex).sLang = g_arrLangTChi(i)
                ElseIf f_sLanguage = "SChi" Then
                    g_arrLang(iIndex).sLang = g_arrLangSChi(i)
                Else
                    g_arrLang(iIndex).sLang = g_arrLangEng(i)
                End If

            End If
        Next

    End Sub

    Private Sub MenuItemEng_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemEng.Click

        ' Clicking the item already ticked does nothing, so the file is not rewritten.
        If MenuItemEng.Checked Then
            Return
        End If

        Try
            My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\ARLanguage.txt", "Eng", False, System.Text.Encoding.Default)
        Catch ex As Exception

            ' On a write failure the menu ticks stay as they were, matching the file's last
            ' content.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATC")
            Return
        End Try

        ' g_arrLang is not rebuilt here, so message "0005" appears in the language loaded at
        ' startup; the new code takes effect only when HandleLanguage reads the file again.
        MsgBox(LoadLangString("0005") + Space(8), MsgBoxStyle.Information, "ATC")

        MenuItemEng.Checked = True
        MenuItemCHS.Checked = False
        MenuItemCHT.Checked = False

    End Sub

    Private Sub MenuItemCHS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCHS.Click

        ' Same flow as MenuItemEng_Click, writing "SChi".
        If MenuItemCHS.Checked Then
            Return
        End If

        Try
            My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\ARLanguage.txt", "SChi", False, System.Text.Encoding.Default)
        Catch ex As Exception

            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATC")
            Return
        End Try
        MsgBox(LoadLangString("0005") + Space(8), MsgBoxStyle.Information, "ATC")

        MenuItemEng.Checked = False
        MenuItemCHS.Checked = True
        MenuItemCHT.Checked = False

    End Sub

    Private Sub MenuItemCHT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCHT.Click

        ' Same flow as MenuItemEng_Click, writing "TChi".
        If MenuItemCHT.Checked Then
            Return
        End If

        Try
            My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\ARLanguage.txt", "TChi", False, System.Text.Encoding.Default)
        Catch ex As Exception

            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ATC")
            Return
        End Try
        MsgBox(LoadLangString("0005") + Space(8), MsgBoxStyle.Information, "ATC")

        MenuItemEng.Checked = False
        MenuItemCHS.Checked = False
        MenuItemCHT.Checked = True
    End Sub

    Private Function IsEthernet(ByVal sNode As String, ByVal IsServer As Boolean) As Boolean

        ' For a client node, any name containing a dot counts as an Ethernet address; nothing else
        ' is checked.
        If IsServer = False Then
            If InStr(sNode, ".") = 0 Then
                Return False
            End If

        Else
            DivideServerIP()
            If frmEthernet.txtIP1.Text = "" Then
                frmEthernet.txtIP1.Focus()
                Return False
            End If
            If frmEthernet.txtIP2.Text = "" Then
                frmEthernet.txtIP2.Focus()
                Return False
            End If
            If frmEthernet.txtIP3.Text = "" Then
                frmEthernet.txtIP3.Focus()
                Return False
            End If
            If frmEthernet.txtIP4.Text = "" Then
                frmEthernet.txtIP4.Focus()
                Return False
            End If
            If Val(frmEthernet.txtIP1.Text) > 255 Then
                frmEthernet.txtIP1.Focus()
                Return False
            End If
            If Val(frmEthernet.txtIP2.Text) > 255 Then
                frmEthernet.txtIP2.Focus()
                Return False
            End If
            If Val(frmEthernet.txtIP3.Text) > 255 Then
                frmEthernet.txtIP3.Focus()
                Return False
            End If
            If Val(frmEthernet.txtIP4.Text) > 255 Then
                frmEthernet.txtIP4.Focus()
                Return False
            End If
        End If

        Return True
    End Function

    Private Sub DivideServerIP()

        ' An empty address clears all four boxes, which makes IsEthernet fail on txtIP1.
        If g_sServerIP = "" Then
            frmEthernet.txtIP1.Text = ""
            frmEthernet.txtIP2.Text = ""
            frmEthernet.txtIP3.Text = ""
            frmEthernet.txtIP4.Text = ""

            Return
        End If

        Dim IPList() As String
        ' Expects at least four dot-separated parts; parts past the fourth are ignored.
        IPList = Split(g_sServerIP, ".")

        ' g_flgExitIP is True only while the four boxes are being filled.
        g_flgExitIP = True

        frmEthernet.txtIP1.Text = IPList(0)
        frmEthernet.txtIP2.Text = IPList(1)
        frmEthernet.txtIP3.Text = IPList(2)
        frmEthernet.txtIP4.Text = IPList(3)

        g_flgExitIP = False

    End Sub

    Private Sub Status4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Status4.Click
        ' The key is cleared first, so the comparison that follows runs against an empty string.
        g_sGartatiaKey = ""
        If g_sGartatiaKey = "BBB" Then
            g_sGartatiaKey = "GartatiaKey"
            ToolbarRefresh_Click(sender, e)
        Else
            g_sGartatiaKey = ""
        End If

    End Sub
    
End Class
