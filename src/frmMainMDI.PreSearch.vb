' Checks the COM settings form, runs a module search with the menus and toolbar locked, then
' restores the controls, reports the result and reopens the serial port. The checks run in a fixed
' order. Any failed check focuses the offending control, shows a localized warning and returns
' False before anything is disabled. Afterwards it reads shared state (g_strErrMessage,
' m_iSearchedModules, g_isInSearching) to decide what to show, and it closes any open TCP or UDP
' clients. It returns True only when the serial port reopens without a trapped error.
Partial Public Class frmMainMDI
    Inherits System.Windows.Forms.Form

    Private Function PreSearchModules() As Boolean
        ' Every runtime error below is skipped silently, so the only error the function checks is
        ' the one from opening the port at the end.
        On Error Resume Next

        Dim flg As Boolean
        flg = False
        If frmCOM.chkModbus0.Checked = True Then
            flg = True
        ElseIf frmCOM.chkModbus1.Checked = True Then
            flg = True
        End If
        If flg = False Then
            frmCOM.chkModbus0.Focus()
            MsgBox(LoadLangString("9027") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Return False
        End If

        ' Val reads leading digits and gives 0 for empty text. For example, "10" against "5" gives
        ' 10 > 5, which rejects the range, while equal values pass.
        If Val(frmCOM.txtStation0.Text) > Val(frmCOM.txtStation1.Text) Then
            frmCOM.txtStation0.Focus()
            MsgBox(LoadLangString("9028") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Return False
        End If

        flg = False
        Dim x As Integer
        ' LBound/UBound make this work for whatever size the control arrays have. One checked
        ' entry is enough to pass.
        For x = LBound(frmCOM.radSettings) To UBound(frmCOM.radSettings)
            If frmCOM.radSettings(x).Checked = True Then
                flg = True
                Exit For
            End If
        Next
        If Not flg Then
            frmCOM.radSettings0.Focus()
            MsgBox(LoadLangString("9029") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Return False
        End If

        flg = False
        For x = LBound(frmCOM.chkBaudRate) To UBound(frmCOM.chkBaudRate)
            If frmCOM.chkBaudRate(x).Checked = True Then
                flg = True
                Exit For
            End If
        Next
        If Not flg Then
            frmCOM.chkBaudRate0.Focus()
            MsgBox(LoadLangString("9030") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Return False
        End If
        DisableScreen()

        '-----下面开始
        frmCOM.txtTimeout.Enabled = False
        MenuItemFile.Enabled = False
        MenuItemSearch.Enabled = False
        MenuItemSearchStop.Enabled = True
        MenuItemRefresh.Enabled = False
        MenuItemLanguage.Enabled = False
        MenuItemHelp.Enabled = False
        ToolbarSave.Enabled = False
        ToolbarSearch.Enabled = False
        ToolbarSearchStop.Enabled = True
        ToolbarRefresh.Enabled = False
        ToolbarContents.Enabled = False
        ToolbarAbout.Enabled = False
        ' The first search after loading skips node removal. Every later search first clears the
        ' module nodes under g_SelectedNode.
        If m_flgJustLoaded Then
            m_flgJustLoaded = False
        ElseIf Not m_flgJustLoaded Then
            RemoveModuleNodes(g_SelectedNode)
        End If

        Status4.Text = LoadLangString("0912")
        TimerDisplay.Enabled = True
        Call SearchModules()
        Status4.Text = ""
        TimerDisplay.Enabled = False
        frmCOM.txtTimeout.Enabled = True
        MenuItemFile.Enabled = True
        MenuItemSearch.Enabled = True
        MenuItemSearchStop.Enabled = False
        MenuItemRefresh.Enabled = True
        MenuItemLanguage.Enabled = True
        MenuItemHelp.Enabled = True
        ToolbarSave.Enabled = True
        ToolbarSearch.Enabled = True
        ToolbarSearchStop.Enabled = False
        ToolbarRefresh.Enabled = True
        ToolbarContents.Enabled = True
        ToolbarAbout.Enabled = True

        EnableScreen()

        ' With g_iCOMPort = 3, the message is compared with "COM3 " followed by the disconnected
        ' text. A match leaves Search disabled and returns early, skipping the status reset and
        ' the port reopen.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ToolbarSearch.Enabled = False
            MenuItemSearch.Enabled = False
            Return False
        End If

        Status1.Text = ""
        Status2.Text = ""
        Status3.Text = ""
        Status4.Text = ""
        Status4.Image = Image16.Images(1)
        If m_iSearchedModules > 0 Then
            ' Raising the index and then growing arrModuleInfo with ReDim Preserve keeps its upper
            ' bound equal to the new index. For example, an index of 2 becomes 3 and the array
            ' becomes 0 to 3, keeping the existing entries.
            g_arrCOMModule(g_iModuleIndex).iarrModuleInfoIndex = g_arrCOMModule(g_iModuleIndex).iarrModuleInfoIndex + 1
            ReDim Preserve g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_arrCOMModule(g_iModuleIndex).iarrModuleInfoIndex)

            g_SelectedNode.Nodes.Add("COM" & g_iCOMPort, LoadLangString("0036"), 9, 10)
        End If

        frmTree.TreeView1.Focus()
        If g_isInSearching = True Then
            frmTree.TreeView1.Enabled = True
            MsgBox(LoadLangString("0901") & Space(6), MsgBoxStyle.Information, "DRADETO")
        Else
            frmTree.TreeView1.Enabled = True
            If Not g_flgYcTest Then MsgBox(LoadLangString("0902") & Space(6), MsgBoxStyle.Information, "DRADETO")
        End If

        frmTree.TreeView1.Focus()
        g_isInSearching = False

        If g_TcpClient IsNot Nothing Then
            If g_TcpClient.Connected = True Then
                g_TcpClient.Close()
            End If
        End If
        ' Both UDP clients depend on the same flag, which is not reset here.
        If g_isUdpOpen Then
            g_UdpSendClient.Close()
        End If
        If g_isUdpOpen Then
            g_UdpReceClient.Close()
        End If

        If SerialPort1.IsOpen Then SerialPort1.Close()

        SerialPort1.PortName = "COM" & g_iCOMPort
        SetSerialPortMDI(9600, "n", 8, 1)
        ' This clears any error skipped earlier, so the check below reflects only the Open call.
        Err.Clear()
        SerialPort1.Open()
        If Err.Number > 0 Then
            Return False
        End If

        Return True
    End Function

End Class
