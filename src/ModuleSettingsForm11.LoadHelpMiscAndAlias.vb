Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Threading
Imports System.Net.Sockets

' The Load handler, the address and connect members (SetIP, ConnectTcpClient, IsInitMode),
' the thermocouple offsets, CJC and sensor-table help, and the alias block, here for the
' eight AI aliases at 1415.
Partial Public Class ModuleSettingsForm11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load of the Ethernet 8-channel thermocouple screen. frmTree and the reload in TimerSearch
    ''' call it. Laid out like frm1812_Load (ModuleConfigForm) for the Ethernet part and
    ''' frm1219_Load (ModuleSettingsForm7) for the eight inputs.
    ''' </summary>
    Public Sub frm1819_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, iRow, iCol As Integer
        Dim row As DataGridViewRow
        Dim sData As String

        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' Redraw of the main window is held until LockWindowUpdate(0) at the end.
        LockWindowUpdate(CLng(frmMainMDI.Handle))

        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop4 = grpBurnoutSignal.Top + VScrollBar1.Value
        iTop6 = SSTabAnalog.Top + VScrollBar1.Value

        g_iDisconnectedCount = 0
        If g_isEthernetConnected Then
            _useTcp = True
            m_sIP = g_arrCOMModule(g_iModuleIndex).sIP
            m_sServerIP = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sServerIP
            m_sPortTx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortTx
            m_sPortRx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortRx
        Else
            _useTcp = False
        End If

        ' Control arrays, grids and captions are set up on the first load only.
        If Not g_flgReloadFrom Then
            Me.MdiParent = frmMainMDI
            picModule.Location = New Point(3, 5)

            cboInputCode(0) = cboCode0
            cboInputCode(1) = cboCode1
            cboInputCode(2) = cboCode2
            cboInputCode(3) = cboCode3
            cboInputCode(4) = cboCode4
            cboInputCode(5) = cboCode5
            cboInputCode(6) = cboCode6
            cboInputCode(7) = cboCode7

            picBurnOut(0) = picBurnOut0
            picBurnOut(1) = picBurnOut1
            picBurnOut(2) = picBurnOut2
            picBurnOut(3) = picBurnOut3
            picBurnOut(4) = picBurnOut4
            picBurnOut(5) = picBurnOut5
            picBurnOut(6) = picBurnOut6
            picBurnOut(7) = picBurnOut7

            cmdHelp(0) = cmdHelp0
            cmdHelp(1) = cmdHelp1
            cmdHelp(2) = cmdHelp2
            cmdHelp(3) = cmdHelp3
            cmdHelp(4) = cmdHelp4
            cmdHelp(5) = cmdHelp5
            cmdHelp(6) = cmdHelp6
            cmdHelp(7) = cmdHelp7

            ' The IP, mask and gateway arrays are indexed 1 to 4, one element per octet box.
            textIP(1) = txtIP1
            textIP(2) = txtIP2
            textIP(3) = txtIP3
            textIP(4) = txtIP4
            textMask(1) = txtMask1
            textMask(2) = txtMask2
            textMask(3) = txtMask3
            textMask(4) = txtMask4
            textGway(1) = txtGway1
            textGway(2) = txtGway2
            textGway(3) = txtGway3
            textGway(4) = txtGway4

            txtAIOffset(0) = txtAIOffset0
            txtAIOffset(1) = txtAIOffset1
            txtAIOffset(2) = txtAIOffset2
            txtAIOffset(3) = txtAIOffset3
            txtAIOffset(4) = txtAIOffset4
            txtAIOffset(5) = txtAIOffset5
            txtAIOffset(6) = txtAIOffset6
            txtAIOffset(7) = txtAIOffset7

            txtAIAlias(0) = txtAIAlias0
            txtAIAlias(1) = txtAIAlias1
            txtAIAlias(2) = txtAIAlias2
            txtAIAlias(3) = txtAIAlias3
            txtAIAlias(4) = txtAIAlias4
            txtAIAlias(5) = txtAIAlias5
            txtAIAlias(6) = txtAIAlias6
            txtAIAlias(7) = txtAIAlias7

            ' Eight rows, AI0 to AI7, in each grid. Formatting repeats every 4 columns as in
            ' the other analog screens; GridAI2 and GridAI3 also hide column 7.
            For Each grid As DataGridView In New DataGridView() {GridAI1, GridAI2, GridAI3}
                With grid
                    .RowCount = 8
                    .Columns(1).Width = .Columns(1).MinimumWidth
                    .Columns(1).Visible = False
                    If grid IsNot GridAI1 Then
                        .Columns(7).Width = .Columns(7).MinimumWidth
                        .Columns(7).Visible = False
                    End If
                    For iRow = 0 To .RowCount - 1
                        For iCol = 0 To .ColumnCount - 1
                            If iCol Mod 4 = 0 Then
                                .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor
                                .Rows(iRow).Cells(iCol).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            ElseIf iCol Mod 4 = 1 Then
                                .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor
                                .Rows(iRow).Cells(iCol).Style.ForeColor = Color.Blue
                            ElseIf iCol Mod 4 = 2 Then
                                .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor2
                                .Rows(iRow).Cells(iCol).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            ElseIf iCol Mod 4 = 3 Then
                                .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor2
                                .Rows(iRow).Cells(iCol).Style.ForeColor = Color.Blue
                            End If
                        Next iCol
                    Next iRow
                    If grid Is GridAI1 Then
                        For iRow = 0 To .RowCount - 1
                            .Rows(iRow).Cells(11).Value = "%"
                        Next iRow
                    End If
                    iCol = 0
                    For Each row In .Rows
                        If row.IsNewRow Then Continue For
                        row.HeaderCell.Value = "AI" & CStr(iCol)
                        row.HeaderCell.Style.Font = g_fFontC8
                        iCol = iCol + 1
                    Next row
                End With
            Next grid

            lblStation.Text = LoadLangString("1000")
            lblBaudRate.Text = LoadLangString("1003")
            lblParity.Text = LoadLangString("1004")
            lblDataBit.Text = LoadLangString("1005")
            lblStopBit.Text = LoadLangString("1006")
            lblProtocol.Text = LoadLangString("1007")
            lblFirmware.Text = LoadLangString("1008")

            TabTypeCode.Text = LoadLangString("0075")
            cmdRestoreCode.Text = g_strCmdRestore
            cmdUpdateCode.Text = g_strCmdUpdate

            TabEthernet.Text = " " & Replace(LoadLangString("0511"), "WiFi", "Ethernet")
            cmdRestoreEthernet.Text = g_strCmdRestore
            cmdUpdateEthernet.Text = g_strCmdUpdate

            TabAlias.Text = LoadLangString("0221")
            grpAIAlias.Text = " " & LoadLangString("1023") & " "
            cmdRestoreAlias.Text = g_strCmdRestore
            cmdUpdateAlias.Text = g_strCmdUpdate
            cmdClearAlias.Text = LoadLangString("0077")
            cmdDefaultAlias.Text = LoadLangString("0078")

            TabMisc.Text = LoadLangString("0079")
            cmdRestoreMisc.Text = g_strCmdRestore
            cmdUpdateMisc.Text = g_strCmdUpdate
            ' The range uses the local decimal separator, as typed by the user.
            grpAIOffset.Text = " Analog Input Offset Value(-327" & g_sDecimalSeparator & "67 ~ 327" & g_sDecimalSeparator & "67) "

            grpBurnoutSignal.Text = " " & LoadLangString("0071") & " "
            TabAnalog1.Text = LoadLangString("1023") & " Tab1"
            TabAnalog2.Text = LoadLangString("1023") & " Tab2"
            TabAnalog3.Text = LoadLangString("1023") & " Tab3"

            grpARModules.Font = g_fFontA9
            SSTabModule.Font = g_fFontA825
            For i = 0 To UBound(cboInputCode)
                cboInputCode(i).Font = g_fFontA8
                cmdHelp(i).Font = g_fFontA8
            Next i
            SSTabAnalog.Font = g_fFontA825
            GridAI1.RowsDefaultCellStyle.Font = g_fFontA8
            GridAI2.RowsDefaultCellStyle.Font = g_fFontA8
            GridAI3.RowsDefaultCellStyle.Font = g_fFontA8
        End If

        ' A "*" as the second character of the node text marks a module in update mode.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            g_flgUpdate = True
        Else
            g_flgUpdate = False
        End If
        g_flgQueryDIDO = True

        ' Every setting can be edited only in update mode.
        For i = 0 To UBound(cboInputCode)
            cboInputCode(i).Enabled = g_flgUpdate
        Next i
        cmdRestoreCode.Enabled = g_flgUpdate
        cmdUpdateCode.Enabled = g_flgUpdate

        chkAuto.Enabled = g_flgUpdate
        txtAuto.Enabled = g_flgUpdate

        For i = 0 To UBound(txtAIAlias)
            txtAIAlias(i).Enabled = g_flgUpdate
        Next i
        cmdClearAlias.Enabled = g_flgUpdate
        cmdDefaultAlias.Enabled = g_flgUpdate
        cmdRestoreAlias.Enabled = g_flgUpdate
        cmdUpdateAlias.Enabled = g_flgUpdate

        txtCJCOffset.Enabled = g_flgUpdate
        For i = 0 To UBound(txtAIOffset)
            txtAIOffset(i).Enabled = g_flgUpdate
        Next i
        cmdRestoreMisc.Enabled = g_flgUpdate
        cmdUpdateMisc.Enabled = g_flgUpdate

        ' Over Ethernet the status bar shows the server IP and the link to the module's page;
        ' on a serial link it shows the line settings and the link is hidden.
        If g_isEthernetConnected Then
            frmMainMDI.Status1.Text = g_strConnectType
            frmMainMDI.Status3.Text = "IP : " & m_sServerIP
            lnkToIP.Visible = True
            lnkToIP.Text = "http://" & m_sServerIP
        Else
            frmMainMDI.Status1.Text = g_sProtocol
            frmMainMDI.Status3.Text = g_strSettings & " " & CStr(g_iBaudRate) & "," & g_sSettings
            lnkToIP.Visible = False
        End If
        frmMainMDI.Status2.Text = g_strStation & " " & CStr(g_iStation)
        g_flgStopQuerying = False

        ' Serial number: six registers from 214, shown as six groups joined by "-".
        sData = ""
        If g_sGartatiaKey = "GartatiaKey" Then
            sData = "000100020003000400050006"
        ElseIf _useTcp Then
            sData = Modbus03H_TCP(g_iStation, 214, 6, False)
        Else
            sData = Modbus03H_RTU(g_iStation, 214, 6, False)
        End If
        If sData = "" Then
            lblSerialNumber.Text = sData
        Else
            lblSerialNumber.Text = Mid(sData, 1, 4) & "-" & Mid(sData, 5, 4) & "-" & Mid(sData, 9, 4) & "-" & _
                Mid(sData, 13, 4) & "-" & Mid(sData, 17, 4) & "-" & Mid(sData, 21, 4)
        End If

        ReadModuleCommParameters(g_SelectedNode.Text)
        g_iPreBaudRate = g_iBaudRate

        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        Else
            ClearDIDOForTimeout("Disconnected")
        End If

        ReadAIType(False)
        ReadEthernet(False)
        SetIP()
        ReadData(1415, 8)
        ReadMisc(False)
        m_flgBypassScanIP = False

        txtSSID.Enabled = g_flgUpdate
        txtPassword.Enabled = g_flgUpdate
        txtID.Enabled = g_flgUpdate
        cboProtocolEthernet.Enabled = g_flgUpdate
        optDHCP.Enabled = g_flgUpdate
        optUseIP.Enabled = g_flgUpdate
        txtLPort.Enabled = g_flgUpdate
        txtRPort.Enabled = g_flgUpdate
        cmdRestoreEthernet.Enabled = g_flgUpdate
        cmdUpdateEthernet.Enabled = g_flgUpdate

        ' Started after the initial reads, so the timer's work does not overlap them.
        TimerSearch.Enabled = True

        ReadGridAI2()
        ReadGridAI3()

        grpARModules.Text = " " & g_sCaption & " Modbus "
        LockWindowUpdate(0)
        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False
        m_flgLoaded = True
    End Sub

    Private Sub optDHCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDHCP.Click
        SetIP()
    End Sub

    Private Sub optUseIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseIP.Click
        SetIP()
    End Sub

    ''' <summary>
    ''' Static IP, mask and gateway fields are editable only when DHCP is off and g_flgUpdate is
    ''' True. In every other case they are disabled and their labels are greyed.
    ''' </summary>
    Private Sub SetIP()
        Dim iChecked As Boolean
        iChecked = optDHCP.Checked
        If iChecked = True Then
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
            lblM1.ForeColor = Color.Gray
            lblM2.ForeColor = Color.Gray
            lblM3.ForeColor = Color.Gray
            lblG1.ForeColor = Color.Gray
            lblG2.ForeColor = Color.Gray
            lblG3.ForeColor = Color.Gray
        Else
            If g_flgUpdate = True Then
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
                lblM1.ForeColor = Color.Black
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
                lblM1.ForeColor = Color.Gray
                lblM2.ForeColor = Color.Gray
                lblM3.ForeColor = Color.Gray
                lblG1.ForeColor = Color.Gray
                lblG2.ForeColor = Color.Gray
                lblG3.ForeColor = Color.Gray
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on its own thread as the connect watchdog, with g_iConnectTimeout in milliseconds. If
    ''' the socket is still not connected after the wait, closing it ends the blocking Connect in
    ''' ConnectTcpClient with an exception, whose text becomes the returned message. On Error Resume
    ''' Next hides any failure of the check itself.
    ''' </summary>
    Private Sub CheckConnect()
        Dim iConnectTimeout As Integer
        Dim client As TcpClient = g_TcpClient

        iConnectTimeout = g_iConnectTimeout
        System.Threading.Thread.Sleep(iConnectTimeout)

        On Error Resume Next
        If client.Connected = False Then
            client.Close()
        End If
    End Sub

    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String
        Dim iPortTx As Integer
        Dim ipLocalEndPoint As System.Net.IPEndPoint
        Dim tThread As Thread

        ' Both parses sit outside the Try, so an empty or non-numeric port, or an invalid sIP,
        ' throws to the caller instead of returning a message.
        iPortTx = Integer.Parse(m_sPortTx)
        ' Port 0 lets the OS pick the local port, while sIP fixes which local address the
        ' connection leaves from.
        ipLocalEndPoint = New System.Net.IPEndPoint(System.Net.IPAddress.Parse(sIP), 0)

        Try
            g_TcpClient = Nothing
            ' Must be set before the watchdog thread starts, because CheckConnect reads it on
            ' entry.
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            g_TcpClient = New TcpClient(ipLocalEndPoint)
            tThread = New Thread(AddressOf CheckConnect)
            tThread.Start()
            g_TcpClient.Connect(sServerIP, iPortTx)
            ' False keeps Nagle's algorithm on.
            g_TcpClient.NoDelay = False
        Catch ex As Threading.ThreadAbortException
            ' Every failure path sets g_iDisconnectedCount to 10 and returns the exception text;
            ' only success returns "OK".
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As ArgumentOutOfRangeException
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As SocketException
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As Exception
            g_iDisconnectedCount = 10
            Return ex.Message
        End Try

        Return "OK"
    End Function

    ''' <summary>
    ''' Reads one holding register at &amp;HDF with function 03. An empty reply means the read
    ''' failed, and the error text is shown. "0001" shows message 0922 and blocks the action. Any
    ''' other value returns True.
    ''' </summary>
    Private Function IsInitMode() As Boolean
        Dim iData As String
        If _useTcp = True Then
            iData = Modbus03H_TCP(g_iStation, &HDF, 1, False)
        Else
            iData = Modbus03H_RTU(g_iStation, &HDF, 1, False)
        End If
        If iData = "" Then
            SettingForUpdateOK(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            IsInitMode = False
        ElseIf iData = "0001" Then
            SettingForUpdateOK(LoadLangString("0922") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            IsInitMode = False
        Else
            IsInitMode = True
        End If
    End Function

    Private Function isInNormalMode() As Boolean
        Dim sResult As String

        If _useTcp = True Then
            sResult = Modbus03H_TCP(g_iStation, &HDF, 1, False)
        ElseIf g_sProtocol = "RTU" Then
            sResult = Modbus03H_RTU(g_iStation, &HDF, 1, False)
        Else
            sResult = Modbus03H_ASCII(g_iStation, &HDF, 1, False)
        End If

        ' Only "0001" gives True, so a failed read (empty reply) also returns False and looks the
        ' same as init mode.
        isInNormalMode = IIf(sResult = "0001", True, False)
    End Function

    Private Sub cmdHelp0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp0.Click
        GetHelp(0)
    End Sub

    Private Sub cmdHelp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp1.Click
        GetHelp(1)
    End Sub

    Private Sub cmdHelp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp2.Click
        GetHelp(2)
    End Sub

    Private Sub cmdHelp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp3.Click
        GetHelp(3)
    End Sub

    Private Sub cmdHelp4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp4.Click
        GetHelp(4)
    End Sub

    Private Sub cmdHelp5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp5.Click
        GetHelp(5)
    End Sub

    Private Sub cmdHelp6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp6.Click
        GetHelp(6)
    End Sub

    Private Sub cmdHelp7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp7.Click
        GetHelp(7)
    End Sub

    ''' <summary>
    ''' Picks the help page from the prefix of the row's input code. Codes with no matching prefix
    ''' open nothing.
    ''' </summary>
    Private Sub GetHelp(ByVal iRow As Integer)
        Dim sInput As String
        sInput = cboInputCode(iRow).Text
        Me.Cursor = Cursors.WaitCursor
        ' Polling is stopped while the modal help is open. It is always turned back on afterwards,
        ' even if it was off before the call.
        TimerSearch.Enabled = False
        If Mid(sInput, 1, 1) = "J" Then
            frmHelpWide.f_sPass = "TypeJ"
            frmHelpWide.ShowDialog()

        ElseIf Mid(sInput, 1, 1) = "K" Then
            frmHelpWide.f_sPass = "TypeK"
            frmHelpWide.ShowDialog()

        ElseIf Mid(sInput, 1, 3) = "T (" Then
            frmHelpWide.f_sPass = "TypeT"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 1) = "E" Then
            frmHelpWide.f_sPass = "TypeE"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 1) = "R" Then
            frmHelpWide.f_sPass = "TypeR"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 1) = "S" Then
            frmHelpWide.f_sPass = "TypeS"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 1) = "B" Then
            frmHelpWide.f_sPass = "TypeB"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 5) = "10K-2" Then
            frmHelpWide.f_sPass = "10K-2"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 5) = "10K-3" Then
            frmHelpWide.f_sPass = "10K-3"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 4) = "6.8K" Then
            frmHelpNarrow.f_sPass = "6.8K"
            frmHelpNarrow.ShowDialog()

        ElseIf Mid(sInput, 1, 4) = "4.7K" Then
            frmHelpNarrow.f_sPass = "4.7K"
            frmHelpNarrow.ShowDialog()

        ElseIf Mid(sInput, 1, 4) = "3.3K" Then
            frmHelpNarrow.f_sPass = "3.3K"
            frmHelpNarrow.ShowDialog()

        ElseIf Mid(sInput, 1, 2) = "3K" Then
            frmHelpWide.f_sPass = "3K"
            frmHelpWide.ShowDialog()

        ElseIf Mid(sInput, 1, 4) = "2.7K" Then
            frmHelpNarrow.f_sPass = "2.7K"
            frmHelpNarrow.ShowDialog()
        ElseIf Mid(sInput, 1, 6) = "2.252K" Then
            frmHelpWide.f_sPass = "2.252K"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 4) = "2.1K" Then
            frmHelpNarrow.f_sPass = "2.1K"
            frmHelpNarrow.ShowDialog()
        ElseIf Mid(sInput, 1, 2) = "2K" Then
            frmHelpNarrow.f_sPass = "2K"
            frmHelpNarrow.ShowDialog()

        ElseIf Mid(sInput, 1, 4) = "1.5K" Then
            frmHelpNarrow.f_sPass = "1.5K"
            frmHelpNarrow.ShowDialog()
        ElseIf Mid(sInput, 1, 2) = "1K" Then
            frmHelpWide.f_sPass = "1K"
            frmHelpWide.ShowDialog()
        End If
        TimerSearch.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdRestoreMisc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRestoreMisc.Click
        Dim success As Boolean

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        ' DiscardInBuffer raises an error on a port that is not open. Err.Number then marks the
        ' COM port as disconnected instead of stopping the handler.
        On Error Resume Next
        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected() 'Change UI in Frmain
                Exit Sub
            End If
        End If

        ' Parameters are restored even on failure, and the success box is shown only after a full
        ' read.
        success = ReadMisc(False)
        Call SettingParams(TimerSearch)
        If Not success Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), vbInformation, "DRADETO")
    End Sub

    Private Function ReadMisc(ByVal flgAlarm As Boolean) As Boolean
        Dim sData, str As String
        Dim i As Integer

        ' Exit Function here leaves the result False, so callers show no success message.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        End If

        If g_strErrMessage <> "OK" Then
            ReadMisc = False
            Exit Function
        End If

        sData = ""
        If _useTcp Then
            sData = Modbus03H_TCP(g_iStation, 221, 12, False)
        Else
            If g_sProtocol = "RTU" Then
                sData = Modbus03H_RTU(g_iStation, 221, 12, False)
            ElseIf g_sProtocol = "ASCII" Then
                sData = Modbus03H_ASCII(g_iStation, 221, 12, False)
            End If
        End If

        ' This must be checked before the generic error test below, because the disconnected
        ' message is also not "OK".
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Return False
        End If

        If g_strErrMessage <> "OK" OrElse sData = "" Then
            ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm Then MsgBox(g_strErrMessage & Space(6), vbExclamation, "DRADETO")
            Return False
        End If

        ' The 12 registers start at 221, and each one takes four hex characters. Characters 1-4
        ' hold register 221 (CJC), and 13-16 hold register 224, the CJC offset that cmdUpdateMisc
        ' writes.
        str = Mid(sData, 1, 4)
        CjcTextBox.Text = GetReadValue(str)

        str = Mid(sData, 13, 4)
        txtCJCOffset.Text = GetReadValue(str)

        'AI Offset
        For i = 0 To UBound(txtAIOffset)
            ' Offset i is register 225 + i. For i = 7 this reads characters 45-48, the last of the
            ' 48 returned.
            str = Mid(sData, i * 4 + 17, 4)
            txtAIOffset(i).Text = GetReadValue(str)
        Next i

        ReadMisc = True
    End Function

    Private Sub ReadCJC()
        Dim sData As String

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        sData = ""
        If _useTcp Then
            sData = Modbus03H_TCP(g_iStation, 221, 1, False)
        Else
            If g_sProtocol = "RTU" Then
                sData = Modbus03H_RTU(g_iStation, 221, 1, False)
            ElseIf g_sProtocol = "ASCII" Then
                sData = Modbus03H_ASCII(g_iStation, 221, 1, False)
            End If
        End If

        If g_strErrMessage <> "OK" OrElse sData = "" Then
            Exit Sub
        End If

        ' Only one register is read, so the whole reply is a single four-digit value.
        CjcTextBox.Text = GetReadValue(sData)
    End Sub

    ''' <summary>
    ''' Registers hold signed hundredths in two's complement: 1234 reads as "12.34", 5 as "0.05",
    ''' and 65535 as 65536 - 65535 = 1, shown as "-0.01".
    ''' </summary>
    Private Function GetReadValue(ByVal sHex As String) As String
        Dim str As String
        Dim decValue, iTemp As Integer

        str = sHex
        decValue = CLng(GetHexValue(str))

        If decValue <= 32767 Then
            str = CStr(decValue)
            iTemp = Len(CStr(decValue))
            If iTemp = 1 Then
                str = "0" & g_sDecimalSeparator & "0" & str

            ElseIf iTemp = 2 Then
                str = "0" & g_sDecimalSeparator & str
            Else
                str = CStr(decValue \ 100) & g_sDecimalSeparator & Strings.Right(str, 2)
            End If

        Else
            ' Values above 32767 are negative; this gives their magnitude, and the minus sign is
            ' added afterwards.
            decValue = 65536 - decValue
            str = CStr(decValue)
            iTemp = Len(CStr(decValue))

            If iTemp = 1 Then
                str = "0" & g_sDecimalSeparator & "0" & str

            ElseIf iTemp = 2 Then
                str = "0" & g_sDecimalSeparator & str
            Else
                str = CStr(decValue \ 100) & g_sDecimalSeparator & Strings.Right(str, 2)
            End If
            str = "-" & str
        End If

        GetReadValue = str

    End Function

    Private Sub cmdUpdateAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateAlias.Click
        Dim i As Integer
        Dim p As Integer
        Dim Length As Integer

        ' Every box is checked before anything is sent, so one bad name stops the whole write
        ' and no register changes. This check is needed because pasted text does not raise
        ' KeyPress and so skips the per-key filters.
        For i = 0 To UBound(txtAIAlias)
            Length = Len(txtAIAlias(i).Text)
            For p = 1 To Length
                If Asc(Mid(txtAIAlias(i).Text, p, 1)) <> System.Windows.Forms.Keys.Back Then
                    If (Asc(Mid(txtAIAlias(i).Text, p, 1)) < 48 Or Asc(Mid(txtAIAlias(i).Text, p, 1)) > 57) Then
                        If Asc(Mid(txtAIAlias(i).Text, p, 1)) = System.Windows.Forms.Keys.Space Then
                        ElseIf ((Asc(Mid(txtAIAlias(i).Text, p, 1)) >= 65 And Asc(Mid(txtAIAlias(i).Text, p, 1)) <= 90) Or (Asc(Mid(txtAIAlias(i).Text, p, 1)) >= 97 And Asc(Mid(txtAIAlias(i).Text, p, 1)) <= 122)) Then

                        Else
                            ' The offending box is focused and its whole text selected, so the
                            ' operator can retype it directly.
                            txtAIAlias(i).Focus()
                            txtAIAlias(i).SelectionStart = 0
                            txtAIAlias(i).SelectionLength = Len(txtAIAlias(i).Text)
                            MsgBox(LoadLangString("0076") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                            Exit Sub
                        End If
                    End If
                End If
            Next p
        Next i
		
		
        ' Validation runs before these checks, so a bad name is reported even when the device
        ' is not ready.
        If Not CommandButtonPreHandle(Me.TimerSearch) Then Exit Sub
        If Not IsInitMode Then Exit Sub
		
		
		WriteData(1415, 8)
		
        ' On failure, SettingParams runs before the message box is shown. Either the failure
        ' path or SettingForUpdateOK ends each click.
        If g_strErrMessage <> "OK" Then
            Call SettingParams(Me.TimerSearch)
            MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "ATC")
            Exit Sub

        End If

        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.TimerSearch, True)

    End Sub

    Private Sub cmdRestoreAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRestoreAlias.Click
        If Not CommandButtonPreHandle(Me.TimerSearch) Then Exit Sub
        If Not IsInitMode Then Exit Sub
		
		' ReadData overwrites all 8 boxes with the device's names, discarding unsaved edits.
		ReadData(1415, 8)
        If g_strErrMessage <> "OK" Then
            Call SettingParams(Me.TimerSearch)
            MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "ATC")

        Else
            SettingForUpdateOK(LoadLangString("0512") & Space(6), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.TimerSearch, True)

        End If

    End Sub

    Private Sub WriteData(ByVal iAddr As Integer, ByVal iCount As Integer)

        Dim i As Integer
        Dim p As Integer
        Dim strPara As String
        Dim strTemp As String
        Dim sTemp As String
        Dim asciinum As Int32
        Dim strAlias As String


        strPara = ""
        strTemp = ""

        For i = 0 To iCount - 1

            strPara = ""
			' Names are padded with spaces and cut to exactly 8 characters, so longer text is
			' truncated without warning. For example, "AI3" is sent as "AI3" followed by five
			' spaces.
			strTemp = VB.Left(txtAIAlias(i).Text & "        ", 8)
			
			For p = 1 To 8


                sTemp = VB.Mid(strTemp, p, 1)
                asciinum = Asc(sTemp)
                ' Each character becomes one 16-bit register, written as four hex digits. For
                ' example, "A" (65) gives Hex "41", then "00041", and the right four digits
                ' are "0041". An 8-character name is therefore a 32-digit parameter string.
                strAlias = VB.Right("000" & Hex(asciinum), 4)
                strPara = strPara & strAlias
            Next p
			
            If _useTcp Then
                ' Blocks are 10 registers apart, but only the first 8 are written. Input 2
                ' starts at 1415 + 20 = 1435.
                strTemp = Modbus10H_TCP(g_iStation, iAddr + i * 10, 8, strPara)
            Else
                strTemp = Modbus10H_RTU(g_iStation, iAddr + i * 10, 8, strPara)
            End If
        Next i

    End Sub

    Private Sub ReadData(ByVal iAddr As Integer, ByVal iCount As Integer)

        Dim i As Integer
        Dim strPara As String
        Dim strTemp As String
        Dim asciinum As Int32
        Dim strAlias As String
        Dim k As Integer
		
		
        ' Reading is skipped when this key holds that literal, or when g_strErrMessage already
        ' shows an earlier failure. In either case the text boxes keep their current contents.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Then
            Exit Sub
        End If

        ' The log tag is characters 2 to 5 of the group box caption, followed by "ReadData".
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadData"
		
        For i = 0 To iCount - 1

            If _useTcp Then
                ' Ten registers are read per block, but only the first 8 are decoded below.
                strTemp = Modbus03H_TCP(g_iStation, iAddr + i * 10, 10, False)
            Else
                strTemp = Modbus03H_RTU(g_iStation, iAddr + i * 10, 10, False)
            End If
			
            strPara = ""
            strAlias = ""
            For k = 0 To 7

                strPara = Mid(strTemp, k * 4 + 1, 4)

                asciinum = Val("&H" & strPara)

                ' Only space, digits and ASCII letters are kept, matching what the input
                ' filters accept. Any other register value, including zero from a cleared
                ' block, is dropped.
                If asciinum = 32 Then

                    strAlias = strAlias & (Chr(Val("&H" & strPara)))

                ElseIf asciinum >= 48 And asciinum <= 57 Then

                    strAlias = strAlias & (Chr(Val("&H" & strPara)))



                ElseIf asciinum >= 65 And asciinum <= 90 Then

                    strAlias = strAlias & (Chr(Val("&H" & strPara)))

                ElseIf asciinum >= 97 And asciinum <= 122 Then


                    strAlias = strAlias & (Chr(Val("&H" & strPara)))
                Else
                End If
            Next k

            ' Trim removes the padding spaces added by WriteData, so a name written as "AI3"
            ' plus spaces reads back as "AI3".
            txtAIAlias(i).Text = Trim(strAlias)

			
        Next i
		
		
    End Sub

    Private Sub cmdClearAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClearAlias.Click
        Dim i As Integer

        For i = 0 To UBound(txtAIAlias)
            ' This only empties the boxes. The device is unchanged until Update is clicked,
            ' which then writes eight spaces per input.
            txtAIAlias(i).Text = ""
        Next

    End Sub

    Private Sub cmdDefaultAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDefaultAlias.Click

        Dim i As Integer

        For i = 0 To UBound(txtAIAlias)
            ' Default names run from "AI0" to "AI7". All of them fit within the 8-character
            ' limit used by WriteData.
            txtAIAlias(i).Text = "AI" & i

        Next

    End Sub

End Class
