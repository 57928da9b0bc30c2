' Partial form code that talks to a device over Modbus, picking the TCP or RTU variant of each
' request from m_flgTCP, and manages eight output aliases shown in the txtDOAlias text boxes. It
' opens a TCP client bound to a local address, checks one device register before alias traffic,
' and filters, validates, writes and reads the alias text. It also resets the form's settings to
' defaults. The update and restore buttons run the same steps in order: CommandButtonPreHandle,
' then IsInitMode, then WriteData or ReadData. The outcome is then judged by the shared
' g_strErrMessage, not by a return value.
Imports System.IO.Ports
Partial Public Class DigitalOutputForm5
    Inherits System.Windows.Forms.Form

#Region "DO Alias's declarations"

#End Region

    '---For CommFailSafe, PowerOnStartup---

#Region "Client process"

    ''' <summary>
    ''' Returns "OK" on success or the exception message on failure. Every caught failure also sets
    ''' g_iDisconnectedCount to 10. flgAction is not read here.
    ''' </summary>
    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String
        ' The port and the local address are parsed before the Try block, so a bad m_sPortTx or
        ' sIP throws to the caller instead of being returned as a message.
        Dim iPort As Integer = Integer.Parse(m_sPortTx)

        ' Port 0 binds the client to the local address sIP and lets the operating system choose
        ' the local port.
        Dim ip As New System.Net.IPEndPoint(System.Net.IPAddress.Parse(sIP), 0)

        Try
            Dim thdStateMonitor As System.Threading.Thread

            g_TcpClient = Nothing

            ' Set before the monitor thread starts, so CheckConnect sees this timeout while
            ' Connect blocks, and before the client is bound, so a bad box leaves no bound socket.
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            g_TcpClient = New System.Net.Sockets.TcpClient(ip)
            thdStateMonitor = New System.Threading.Thread(AddressOf CheckConnect)
            thdStateMonitor.Start()

            g_TcpClient.Connect(sServerIP, iPort)
            ' False keeps Nagle's algorithm on, so small writes may be combined before sending.
            g_TcpClient.NoDelay = False
        Catch e As System.Threading.ThreadAbortException
            ' All four handlers do the same thing. Only the exception type differs.
            g_iDisconnectedCount = 10
            Return e.Message
        Catch e As ArgumentOutOfRangeException
            g_iDisconnectedCount = 10
            Return e.Message
        Catch e As System.Net.Sockets.SocketException
            g_iDisconnectedCount = 10
            Return e.Message
        Catch e As Exception
            g_iDisconnectedCount = 10
            Return e.Message
        End Try

        Return "OK"
    End Function

#End Region

