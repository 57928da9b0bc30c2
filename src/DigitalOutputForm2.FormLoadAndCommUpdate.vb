' Sets up a digital I/O module page inside the main MDI window and writes the module's serial
' settings back to it over Modbus. Load wires control arrays, captions and fonts once, then on
' every pass reads the selected tree node to pick update or mapping mode, reads the comm
' parameters, fail-safe and power-on values, and starts TimerSearch. A vertical scroll bar shifts
' four groups relative to origins saved at load. The update button writes station, protocol, baud
' rate, parity and stop bits to registers 299 to 303 in that order, stopping at the first reply
' that does not echo the sent value.
Imports System.Threading
Imports System.Text
Imports Microsoft.Office.Interop
Imports WindowsApplication1.modModbusASCC
Imports WindowsApplication1.modModbusRTU
Imports WindowsApplication1.modOperation
Imports WindowsApplication1.modOperationMDI

Partial Public Class DigitalOutputForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs both on first load and when g_flgReloadFrom is set. Only the first pass builds the
    ''' control arrays, grid, captions and fonts. Node parsing, mode switching and device reads run
    ''' on every pass.
    ''' </summary>
    Private Sub frm1060_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' LockWindowUpdate freezes painting of the main MDI window until it is released with 0
        ' near the end, so the many caption and font changes appear at once.
        LockWindowUpdate(CLng(frmMainMDI.Handle))
        ' These are the designer positions, used as scroll origins. On a reload the scroll
        ' value is added back, as the groups may already be scrolled.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = doGroup.Top + VScrollBar1.Value
        iTop4 = diGroup.Top + VScrollBar1.Value
        If g_flgReloadFrom = False Then
            Me.MdiParent = frmMainMDI
            picModule.Location = New Point(3, 5)
            ' Channel counts come from the module table entry picked by the global indexes.
            ' _diCount plus _doCount later sizes the mapping grid.
            _diCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
            _doCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh
            _aiCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iAICh
            _aoCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iAOCh
            cmdDO(0) = cmdDO0
            cmdDO(1) = cmdDO1
            cmdDO(2) = cmdDO2
            cmdDO(3) = cmdDO3
            cmdCommFailSafe(0) = cmdCommFailSafe0
            cmdCommFailSafe(1) = cmdCommFailSafe1
            cmdCommFailSafe(2) = cmdCommFailSafe2
            cmdCommFailSafe(3) = cmdCommFailSafe3
            cmdPowerOnDO(0) = cmdPowerOnDO0
            cmdPowerOnDO(1) = cmdPowerOnDO1
            cmdPowerOnDO(2) = cmdPowerOnDO2
            cmdPowerOnDO(3) = cmdPowerOnDO3
            _diPictures(0) = diPicture0
            _diPictures(1) = diPicture1
            _diPictures(2) = diPicture2
            _diPictures(3) = diPicture3
            _diPictures(4) = diPicture4
            _diPictures(5) = diPicture5
            _diPictures(6) = diPicture6
            _diPictures(7) = diPicture7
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
                ' The last column gets the grid width left after the first three columns (63 + 43
                ' + 43 = 149) less 3 more pixels.
                .Columns(3).Width = .Width - 152
                .Columns(3).HeaderText = "Description"
                .Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            lblStation.Text = LoadLangString("1000")
            lblBaudRate.Text = LoadLangString("1003")
            lblParity.Text = LoadLangString("1004")
            lblDataBit.Text = LoadLangString("1005")
            lblStopBit.Text = LoadLangString("1006")
            lblProtocol.Text = LoadLangString("1007")
            lblFirmware.Text = LoadLangString("1008")
            lblCSFlag.Text = LoadLangString("1010")
            lblCSEnable.Text = LoadLangString("1011")
            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate
            '-----------------------------
            TabMapping.Text = LoadLangString("1050")
            TabCFS.Text = LoadLangString("1051")
            TabPODO.Text = LoadLangString("1052")
            lblTimeoutCFS.Text = LoadLangString("1014")
            cmdRestoreCFS.Text = g_strCmdRestore
            cmdUpdateCFS.Text = g_strCmdUpdate
            cmdRestorePODO.Text = g_strCmdRestore
            cmdUpdatePODO.Text = g_strCmdUpdate
            doGroup.Text = " " & LoadLangString("1020") & " "
            lblHexDO.Text = LoadLangString("1030")
            diGroup.Text = " " & LoadLangString("1021") & " "
            lblHexDI.Text = LoadLangString("1031")

            'Font
            grpARModules.Font = g_fFontA9
            lblStation.Font = g_fFontA9
            lblHex.Font = g_fFontA9
            txtHex.Font = g_fFontA9
            lblDec.Font = g_fFontA9
            txtDec.Font = g_fFontA9
            lblBaudRate.Font = g_fFontA9
            cboBaudRate.Font = g_fFontA9
            lblParity.Font = g_fFontA9
            cboParity.Font = g_fFontA9
            lblDataBit.Font = g_fFontA9
            txtDataBit.Font = g_fFontA9
            lblStopBit.Font = g_fFontA9
            cboStopBits.Font = g_fFontA9
            lblProtocol.Font = g_fFontA9
            cboProtocol.Font = g_fFontA9
            lblFirmware.Font = g_fFontA9
            txtVer.Font = g_fFontA9
            lblCSFlag.Font = g_fFontA9
            txtCSFlag.Font = g_fFontA9
            lblCSEnable.Font = g_fFontA9
            txtCSEnable.Font = g_fFontA9
            cmdUpdateModuleCommParameter.Font = g_fFontA9
            SSTabModule.Font = g_fFontA825
            TabMapping.Font = g_fFontA9
            With GridMapping
                ' One row per DI and DO channel; every cell gets the font explicitly, so the rows
                ' must exist before the loop.
                .RowCount = _diCount + _doCount
                Dim i, j As Integer
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        .Rows(i).Cells(j).Style.Font = g_fFontA9
                    Next j
                Next i
            End With
            TabCFS.Font = g_fFontA8
            Dim m As Integer
            ' UBound bounds the loop by the array itself, so the four fail-safe buttons wired
            ' above are all covered.
            For m = 0 To UBound(cmdCommFailSafe)
                cmdCommFailSafe(m).Font = g_fFontA625
            Next m
            lblTimeoutCFS.Font = g_fFontA9
            txtTimeoutCFS.Font = g_fFontA9
            lblsec.Font = g_fFontA9
            cmdRestoreCFS.Font = g_fFontA9
            cmdUpdateCFS.Font = g_fFontA9
            TabPODO.Font = g_fFontA8
            Dim n As Integer
            For n = 0 To UBound(cmdPowerOnDO)
                cmdPowerOnDO(n).Font = g_fFontA625
            Next n

            cmdRestorePODO.Font = g_fFontA9
            cmdUpdatePODO.Font = g_fFontA9
            doGroup.Font = g_fFontA9
            lblHexDO.Font = g_fFontA9
            txtDO.Font = g_fFontA9
            Dim h As Integer
            For h = 0 To UBound(cmdDO)
                cmdDO(h).Font = g_fFontA625
            Next h
            diGroup.Font = g_fFontA9
            lblHexDI.Font = g_fFontA9
            txtDI.Font = g_fFontA9
            diLabel0.Font = g_fFontA675
            diLabel1.Font = g_fFontA675
            diLabel2.Font = g_fFontA675
            diLabel3.Font = g_fFontA675
            diLabel4.Font = g_fFontA675
            diLabel5.Font = g_fFontA675
            diLabel6.Font = g_fFontA675
            diLabel7.Font = g_fFontA675
        End If
        Dim strNumber As String
        Dim k As Integer
        '將前面索引值取出來
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            ' A '*' as the second character marks update mode, and the number starts at the fourth
            ' character, e.g. "(*)12" gives "12".
            strNumber = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            k = InStr(g_SelectedNode.Text, ")")
            ' Otherwise the number is whatever follows the first ')', e.g. "(3)5" gives k = 3 and
            ' "5".
            strNumber = Mid(g_SelectedNode.Text, k + 1, Len(g_SelectedNode.Text) - k)
            g_flgUpdate = False
        End If
        g_flgQueryDIDO = True
        ' Update mode hides the mapping tab; the other mode puts it back as the first tab.
        If g_flgUpdate = True Then
            'UPDATE
            HideTabPage(SSTabModule, TabMapping)
        Else
            ShowTabPage(SSTabModule, TabMapping, 0)
        End If

        ' Fail-safe and power-on editing is enabled only in update mode.
        txtTimeoutCFS.Enabled = g_flgUpdate
        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdRestorePODO.Enabled = g_flgUpdate
        cmdUpdateCFS.Enabled = g_flgUpdate
        cmdUpdatePODO.Enabled = g_flgUpdate

        frmMainMDI.Status1.Text = g_sProtocol
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        g_flgStopQuerying = False
        ' ReadModuleCommParameters leaves its outcome in g_strErrMessage, which the branch below
        ' inspects. The baud rate just read is saved as g_iPreBaudRate.
        ReadModuleCommParameters(g_SelectedNode.Text)
        g_iPreBaudRate = g_iBaudRate
        ' There are three outcomes. "OK" shows Polling. Any other message except the exact
        ' disconnect text is left as the read already handled it. Only the disconnect text clears
        ' the DI/DO display.
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        ElseIf g_strErrMessage <> "OK" AndAlso g_strErrMessage <> "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            'already handle in ReadModuleCommParameters & reset
        Else
            'Disconnected
            ClearDIDOForTimeout("Disconnected")
        End If
        ' The fail-safe and power-on values are read after the comm parameters and before the
        ' polling timer starts.
        ReadCFS(False)
        ReadPODO(False)
        TimerSearch.Enabled = True
        grpARModules.Text = " " & g_sCaption & " Modbus "
        LockWindowUpdate(0&)
        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False
        ' Set last, so Resize does no layout until every control here is configured.
        m_flgLoaded = True
    End Sub

    Private Sub frm1060_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Resize can fire before Load finishes; this guard skips layout until m_flgLoaded is set.
        If m_flgLoaded = False Then Exit Sub
        ' picModule fills the form less 8 pixels. The scroll bar hugs its right edge with a
        ' 3-pixel margin and spans its height.
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' Each group sits at its saved origin minus the scroll value, e.g. origin 10 with value 30
        ' gives Top = -20.
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        doGroup.Top = iTop3 - VScrollBar1.Value
        diGroup.Top = iTop4 - VScrollBar1.Value
    End Sub

    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim strHex, strRcv, strVal As String
        ' If CommandButtonPreHandle returns False, nothing is sent.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        ' With On Error Resume Next, failures do not throw. The code reads Err.Number after the
        ' buffer discards and after the hex conversion instead.
        On Error Resume Next
        'SendData 解回時會設定m_flgExitUpdate為False，故必需第一行就判斷，否則即使SendData解回我們也認為動作尚未完成
        If m_flgExitUpdate = True Then Exit Sub
        ' Set before any I/O so a second click during the writes exits at the check above. It is
        ' cleared when discarding the buffers fails and after every write succeeds.
        m_flgExitUpdate = True
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        ' A failure while discarding the serial buffers is treated as the port being disconnected.
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            m_flgExitUpdate = False
            Exit Sub
        End If
        strHex = ""
        Me.Cursor = Cursors.WaitCursor
        strHex = txtDec.Text
        ' The decimal text is turned into hex and padded to four digits, e.g. "10" → "A" → "000A".
        ' Non-numeric text raises an error caught just below.
        strVal = Strings.Right("000" & (Hex(strHex)), 4)
        If Err.Number <> 0 Then
            Err.Clear()
            ErrHandle()
            Exit Sub
        End If
        ' The station is sent as decimal text, but the reply is compared with its four-digit hex
        ' form. On a match txtHex shows '*' plus the low two hex digits, e.g. "*0A".
        strRcv = Modbus06H_RTU(0, 299, strHex, False)
        ' Each write is followed by a 10 ms pause before its result is checked and the next frame
        ' is sent.
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        ElseIf strRcv <> strVal Then
            ErrHandle()
            Exit Sub
        Else
            txtHex.Text = "*" & Strings.Right(strRcv, 2)
        End If

        ' Protocol code: 0 for RTU, 1 for ASCII, 2 for anything else.
        If cboProtocol.Text = "Modbus-RTU" Then
            strHex = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            strHex = "0001"
        Else
            strHex = "0002"
        End If
        strRcv = Modbus06H_RTU(0, 300, strHex, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        ElseIf strRcv <> strHex Then
            ErrHandle()
            Exit Sub
        End If
        '-----------------------------------------------------------------------------

        If cboBaudRate.Text = "1200" Then
            ' Codes from 230400 up are written as decimal-looking strings, "0010" through "0015".
            ' A baud text not in this list leaves strHex holding the protocol code from the
            ' previous step.
            strHex = "0000"
        ElseIf cboBaudRate.Text = "2400" Then
            strHex = "0001"
        ElseIf cboBaudRate.Text = "4800" Then
            strHex = "0002"
        ElseIf cboBaudRate.Text = "9600" Then
            strHex = "0003"
        ElseIf cboBaudRate.Text = "14400" Then
            strHex = "0004"
        ElseIf cboBaudRate.Text = "19200" Then
            strHex = "0005"
        ElseIf cboBaudRate.Text = "28800" Then
            strHex = "0006"
        ElseIf cboBaudRate.Text = "38400" Then
            strHex = "0007"
        ElseIf cboBaudRate.Text = "57600" Then
            strHex = "0008"
        ElseIf cboBaudRate.Text = "115200" Then
            strHex = "0009"
        ElseIf cboBaudRate.Text = "230400" Then
            strHex = "0010"
        ElseIf cboBaudRate.Text = "460800" Then
            strHex = "0011"
        ElseIf cboBaudRate.Text = "921600" Then
            strHex = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then
            strHex = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then
            strHex = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then
            strHex = "0015"
        End If
        strRcv = Modbus06H_RTU(0, 301, strHex, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        ElseIf strRcv = "" Or Val("&H" & strRcv) <> Val(strHex) Then
            ErrHandle()
            Exit Sub
        End If
        '-----------------------------------------------------------------------------

        If cboParity.Text = "None" Then
            strHex = "0000"
        ElseIf cboParity.Text = "Odd" Then
            strHex = "0001"
        ElseIf cboParity.Text = "Even" Then
            strHex = "0002"
        End If
        ' Parity codes 0 to 2 are the same in hex and decimal, so a plain string comparison of the
        ' echo works.
        strRcv = Modbus06H_RTU(0, 302, strHex, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        ElseIf strRcv <> strHex Then
            ErrHandle()
            Exit Sub
        End If
        '-----------------------------------------------------------------------------

        If cboStopBits.Text = "1" Then
            strHex = "0000"
        ElseIf cboStopBits.Text = "2" Then
            strHex = "0001"
        End If
        ' Stop bits: "1" sends 0 and "2" sends 1.
        strRcv = Modbus06H_RTU(0, 303, strHex, False)
        Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        ElseIf strRcv <> strHex Then
            ErrHandle()
            Exit Sub
        End If
        '-----------------------------------------------------------------------------
        Me.Cursor = Cursors.Default
        ' Reached only when all five registers echoed correctly. SettingForUpdateOK then reports
        ' success, with TimerSearch passed along.
        m_flgExitUpdate = False
        SettingForUpdateOK(g_strUpdateSuccess, vbInformation, TimerSearch, True)
    End Sub

End Class
