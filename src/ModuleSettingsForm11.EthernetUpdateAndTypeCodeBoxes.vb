' Writes a module's Ethernet settings to the device over Modbus, fills the station and serial-line
' display from the selected module, and blanks readings and settings after a timeout. The update
' handler checks the form, then sends one register block after another. After each write it tests
' g_strErrMessage and stops at the first value other than "OK". The type-code combos stop
' TimerSearch when clicked and mark that pause in m_flgClick. A later MouseMove or TextChanged on
' these controls restarts the timer, so polling resumes only after a pause that a click made.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Management
Imports System.IO.Ports

Partial Public Class ModuleSettingsForm11
    Inherits System.Windows.Forms.Form

#Region "frmMain1819_Modbus_Command"

    ''' <summary>
    ''' Each write picks TCP or RTU framing from _useTcp. Every exit after a failed write goes to
    ''' DoExit_And_LoadStatus, and so does the run that ends after the last write.
    ''' </summary>
    Private Sub cmdUpdateEthernet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateEthernet.Click
        Dim iTmp As Integer
        Dim iTmp1 As Integer
        Dim iTmp2 As Integer
        Dim iTmp3 As Integer
        Dim sTmp0 As String
        Dim sTmp1 As String
        Dim sTmp2 As String
        Dim sTmp3 As String
        Dim i As Integer
        Dim iLen As Integer
        Dim sStr As String
        Dim iAscii As Integer
        Dim sHex As String

        ' The scan-IP bypass flag is cleared before the two guards, so it is reset even when a
        ' guard ends the update before anything is sent.
        m_flgBypassScanIP = False
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        If IsInitMode() = False Then Exit Sub

        ' With error trapping in this form, a runtime error does not throw. The code reads
        ' Err.Number after the serial buffer discards and after the CInt of the ID to detect
        ' failure.
        On Error Resume Next

        '인터넷결선이 아닐 경우
        If g_isEthernetConnected = False Then
            ' On a serial link the buffers are emptied first, so stale bytes are not taken as
            ' replies. An error here is treated as a lost COM port, and the update ends with the
            ' normal cursor restored.
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        End If

        sTmp0 = ""
        sTmp1 = ""
        ' Only values above 255 are clamped, so 300 becomes 255. Lower or non-numeric entries are
        ' left as typed.
        For i = 1 To 4
            If Val(textIP(i).Text) > 255 Then
                textIP(i).Text = 255
            End If
            If Val(textMask(i).Text) > 255 Then
                textMask(i).Text = 255
            End If
            If Val(textGway(i).Text) > 255 Then
                textGway(i).Text = 255
            End If
        Next

        ' The port must be 1 to 65535. Val of non-numeric text gives 0, which fails this check.
        If Val(txtLPort.Text) < 1 Or Val(txtLPort.Text) > 65535 Then
            txtLPort.Focus()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If
        Err.Clear()
        ' CInt fails on non-numeric or out-of-range text. Because errors are trapped, Err.Number
        ' is set instead, and the user is sent back to the ID field with the timer re-enabled.
        iTmp = CInt(txtID.Text)
        If Err.Number <> 0 Then
            Err.Clear()
            txtID.Focus()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            MsgBox(LoadLangString("9034") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If
        ' The empty Case branch accepts the four protocol names. Any other text, including empty,
        ' ends the update, so the mapping to 0..3 further down always finds a match.
        Select Case cboProtocolEthernet.Text
            Case "Modbus TCP/IP", "Modbus UDP/IP", "Modbus RTU Over TCP/IP", "Modbus RTU Over UDP/IP"
            Case Else
                cboProtocolEthernet.Focus()
                Me.Cursor = System.Windows.Forms.Cursors.Default
                TimerSearch.Enabled = True
                MsgBox(LoadLangString("9034") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                Exit Sub
        End Select
        ' The auto-send interval is written only when m_flgAuto is set. A checked interval must
        ' lie between 30 and 600.
        If m_flgAuto = True Then
            If chkAuto.Checked = True Then
                If Val(txtAuto.Text) < 30 Or Val(txtAuto.Text) > 600 Then
                    txtAuto.Focus()
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    TimerSearch.Enabled = True
                    MsgBox(LoadLangString("9034") & " 30 ~ 600" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                    Exit Sub
                End If
            End If
            ' The value is scaled by 100 before sending. Unchecked sends 300 and shows "- - - -",
            ' checked 45 sends 4500, and the maximum of 600 sends 60000.
            If chkAuto.Checked = False Then
                iTmp = 3
                iTmp = iTmp * 100
                m_sPreAuto = "- - - -"
            Else
                iTmp = CInt(txtAuto.Text)
                iTmp = iTmp * 100
                m_sPreAuto = txtAuto.Text
            End If
            'Auto Data Sending
            If _useTcp = True Then
                ' This is a single-register write with function 06H to address 523. If it fails,
                ' none of the settings below are sent.
                sTmp1 = Modbus06H_TCP(g_iStation, 523, CStr(iTmp), False)
            Else
                sTmp1 = Modbus06H_RTU(g_iStation, 523, CStr(iTmp), False)
            End If
            If g_strErrMessage <> "OK" Then
                GoTo DoExit_And_LoadStatus
            End If
        End If
        'SSID
        iLen = Len(txtSSID.Text)
        sTmp1 = ""
        ' The SSID always takes exactly 32 registers: each character's code in four hex digits,
        ' with unused slots filled by "0000". Characters past the 32nd are dropped. For example,
        ' "AB" gives "0041" and "0042" followed by thirty "0000", 128 hex digits in all, written
        ' with function 10H from address 402.
        For i = 1 To 32
            If i <= iLen Then
                sStr = Mid(txtSSID.Text, i, 1)
                iAscii = Asc(sStr)
                sHex = Hex(iAscii)
                sHex = VB.Right("000" & sHex, 4)
                sTmp1 = sTmp1 & sHex
            Else
                sTmp1 = sTmp1 & "0000"
            End If
        Next
        If _useTcp = True Then
            sTmp1 = Modbus10H_TCP(g_iStation, 402, 32, sTmp1)
        Else
            sTmp1 = Modbus10H_RTU(g_iStation, 402, 32, sTmp1)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo DoExit_And_LoadStatus
        End If

        '500    IP Address
        iTmp = Val(txtIP1.Text)
        sStr = VB.Right("000" & Hex(iTmp), 4)
        iTmp1 = Val(txtIP2.Text)
        sTmp0 = VB.Right("000" & Hex(iTmp1), 4)
        iTmp2 = Val(txtIP3.Text)
        sTmp2 = VB.Right("000" & Hex(iTmp2), 4)
        iTmp3 = Val(txtIP4.Text)
        sTmp3 = VB.Right("000" & Hex(iTmp3), 4)
        sTmp1 = sStr & sTmp0 & sTmp2 & sTmp3
        If _useTcp = True Then
            sTmp1 = Modbus10H_TCP(g_iStation, 499, 4, sTmp1)
        Else
            sTmp1 = Modbus10H_RTU(g_iStation, 499, 4, sTmp1)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo DoExit_And_LoadStatus
        End If
        '504    Subnet Mask
        iTmp = Val(txtMask1.Text)
        sStr = VB.Right("000" & Hex(iTmp), 4)
        iTmp1 = Val(txtMask2.Text)
        sTmp0 = VB.Right("000" & Hex(iTmp1), 4)
        iTmp2 = Val(txtMask3.Text)
        sTmp2 = VB.Right("000" & Hex(iTmp2), 4)
        iTmp3 = Val(txtMask4.Text)
        sTmp3 = VB.Right("000" & Hex(iTmp3), 4)
        sTmp1 = sStr & sTmp0 & sTmp2 & sTmp3
        If _useTcp = True Then
            sTmp1 = Modbus10H_TCP(g_iStation, 503, 4, sTmp1)
        Else
            sTmp1 = Modbus10H_RTU(g_iStation, 503, 4, sTmp1)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo DoExit_And_LoadStatus
        End If
        '508    Gateway Address
        iTmp = Val(txtGway1.Text)
        sStr = VB.Right("000" & Hex(iTmp), 4)
        iTmp1 = Val(txtGway2.Text)
        sTmp0 = VB.Right("000" & Hex(iTmp1), 4)
        iTmp2 = Val(txtGway3.Text)
        sTmp2 = VB.Right("000" & Hex(iTmp2), 4)
        iTmp3 = Val(txtGway4.Text)
        sTmp3 = VB.Right("000" & Hex(iTmp3), 4)
        sTmp1 = sStr & sTmp0 & sTmp2 & sTmp3
        If _useTcp = True Then
            sTmp1 = Modbus10H_TCP(g_iStation, 507, 4, sTmp1)
        Else
            sTmp1 = Modbus10H_RTU(g_iStation, 507, 4, sTmp1)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo DoExit_And_LoadStatus
        End If
        ' The ID already passed the CInt check above, so it is sent as one register to address
        ' 511.
        iTmp = CInt(txtID.Text)
        If _useTcp = True Then
            sTmp1 = Modbus06H_TCP(g_iStation, 511, CStr(iTmp), False)
        Else
            sTmp1 = Modbus06H_RTU(g_iStation, 511, CStr(iTmp), False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo DoExit_And_LoadStatus
        End If
        '512   Local Port
        iTmp = Val(txtLPort.Text)
        If _useTcp = True Then
            sTmp1 = Modbus06H_TCP(g_iStation, 512, CStr(iTmp), False)
        Else
            sTmp1 = Modbus06H_RTU(g_iStation, 512, CStr(iTmp), False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo DoExit_And_LoadStatus
        End If
        '514    IP Configuration
        If optDHCP.Checked = True Then
            iTmp = 0
        Else
            iTmp = 1
        End If
        If _useTcp = True Then
            sTmp1 = Modbus06H_TCP(g_iStation, 514, CStr(iTmp), False)
        Else
            sTmp1 = Modbus06H_RTU(g_iStation, 514, CStr(iTmp), False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo DoExit_And_LoadStatus
        End If
        '515    Ethernet Protocol
        If cboProtocolEthernet.Text = "Modbus TCP/IP" Then
            iTmp = 0
        ElseIf cboProtocolEthernet.Text = "Modbus UDP/IP" Then
            iTmp = 1
        ElseIf cboProtocolEthernet.Text = "Modbus RTU Over TCP/IP" Then
            iTmp = 2
        ElseIf cboProtocolEthernet.Text = "Modbus RTU Over UDP/IP" Then
            iTmp = 3
        End If
        If _useTcp = True Then
            sTmp1 = Modbus06H_TCP(g_iStation, 515, CStr(iTmp), False)
        Else
            sTmp1 = Modbus06H_RTU(g_iStation, 515, CStr(iTmp), False)
        End If
        If g_strErrMessage <> "OK" Then
            GoTo DoExit_And_LoadStatus
        End If
' This label is reached both from the first failed write and after the last successful one. Only
' g_strErrMessage tells the two apart. On failure, SettingParams gets TimerSearch and the error
' text is shown. On success, SettingForUpdateOK receives the success message and the timer.
DoExit_And_LoadStatus:
        If g_strErrMessage <> "OK" Then
            SettingParams(TimerSearch)
            'Return Message
            MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.Information, "DRADETO")
            Exit Sub
        End If
        Dim sMsgBoxMsg As String
        sMsgBoxMsg = g_strUpdateSuccess & Space(6)
        SettingForUpdateOK(sMsgBoxMsg, MsgBoxStyle.Information, TimerSearch, True)
    End Sub

#End Region
#Region "frmMain1819_自動顯示功能"
    ''' <summary>
    ''' Sets g_sCaption and g_iStation from the module text, then fills the station, protocol,
    ''' line-settings and version boxes.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iLoc As Integer
        Dim sHex As String

        'Get Initial, station, selected modile type strings
        If g_flgUpdate = True Then
            g_sCaption = VB.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            If g_isEthernetConnected = False Then g_iStation = 0
        Else
            ' Otherwise the text is read as "(station)caption". For "(12)XYZ", iLoc is 4, the
            ' caption becomes "XYZ", and the station is Val("12") = 12.
            iLoc = InStr(sWholeModuleType, ")")
            g_sCaption = VB.Right(sWholeModuleType, Len(sWholeModuleType) - iLoc)
            g_iStation = Val(Mid(sWholeModuleType, 2, iLoc - 2))
        End If


        g_iModInfoIndex = g_SelectedNode.Index
        ' With this key only the decimal box is set. Hex, protocol, line settings and version are
        ' left untouched.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
        Else
            ' The hex station is padded to two digits, so 5 gives "05" and 26 gives "1A". Update
            ' mode prefixes it with "*".
            sHex = Hex(g_iStation)
            txtHex.Text = IIf(Len(sHex) = 1, "0" & sHex, sHex)
            If g_flgUpdate = True Then
                txtHex.Text = "*" & txtHex.Text
            End If
            txtDec.Text = g_iStation
            txtProtocol.Text = "Modbus-" & g_sProtocol
            If g_isEthernetConnected = True Then
                txtBaudRate.Text = "--"
                txtParity.Text = "--"
                txtDataBit.Text = "--"
                txtStopBit.Text = "--"
            ElseIf g_isEthernetConnected = False Then
                txtBaudRate.Text = g_iBaudRate
                ' g_sSettings is read by position: character 1 is the parity letter n, o or e,
                ' character 3 the data bits, and character 5 the stop bits, as in "n,8,1". Any
                ' other parity letter leaves the parity box unchanged.
                sHex = Mid(g_sSettings, 1, 1)
                If sHex = "n" Then
                    txtParity.Text = "None"
                ElseIf sHex = "o" Then
                    txtParity.Text = "Odd"
                ElseIf sHex = "e" Then
                    txtParity.Text = "Even"
                End If
                txtDataBit.Text = Mid(g_sSettings, 3, 1)
                txtStopBit.Text = Mid(g_sSettings, 5, 1)
            End If
            ReadVersion(txtVer)
        End If

    End Sub

    ''' <summary>
    ''' Blanks the live readings and the setting fields after a timeout, then posts sPassMsg in the
    ''' main status bar with image 3.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim i As Integer
        Dim j As Integer

        ' Each burnout indicator is reset to image 1 of ImageBulb.
        For i = 0 To UBound(picBurnOut)
            picBurnOut(i).Image = ImageBulb.Images(1)
        Next
        'Clear AI
        With GridAI1
            ' Only even-numbered columns (0, 2, 4, …) are blanked. The odd columns keep their
            ' contents, and the same holds for the next two grids.
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 1
                    If j Mod 2 = 0 Then .Rows(i).Cells(j).Value = ""
                Next
            Next
        End With

        With GridAI2
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 1
                    If j Mod 2 = 0 Then .Rows(i).Cells(j).Value = ""
                Next
            Next
        End With

        With GridAI3
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 1
                    If j Mod 2 = 0 Then .Rows(i).Cells(j).Value = ""
                Next
            Next
        End With

        txtBurnOut.Text = ""
        For i = 0 To UBound(cboInputCode)
            cboInputCode(i).Text = ""
        Next
        CjcTextBox.Text = ""
        txtCJCOffset.Text = ""
        For i = 0 To UBound(txtAIOffset)
            txtAIOffset(i).Text = ""
        Next

        txtSSID.Text = ""
        txtPassword.Text = ""
        txtID.Text = ""
        cboProtocolEthernet.Text = ""
        txtIP1.Text = ""
        txtIP2.Text = ""
        txtIP3.Text = ""
        txtIP4.Text = ""
        txtMask1.Text = ""
        txtMask2.Text = ""
        txtMask3.Text = ""
        txtMask4.Text = ""
        txtGway1.Text = ""
        txtGway2.Text = ""
        txtGway3.Text = ""
        txtGway4.Text = ""
        txtLPort.Text = ""
        txtRPort.Text = ""
        For i = 0 To UBound(txtAIAlias)
            txtAIAlias(i).Text = ""
        Next
        'Status
        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)
    End Sub

#End Region
#Region "frmMain1819_Action_Macro Functions"
    ''' <summary>
    ''' Restarts polling only when m_flgClick shows that a combo click made the pause. A timer
    ''' stopped for any other reason stays off, and the flag is cleared so this happens once per
    ''' click.
    ''' </summary>
    Private Sub picModule_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picModule.MouseMove
        If TimerSearch.Enabled = False And m_flgClick = True Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub TabTypeCode_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles TabTypeCode.MouseMove
        If TimerSearch.Enabled = False And m_flgClick = True Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub grpBurnoutSignal_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles grpBurnoutSignal.MouseMove
        If TimerSearch.Enabled = False And m_flgClick = True Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub grpAI_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        If TimerSearch.Enabled = False And m_flgClick = True Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
#End Region
#Region "frmMain1819_Action_Sheet Controls"
    Private Sub GridAI1_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles GridAI1.MouseMove
        If TimerSearch.Enabled = False And m_flgClick = True Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    ''' <summary>
    ''' Stops TimerSearch and records the pause in m_flgClick. The next MouseMove or TextChanged
    ''' handled here restarts it. The same pattern repeats for the other combos.
    ''' </summary>
    Private Sub cboCode0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCode0.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    Private Sub cboCode1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCode1.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    Private Sub cboCode2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCode2.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    Private Sub cboCode3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCode3.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    Private Sub cboCode4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCode4.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    Private Sub cboCode5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCode5.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    Private Sub cboCode6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCode6.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    Private Sub cboCode7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCode7.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    Private Sub cboCode0_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cboCode0.MouseMove
        If TimerSearch.Enabled = False And m_flgClick = True Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub cboCode1_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cboCode1.MouseMove
        If TimerSearch.Enabled = False And m_flgClick = True Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub cboCode2_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cboCode2.MouseMove
        If TimerSearch.Enabled = False And m_flgClick = True Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub cboCode3_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cboCode3.MouseMove
        If TimerSearch.Enabled = False And m_flgClick = True Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub cboCode4_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cboCode4.MouseMove
        If TimerSearch.Enabled = False And m_flgClick = True Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub cboCode5_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cboCode5.MouseMove
        If TimerSearch.Enabled = False And m_flgClick = True Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub cboCode6_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cboCode6.MouseMove
        If TimerSearch.Enabled = False And m_flgClick = True Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub cboCode7_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cboCode7.MouseMove
        If TimerSearch.Enabled = False And m_flgClick = True Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    ''' <summary>
    ''' Setting KeyChar to ChrW(0) discards every typed character, so the combo text changes only by
    ''' choosing from the list. The same applies to the other combos.
    ''' </summary>
    Private Sub cboCode0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode0.KeyPress
        eventArgs.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode1.KeyPress
        eventArgs.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode2.KeyPress
        eventArgs.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode3.KeyPress
        eventArgs.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode4.KeyPress
        eventArgs.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode5.KeyPress
        eventArgs.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode6_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode6.KeyPress
        eventArgs.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode7_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode7.KeyPress
        eventArgs.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Once m_flgLoaded is set, a text change resumes a click-paused timer, as MouseMove does.
    ''' Before that, each non-empty text calls ChangeGridAIUnit with this combo's index, 0 here.
    ''' Empty text is skipped, such as when ClearDIDOForTimeout blanks the combos.
    ''' </summary>
    Private Sub cboCode0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCode0.TextChanged
        If m_flgLoaded = True Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If eventSender.Text = "" Then Exit Sub
            ChangeGridAIUnit(0)
        End If
    End Sub

    Private Sub cboCode1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCode1.TextChanged
        If m_flgLoaded = True Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If eventSender.Text = "" Then Exit Sub
            ChangeGridAIUnit(1)
        End If
    End Sub

    Private Sub cboCode2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCode2.TextChanged
        If m_flgLoaded = True Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If eventSender.Text = "" Then Exit Sub
            ChangeGridAIUnit(2)
        End If
    End Sub

    Private Sub cboCode3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCode3.TextChanged
        If m_flgLoaded = True Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If eventSender.Text = "" Then Exit Sub
            ChangeGridAIUnit(3)
        End If
    End Sub
#End Region

End Class
