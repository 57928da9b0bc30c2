Option Strict Off
Option Explicit On

Partial Public Class DigitalOutputForm6
    Inherits System.Windows.Forms.Form

#Region "Form Load, Resize & Scroll"

    ''' <summary>
    ''' Opens the 3016 (RF logic) screen: sets up the control arrays and the mapping grid on first
    ''' load, picks the edit mode from the tree node text, reads line settings, CFS, power-on
    ''' outputs and the RF run/stop, control-mode and button settings, then starts polling.
    ''' </summary>
    Public Sub frm3016_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sModInfo As String
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer

        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' Screen updates stay locked until LockWindowUpdate(0) near the end of this method.
        LockWindowUpdate(CLng(frmMainMDI.Handle))

        ' Unscrolled positions; VScrollBar1_ValueChanged offsets the panels from them.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = grpDO.Top + VScrollBar1.Value
        iTop4 = grpDI.Top + VScrollBar1.Value
        iTop5 = SSTabRFValue.Top + VScrollBar1.Value

        ' On a reload the parent, control arrays and grid columns are already set.
        If g_flgReloadFrom = False Then
            Me.MdiParent = frmMainMDI
            picModule.Location = New System.Drawing.Point(3, 5)

            _diCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
            DoCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh

            cmdDO(0) = cmdDO0 : cmdDO(1) = cmdDO1 : cmdDO(2) = cmdDO2 : cmdDO(3) = cmdDO3
            cmdDO(4) = cmdDO4 : cmdDO(5) = cmdDO5 : cmdDO(6) = cmdDO6 : cmdDO(7) = cmdDO7
            cmdCommFailSafe(0) = cmdCommFailSafe0 : cmdCommFailSafe(1) = cmdCommFailSafe1 : cmdCommFailSafe(2) = cmdCommFailSafe2 : cmdCommFailSafe(3) = cmdCommFailSafe3
            cmdCommFailSafe(4) = cmdCommFailSafe4 : cmdCommFailSafe(5) = cmdCommFailSafe5 : cmdCommFailSafe(6) = cmdCommFailSafe6 : cmdCommFailSafe(7) = cmdCommFailSafe7
            cmdPowerOnDO(0) = cmdPowerOnDO0 : cmdPowerOnDO(1) = cmdPowerOnDO1 : cmdPowerOnDO(2) = cmdPowerOnDO2 : cmdPowerOnDO(3) = cmdPowerOnDO3
            cmdPowerOnDO(4) = cmdPowerOnDO4 : cmdPowerOnDO(5) = cmdPowerOnDO5 : cmdPowerOnDO(6) = cmdPowerOnDO6 : cmdPowerOnDO(7) = cmdPowerOnDO7
            picDI(0) = picDI0 : picDI(1) = picDI1 : picDI(2) = picDI2 : picDI(3) = picDI3
            picDI(4) = picDI4 : picDI(5) = picDI5 : picDI(6) = picDI6 : picDI(7) = picDI7

            txtCounter(0) = txtCounter0 : txtCounter(1) = txtCounter1 : txtCounter(2) = txtCounter2 : txtCounter(3) = txtCounter3
            txtCounter(4) = txtCounter4 : txtCounter(5) = txtCounter5 : txtCounter(6) = txtCounter6 : txtCounter(7) = txtCounter7
            txtCounter(8) = txtCounter8 : txtCounter(9) = txtCounter9 : txtCounter(10) = txtCounter10 : txtCounter(11) = txtCounter11
            txtCounter(12) = txtCounter12 : txtCounter(13) = txtCounter13 : txtCounter(14) = txtCounter14 : txtCounter(15) = txtCounter15
            txtTimer(0) = txtTimer0 : txtTimer(1) = txtTimer1 : txtTimer(2) = txtTimer2 : txtTimer(3) = txtTimer3
            txtTimer(4) = txtTimer4 : txtTimer(5) = txtTimer5 : txtTimer(6) = txtTimer6 : txtTimer(7) = txtTimer7
            txtTimer(8) = txtTimer8 : txtTimer(9) = txtTimer9 : txtTimer(10) = txtTimer10 : txtTimer(11) = txtTimer11
            txtTimer(12) = txtTimer12 : txtTimer(13) = txtTimer13 : txtTimer(14) = txtTimer14 : txtTimer(15) = txtTimer15

            With GridMapping
                .ColumnCount = 4
                .Columns(0).Width = 63
                .Columns(0).HeaderText = "Location"
                .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(1).Width = 43
                .Columns(1).HeaderText = "Type"
                .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(2).Width = 43
                .Columns(2).HeaderText = "Value"
                .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(3).Width = .Width - 152
                .Columns(3).HeaderText = "Description"
                .Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
                ' One row per DI channel, then one per DO channel (DisplayDIDO fills them).
                .RowCount = _diCount + DoCount
                For j = 0 To .RowCount - 1
                    For m = 0 To .ColumnCount - 1
                        .Rows(j).Cells(m).Style.Font = g_fFontA9
                    Next m
                Next j
            End With

            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate
            TabMapping.Text = LoadLangString("1050")
            TabCFS.Text = LoadLangString("1051")
            TabPODO.Text = LoadLangString("1052")
            cmdRestoreCFS.Text = g_strCmdRestore
            cmdUpdateCFS.Text = g_strCmdUpdate
            cmdRestorePODO.Text = g_strCmdRestore
            cmdUpdatePODO.Text = g_strCmdUpdate
            grpDO.Text = " " & LoadLangString("1020") & " "
            grpDI.Text = " " & LoadLangString("1021") & " "
        End If

        ' A "*" in the second character marks a module in update mode.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sModInfo = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            i = InStr(g_SelectedNode.Text, ")")
            sModInfo = Mid(g_SelectedNode.Text, i + 1, Len(g_SelectedNode.Text) - i)
            g_flgUpdate = False
        End If

        g_flgQueryDIDO = True

        txtTimeoutCFS.Enabled = g_flgUpdate
        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdRestorePODO.Enabled = g_flgUpdate
        cmdUpdateCFS.Enabled = g_flgUpdate
        cmdUpdatePODO.Enabled = g_flgUpdate
        frmMainMDI.Status1.Text = g_sProtocol
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings

        g_flgStopQuerying = False
        ReadModuleCommParameters(g_SelectedNode.Text)
        g_iPreBaudRate = g_iBaudRate

        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        Else
            ClearDIDOForTimeout("Disconnected")
        End If

        ReadCFS(False)
        ReadPODO(False)
        ReadRFSwitch(False, False)
        ReadRFControlMode(False, False)
        ReadRFButtonControl(False, False)

        TimerSearch.Enabled = True
        grpARModules.Text = " " & g_sCaption & " Modbus "

        LockWindowUpdate(0)
        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False
        ' Set last, so Resize does nothing until loading has finished.
        m_flgLoaded = True
    End Sub

    Private Sub frm3016_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If m_flgLoaded = False Then Exit Sub
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        grpDO.Top = iTop3 - VScrollBar1.Value
        grpDI.Top = iTop4 - VScrollBar1.Value
        SSTabRFValue.Top = iTop5 - VScrollBar1.Value
    End Sub

#End Region

#Region "Module Comm Parameters"

    ''' <summary>
    ''' Writes station, protocol, baud, parity and stop bits to registers 299-303 of station 0;
    ''' each write must echo its value before the next starts.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim StationHex As String
        Dim RespondData As String
        Dim StationDec As String
        Dim sCode As String = Nothing

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next
        ' Guards against a second update while one is running; every exit below clears it.
        If m_flgExitUpdate Then Exit Sub
        m_flgExitUpdate = True

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            m_flgExitUpdate = False
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        StationDec = txtDec.Text
        ' Expected echo: 26 gives "001A".
        StationHex = Strings.Right("000" & Hex(StationDec), 4)
        RespondData = Modbus06H_RTU(0, 299, StationDec, False)
        Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        If RespondData <> StationHex Then
            ErrHandle()
            Exit Sub
        End If
        txtHex.Text = "*" & Strings.Right(RespondData, 2)

        If cboProtocol.Text = "Modbus-RTU" Then
            sCode = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            sCode = "0001"
        Else
            sCode = "0002"
        End If
        RespondData = Modbus06H_RTU(0, 300, sCode, False)
        Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        If RespondData <> sCode Then
            ErrHandle()
            Exit Sub
        End If

        Select Case cboBaudRate.Text
            Case "1200" : sCode = "0000"
            Case "2400" : sCode = "0001"
            Case "4800" : sCode = "0002"
            Case "9600" : sCode = "0003"
            Case "14400" : sCode = "0004"
            Case "19200" : sCode = "0005"
            Case "28800" : sCode = "0006"
            Case "38400" : sCode = "0007"
            Case "57600" : sCode = "0008"
            Case "115200" : sCode = "0009"
            Case "230400" : sCode = "0010"
            Case "460800" : sCode = "0011"
            Case "921600" : sCode = "0012"
        End Select
        RespondData = Modbus06H_RTU(0, 301, sCode, False)
        Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        ' The echo is hex, the code decimal text: "000A" and "0010" are both 10.
        If RespondData = "" Or Val("&H" & RespondData) <> Val(sCode) Then
            ErrHandle()
            Exit Sub
        End If

        If cboParity.Text = "None" Then
            sCode = "0000"
        ElseIf cboParity.Text = "Odd" Then
            sCode = "0001"
        ElseIf cboParity.Text = "Even" Then
            sCode = "0002"
        End If
        RespondData = Modbus06H_RTU(0, 302, sCode, False)
        Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        If RespondData <> sCode Then
            ErrHandle()
            Exit Sub
        End If

        If cboStopBits.Text = "1" Then
            sCode = "0000"
        ElseIf cboStopBits.Text = "2" Then
            sCode = "0001"
        End If
        RespondData = Modbus06H_RTU(0, 303, sCode, False)
        Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        If RespondData <> sCode Then
            ErrHandle()
            Exit Sub
        End If

        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
        SettingForUpdateOK(g_strUpdateSuccess, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, TimerSearch, True)
    End Sub

    Private Sub ErrHandle()
        g_strErrMessage = g_strTimeout
        ClearDIDOForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub

    Private Sub DisconnectedHandle()
        RemoveModuleNodes(g_SelectedNode)
        Me.Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATC")
        m_flgExitUpdate = False
    End Sub

#End Region

End Class
