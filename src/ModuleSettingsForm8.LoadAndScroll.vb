' Sets up a settings form for one Modbus module and lets the user scroll three of its panels with
' a scroll bar or the mouse wheel. On load, it picks TCP or serial transport from the connection
' globals and reads six registers starting at 214 as a serial number. It also loads communication
' and WiFi parameters and enables the editable controls only in update mode. Load records each
' panel's unscrolled top, and the scroll handler subtracts the scroll value from it. Resize does
' nothing until Load has set m_flgLoaded.
Partial Public Class ModuleSettingsForm8
    Inherits System.Windows.Forms.Form

    Private Sub frm1251_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sID As String
        Dim iIndex As Integer
        Dim sSN1 As String
        Dim sSN2 As String
        Dim sSN3 As String
        Dim sSN4 As String
        Dim sSN5 As String
        Dim sSN6 As String
        Dim sResult As String

        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' Redraw of the main MDI window stays suppressed until LockWindowUpdate(0) near the end of
        ' Load, so the many control changes paint once.
        LockWindowUpdate(CLng(frmMainMDI.Handle))
        'WiFi
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = InputGroupBox.Top + VScrollBar1.Value
        g_iDisconnectedCount = 0
        If g_isEthernetConnected = True Then
            m_sIP = g_arrCOMModule(g_iModuleIndex).sIP
            m_sServerIP = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sServerIP
            m_sPortTx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortTx
            m_sPortRx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortRx

            ' Only a TCP or UDP client type on an Ethernet connection uses the TCP Modbus calls;
            ' every other case falls through to the serial protocols below.
            If g_strClientType = "TCP" OrElse g_strClientType = "UDP" Then
                _useTcp = True
            Else
                _useTcp = False
            End If
        Else
            _useTcp = False
        End If
        'Update Parameters from file
        If g_flgReloadFrom = True Then
        Else
            Me.MdiParent = frmMainMDI
            picModule.Location = New System.Drawing.Point(3, 5)
            ' Initial Position
            m_iDI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
            ' The picture boxes go into an indexed array, slots 0 to 15, so other code can address
            ' an input by its channel number.
            picDI(0) = InputPictureBox0 : picDI(1) = InputPictureBox1 : picDI(2) = InputPictureBox2 : picDI(3) = InputPictureBox3 : picDI(4) = InputPictureBox4 : picDI(5) = InputPictureBox5 : picDI(6) = InputPictureBox6 : picDI(7) = InputPictureBox7
            picDI(8) = picDI8 : picDI(9) = picDI9 : picDI(10) = picDI10 : picDI(11) = picDI11 : picDI(12) = picDI12 : picDI(13) = picDI13 : picDI(14) = picDI14 : picDI(15) = picDI15

            ' These arrays use indices 1 to 4, one per text box, and leave slot 0 unset.
            textIP(1) = txtIP1 : textIP(2) = txtIP2 : textIP(3) = txtIP3 : textIP(4) = txtIP4
            textMask(1) = txtMask1 : textMask(2) = txtMask2 : textMask(3) = txtMask3 : textMask(4) = txtMask4
            textGway(1) = txtGway1 : textGway(2) = txtGway2 : textGway(3) = txtGway3 : textGway(4) = txtGway4


            Label4.Text = LoadLangString("1000")
            Label3.Text = LoadLangString("1003")
            Label22.Text = LoadLangString("1004")
            Label63.Text = LoadLangString("1005")
            Label24.Text = LoadLangString("1006")
            Label23.Text = LoadLangString("1007")
            lblTimeout.Text = LoadLangString("8999") + " :"
            Label25.Text = LoadLangString("1008")
            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate
            InputGroupBox.Text = " " + LoadLangString("1021") + " "

            cmdRestoreWiFi.Text = g_strCmdRestore
            cmdUpdateWiFi.Text = g_strCmdUpdate
            TabWiFi.Text = " " + LoadLangString("0511")

        End If
        ' A '*' as the second character of the node text selects update mode, which enables the
        ' port fields here and the WiFi controls further down.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sID = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            iIndex = InStr(g_SelectedNode.Text, ")", CompareMethod.Binary)
            sID = Mid(g_SelectedNode.Text, iIndex + 1, Len(g_SelectedNode.Text) - iIndex)
            g_flgUpdate = False
        End If
        g_flgQueryDIDO = True

        txtLPort.Enabled = g_flgUpdate
        txtRPort.Enabled = g_flgUpdate

        If g_isEthernetConnected = True Then
            frmMainMDI.Status1.Text = g_strConnectType
            frmMainMDI.Status3.Text = "IP : " & m_sServerIP
        Else
            frmMainMDI.Status1.Text = g_sProtocol
            frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        End If
        frmMainMDI.Status2.Text = g_strStation + " " + CStr(g_iStation)
        g_flgStopQuerying = False
        sResult = ""
        ' When g_sGartatiaKey equals this literal, no device is queried and a fixed 24-character
        ' result is used instead.
        If g_sGartatiaKey = "GartatiaKey" Then
            sResult = "000100020003000400050006"
        Else
            If _useTcp = True Then
                ' Six registers at four characters each should give 24 characters, so a shorter
                ' reply triggers one retry.
                sResult = Modbus03H_TCP(g_iStation, 214, 6, False)
                If Len(sResult) < 24 Then
                    sResult = Modbus03H_TCP(g_iStation, 214, 6, False)
                End If
            Else
                ' A serial protocol other than RTU or ASCII leaves sResult empty.
                If g_sProtocol = "RTU" Then
                    sResult = Modbus03H_RTU(g_iStation, 214, 6, False)
                ElseIf g_sProtocol = "ASCII" Then
                    sResult = Modbus03H_ASCII(g_iStation, 214, 6, False)
                End If
            End If
        End If

        ' An empty result blanks the label; otherwise the first 24 characters are split into six
        ' groups of four, so "000100020003000400050006" shows as "0001-0002-0003-0004-0005-0006".
        If sResult = "" Then
            lblSerialNumber.Text = sResult
        Else
            sSN1 = Mid(sResult, 1, 4)
            sSN2 = Mid(sResult, 5, 4)
            sSN3 = Mid(sResult, 9, 4)
            sSN4 = Mid(sResult, 13, 4)
            sSN5 = Mid(sResult, 17, 4)
            sSN6 = Mid(sResult, 21, 4)
            lblSerialNumber.Text = (sSN1 & "-" & sSN2 & "-" & sSN3 & "-" & sSN4 & "-" & sSN5 & "-" & sSN6)
        End If

        ReadModuleCommParameters(g_SelectedNode.Text)
        ' Keeps a copy of the baud rate as it stands after the parameters have been read.
        g_iPreBaudRate = g_iBaudRate

        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        ElseIf g_strErrMessage <> "OK" OrElse g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            ClearDIDOForTimeout("Disconnected")
        End If
        ReadWiFi(False)

        m_flgBypassScanIP = False

        Me.cboMode.Enabled = g_flgUpdate
        Me.chkEncryption.Enabled = g_flgUpdate
        Me.txtSSID.Enabled = g_flgUpdate
        Me.cboChannel.Enabled = g_flgUpdate
        Me.txtPassword.Enabled = g_flgUpdate
        Me.cboPower.Enabled = g_flgUpdate
        Me.cboProtocolWiFi.Enabled = g_flgUpdate
        Me.cmdRestoreWiFi.Enabled = g_flgUpdate
        Me.cmdUpdateWiFi.Enabled = g_flgUpdate

        SetLayout(cboMode.Text)

        ' The timer starts only after all reads and layout are done.
        TimerSearch.Enabled = True
        grpARModules.Text = " " + g_sCaption + " Modbus "
        LockWindowUpdate(0)
        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False
        ' This is set last so that Resize ignores the resize events raised while the form is still
        ' loading.
        m_flgLoaded = True



    End Sub

    Private Sub frm1251_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Layout depends on controls that Load positions, so resizing before Load finishes is
        ' ignored.
        If Not m_flgLoaded Then
            Exit Sub
        End If

        ' The scroll bar is kept along the right edge of picModule and fills its height.
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3

    End Sub

    Private Sub frm1251_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ' A positive Delta means the wheel turned up, which lowers the value and is clamped at
        ' Minimum. Setting Value raises ValueChanged, which moves the panels.
        If e.Delta > 0 Then
            If Me.VScrollBar1.Value > VScrollBar1.Minimum Then
                'If differnce between current value and small change is less than the minimum value of VScrollBar1, then make the current value equal to VScrollBar1.minumum
                If (Me.VScrollBar1.Value - Me.VScrollBar1.SmallChange) < VScrollBar1.Minimum Then
                    Me.VScrollBar1.Value = VScrollBar1.Minimum
                Else
                    Me.VScrollBar1.Value = Me.VScrollBar1.Value - Me.VScrollBar1.SmallChange
                End If
            End If
        Else
            If Me.VScrollBar1.Value < VScrollBar1.Maximum Then
                'If addition of current value and small change is larger than 141, then make the current value equal to 141
                If (Me.VScrollBar1.Value + Me.VScrollBar1.SmallChange) > 141 Then
                    Me.VScrollBar1.Value = 141
                Else
                    Me.VScrollBar1.Value = Me.VScrollBar1.Value + Me.VScrollBar1.SmallChange
                End If
            End If
        End If
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged

        ' Subtracting the scroll value from the base tops stored in Load moves all three panels up
        ' by the same amount.
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        InputGroupBox.Top = iTop3 - VScrollBar1.Value

    End Sub
End Class