#Region "Check Init Mode"

    ''' <summary>
    ''' Check if the unit in Init mode?
    ''' </summary>
    ''' <remarks></remarks>
    Private Function IsInitMode() As Boolean
        ' Reads one word at register 223 from g_iStation. It returns False, after showing a
        ' message through SettingForUpdateOK, when the reply is empty or is exactly "0001".
        Dim sRcv As String

        If m_flgTCP Then
            sRcv = Modbus03H_TCP(g_iStation, 223, 1, False)
        Else
            sRcv = Modbus03H_RTU(g_iStation, 223, 1, False)
        End If

        ' An empty reply means the read failed, so the message shown is whatever the Modbus call
        ' left in g_strErrMessage.
        If sRcv = "" Then
            SettingForUpdateOK(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
            Return False
        ElseIf sRcv = "0001" Then
            SettingForUpdateOK(LoadLangString("0922") & Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
            Return False
        End If

        ' Any other non-empty reply, including values other than "0001", counts as passing the
        ' check.
        Return True
    End Function

#End Region

#Region "Info Group"

    Private Sub lnkToIP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkToIP.LinkClicked
        ' The label text goes straight to Process.Start, so it must be something the shell can
        ' open.
        System.Diagnostics.Process.Start(lnkToIP.Text)
    End Sub

#End Region

#Region "Event on DO Alias (DO0...DO7)"

    ''' <summary>
    ''' Lets through backspace (8), digits (48-57), space (32) and ASCII letters, and replaces any
    ''' other key with Chr(0). For example "A" (65) is kept and "-" (45) is replaced.
    ''' </summary>
    Private Sub txtDQ0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDQ0.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then                           'Not Allow 0..9, Backspace key
            If (Asc(e.KeyChar) = 32) Then                                           'Allow Space
            ElseIf ((Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122)) Then         'Allow a..z, A..Z
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as txtDQ0_KeyPress.
    ''' </summary>
    Private Sub txtDQ1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDQ1.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then                           'Not Allow 0..9, Backspace key
            If (Asc(e.KeyChar) = 32) Then                                           'Allow Space
            ElseIf ((Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122)) Then         'Allow a..z, A..Z
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtDQ2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDQ2.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then                           'Not Allow 0..9, Backspace key
            If (Asc(e.KeyChar) = 32) Then                                           'Allow Space
            ElseIf ((Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122)) Then         'Allow a..z, A..Z
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtDQ3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDQ3.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then                           'Not Allow 0..9, Backspace key
            If (Asc(e.KeyChar) = 32) Then                                           'Allow Space
            ElseIf ((Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122)) Then         'Allow a..z, A..Z
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same character filter as txtDQ0_KeyPress.
    ''' </summary>
    Private Sub txtDQ4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then                           'Not Allow 0..9, Backspace key
            If (Asc(e.KeyChar) = 32) Then                                           'Allow Space
            ElseIf ((Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122)) Then         'Allow a..z, A..Z
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtDQ5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then                           'Not Allow 0..9, Backspace key
            If (Asc(e.KeyChar) = 32) Then                                           'Allow Space
            ElseIf ((Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122)) Then         'Allow a..z, A..Z
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtDQ6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then                           'Not Allow 0..9, Backspace key
            If (Asc(e.KeyChar) = 32) Then                                           'Allow Space
            ElseIf ((Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122)) Then         'Allow a..z, A..Z
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtDQ7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then                           'Not Allow 0..9, Backspace key
            If (Asc(e.KeyChar) = 32) Then                                           'Allow Space
            ElseIf ((Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122)) Then         'Allow a..z, A..Z
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub cmdUpdateAlias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateAlias.Click
        Dim iItem As Integer
        Dim iCount As Integer
        Dim iLen As Integer

        '---Verify the characters of each Alias---
        For iItem = 0 To UBound(txtDOAlias)
            ' Rechecks every character because text can reach the boxes without passing a KeyPress
            ' filter, for example by pasting. The first bad character stops the whole update
            ' before anything is written.
            iLen = Len(txtDOAlias(iItem).Text)
            For iCount = 1 To iLen                          'Get the i-th character
                If (Not (Asc(Mid(txtDOAlias(iItem).Text, iCount, 1)) = 8 Or _
                       (Asc(Mid(txtDOAlias(iItem).Text, iCount, 1)) >= 48 And Asc(Mid(txtDOAlias(iItem).Text, iCount, 1)) <= 57))) Then      'Not Allow 0..9, Backspace key
                    If (Asc(Mid(txtDOAlias(iItem).Text, iCount, 1)) = 32) Then                          'Allow Space
                    ElseIf ((Asc(Mid(txtDOAlias(iItem).Text, iCount, 1)) >= 65 And Asc(Mid(txtDOAlias(iItem).Text, iCount, 1)) <= 90) Or _
                            (Asc(Mid(txtDOAlias(iItem).Text, iCount, 1)) >= 97 And Asc(Mid(txtDOAlias(iItem).Text, iCount, 1)) <= 122)) Then      'Allow a..z, A..Z
                    Else
                        ' Selects the offending box's whole text so the user sees which alias
                        ' failed.
                        txtDOAlias(iItem).Focus()               'Set focus on the textbox
                        txtDOAlias(iItem).SelectionStart = 0    'Select all string
                        txtDOAlias(iItem).SelectionLength = Len(txtDOAlias(iItem).Text)
                        MsgBox(LoadLangString("0076") & Space(6), MsgBoxStyle.Exclamation, "IO Utility")         'Invalid value.

                        Exit Sub
                    End If
                End If
            Next iCount
        Next iItem

        ' Empty branches act as guards: the write only runs when both CommandButtonPreHandle and
        ' IsInitMode return True.
        If Not CommandButtonPreHandle(TimerSearch) Then
        ElseIf Not IsInitMode() Then
        Else
            ' Writes all eight aliases starting at register 1255. WriteData ignores the Modbus
            ' replies, so success is read from g_strErrMessage afterward.
            WriteData(1255, 8)

            If g_strErrMessage <> "OK" Then
                SettingParams(TimerSearch)
                MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.Information, "IO Utility")
            Else
                SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, TimerSearch, True)
            End If
        End If
    End Sub

    Private Sub cmdRestoreAlias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreAlias.Click
        If Not CommandButtonPreHandle(TimerSearch) Then
        ElseIf Not IsInitMode() Then
        Else
            ' Reads the eight aliases back into the text boxes, overwriting any unsaved edits.
            ReadData(1255, 8)

            If g_strErrMessage <> "OK" Then
                SettingParams(TimerSearch)
                MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.Information, "IO Utility")
            Else
                SettingForUpdateOK(LoadLangString("0512") & Space(6), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, TimerSearch, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends one alias per Modbus write. Each alias is eight words, one character per word, placed
    ''' 10 registers apart: iAddr, iAddr+10, and so on up to iAddr+70 for iCount 8. iCount must not
    ''' exceed the number of txtDOAlias boxes.
    ''' </summary>
    Private Sub WriteData(ByVal iAddr As Integer, ByVal iCount As Integer)
        Dim sCreate As String = ""
        Dim sTmp, sTmp2, sTmpChar As String
        Dim sReturn As String

        Dim iTmp As Integer
        Dim m As Integer
        Dim iGrp As Integer     'n-th DO/DQ's Alias

        sTmpChar = ""

        For iGrp = 0 To iCount - 1
            sCreate = ""
            ' Pads with spaces and cuts to exactly eight characters, so "DO1" becomes "DO1"
            ' followed by five spaces and longer text is truncated.
            sTmpChar = Microsoft.VisualBasic.Left(txtDOAlias(iGrp).Text & "        ", 8)
            For m = 1 To 8
                sTmp = Mid(sTmpChar, m, 1)   'Get 1 character each
                iTmp = Asc(sTmp)
                ' Turns a character code into four hex digits. "D" is 68, Hex gives "44", and the
                ' right four characters of "00044" are "0044".
                sTmp2 = Microsoft.VisualBasic.Right("000" & Hex(iTmp), 4)
                sCreate = sCreate & sTmp2       'Ex: "4143"
            Next

            '----Master write to Slave----
            If m_flgTCP Then
                sReturn = Modbus10H_TCP(g_iStation, iAddr + iGrp * 10, 8, sCreate)     '>= C64: 8 words ---> 16 bytes
            Else
                sReturn = Modbus10H_RTU(g_iStation, iAddr + iGrp * 10, 8, sCreate)     '>= C64: 8 words ---> 16 bytes
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads 10 words per alias at the same 10-register spacing WriteData uses, but decodes only
    ''' the first eight words.
    ''' </summary>
    Private Sub ReadData(ByVal iAddr As Integer, ByVal iCount As Integer)
        Dim sReturn, sTmp, sTmp2, sData As String
        Dim iTmp As Integer

        Dim i As Integer
        Dim iGrp As Integer     'n-th DO/DQ's Alias
        ' While g_sGartatiaKey holds "GartatiaKey", nothing is read and the text boxes keep
        ' their current text.
        If g_sGartatiaKey = "GartatiaKey" Then
        Else
            ' Nothing is read when g_strErrMessage is not "OK" on entry, so this depends on the
            ' state left by earlier calls.
            If g_strErrMessage <> "OK" Then
                Exit Sub
            End If

            ' Takes four characters of the group box caption, starting at its second character, as
            ' a log prefix.
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadData"

            '---Read---
            For iGrp = 0 To iCount - 1
                If m_flgTCP Then
                    sReturn = Modbus03H_TCP(g_iStation, iAddr + iGrp * 10, 10, False)       '>= C64: 10 words
                Else
                    sReturn = Modbus03H_RTU(g_iStation, iAddr + iGrp * 10, 10, False)       '>= C64: 10 words
                End If

                sTmp = ""
                sData = ""
                For i = 0 To 7
                    sTmp = Mid(sReturn, i * 4 + 1, 4)
                    ' Each four-hex-digit word becomes one character code. "0044" gives 68, which
                    ' is "D".
                    iTmp = Val("&H" & sTmp)
                    ' Only space, digits and ASCII letters are kept. Zero words and any other code
                    ' are dropped, as are words missing from a short reply.
                    If iTmp = 32 Then                           'Space
                        sData = sData & Chr(Val("&H" & sTmp))
                    ElseIf iTmp >= 48 And iTmp <= 57 Then                           '0..9
                        sData = sData & Chr(Val("&H" & sTmp))
                    ElseIf iTmp >= 65 And iTmp <= 90 Then         'Allow A..Z
                        sData = sData & Chr(Val("&H" & sTmp))
                    ElseIf iTmp >= 97 And iTmp <= 122 Then         'Allow a..z
                        sData = sData & Chr(Val("&H" & sTmp))
                    End If
                Next i
                ' Trim removes the space padding WriteData added, so "DO1" plus five spaces comes
                ' back as "DO1".
                txtDOAlias(iGrp).Text = Trim(sData)
            Next
        End If
    End Sub

    Private Sub cmdClearAlias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearAlias.Click
        Dim i As Integer
        For i = 0 To UBound(txtDOAlias)
            txtDOAlias(i).Text = ""
        Next i
    End Sub

    Private Sub cmdDefaultAlias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefaultAlias.Click
        Dim i As Integer
        For i = 0 To UBound(txtDOAlias)
            ' Gives box i the name "DO" followed by its index, for example "DO0" through "DO7".
            txtDOAlias(i).Text = "DO" & CStr(i)
        Next i
    End Sub

    Private Sub lblSerialNumber_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        Dim s As String = lblSerialNumber.Text
        ' Dashes are removed before copying. Nothing is copied when the result is empty.
        s = Replace(s, "-", "")
        If s <> "" Then
            Clipboard.SetText(s)
        End If
    End Sub

    Private Sub chkAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAuto.Click
        ' The placeholder text is shown while the box is disabled.
        If Not chkAuto.Checked Then     'AutoPolling disabled
            txtAuto.Text = "- - - -"
            txtAuto.Enabled = False
        Else
            ' Unchecking does not save the current value; this handler only reads m_sPreAuto back.
            txtAuto.Text = m_sPreAuto
            txtAuto.Enabled = True
        End If
    End Sub

    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        Dim iOpt As Integer
        Dim n, k As Integer

        iOpt = MsgBox(LoadLangString("0491") & Space(6) & vbCrLf & LoadLangString("9009"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "IO Utility")    'Do you want to apply default setting?
        ' Choosing No leaves every setting unchanged.
        If (iOpt = MsgBoxResult.No) Then Exit Sub

        '---CFS/PowerOnStartup---
        For n = 0 To m_iDO - 1
            ' Each output's comm-fail-safe and power-on buttons go back to the image at index 5
            ' with Tag "0", for outputs 0 to m_iDO-1.
            cmdCommFailSafe(n).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(n).Tag = "0"

            cmdPowerOnDO(n).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(n).Tag = "0"
        Next n

        txtTimeoutCFS.Text = 0
        ' m_flgShowMsg stays False through the CFS and Ethernet updates. It is set back to True
        ' only before the alias update, which is the last step.
        m_flgShowMsg = False
        cmdUpdateCFS_Click(sender, e)

        '---TCP/IP---
        txtSSID.Text = "18x-Series"
        txtPassword.Text = "88888888"
        txtID.Text = "1"
        cboProtocolEthernet.Text = "Modbus TCP/IP"
        optDHCP.Checked = True
        chkAuto.Checked = True
        txtAuto.Text = "600"

        txtIP1.Text = "192"
        txtIP2.Text = "168"
        txtIP3.Text = "50"
        txtIP4.Text = "3"

        txtMask1.Text = "255"
        txtMask2.Text = "255"
        txtMask3.Text = "255"
        txtMask4.Text = "0"

        txtGway1.Text = "192"
        txtGway2.Text = "168"
        txtGway3.Text = "50"
        txtGway4.Text = "1"
        txtLPort.Text = "502"
        cmdUpdateEthernet_Click(sender, e)

        '---Alias---
        m_flgShowMsg = True
        For k = 0 To UBound(txtDOAlias)
            txtDOAlias(k).Text = "DO" & CStr(k)
        Next
        ' Calls the button handler directly, so the default names pass through the same
        ' validation, pre-handle and init-mode checks as a user click.
        cmdUpdateAlias_Click(sender, e)
    End Sub

#End Region

End Class
