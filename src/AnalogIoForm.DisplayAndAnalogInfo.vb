' Polls a serial Modbus module and shows its digital and analog I/O on the form. It also opens an
' analog information window for that module. DisplayDIDO runs a fixed sequence of reads: an
' optional identity and serial-settings check, then discrete inputs, discrete outputs, two output
' registers and eight input registers. Before each read it sets g_sLog, and after each read it
' checks the shared stop, command-pending and disconnect flags. The button handler checks the last
' communication result and opens the analog database. It then disables the polling controls and
' timers, copies the link parameters to frmAnalogInfo and shows that form.
Imports System.Threading

Partial Public Class AnalogIoForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub DisplayDIDO()
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim arrDI(), arrDO() As String
        Dim type As Integer
        Dim iIndex As Integer = -1


        ' With errors resumed, Err is checked only once, right after the buffer discards; a
        ' failure there is treated as a lost COM port.
        On Error Resume Next

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        Dim sModule As String
        Dim sFirst2Byte, sSecond2Byte As String
        Dim strModuleInfoNoCovert As String
        Dim j, x As Integer

        sModule = ""
        g_iSignalFrom = 1
        iIndex = -1
        ' The module check runs only when the counter is 2 or out of range, and it resets the
        ' counter to 1. Starting from 0, calls go 0→1, 1→2, then 2→check, so after the first check
        ' it runs on every other call. On the calls in between, m_flgPass keeps the result of the
        ' last check.
        If ((m_iMonitorCount > -1) AndAlso (m_iMonitorCount < 2)) Then
            m_iMonitorCount = m_iMonitorCount + 1
        Else
            m_iMonitorCount = 1
            If g_sProtocol = "RTU" Then
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
            End If
            ' A pending command takes priority over polling: the flag is cleared, TimerSearch is
            ' turned back on and this pass stops early.
            If g_flgStopQuerying Then Exit Sub
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
            If IsModuleMatched(g_sModule) Then
                ' Station 0 passes on the identity match alone. Other stations must also match the
                ' parity and stop bits read from register 302.
                If g_iStation = 0 Then
                    m_flgPass = True
                    GoTo STEP01
                Else
                    If g_sProtocol = "RTU" Then
                        sModule = Modbus03H_RTU(g_iStation, 302, 2, False)
                    ElseIf g_sProtocol = "ASCII" Then
                        sModule = Modbus03H_ASCII(g_iStation, 302, 2, False)
                    End If
                    If g_flgStopQuerying Then Exit Sub
                    ' The parity code in characters 3–4 of the response is mapped to a letter and
                    ' compared with character 1 of g_sSettings. For example, with settings "e,8,2"
                    ' the response must carry 02 there and 01 in characters 7–8 to pass.
                    sFirst2Byte = Mid(sModule, 3, 2)
                    If sFirst2Byte = "00" Then
                        sFirst2Byte = "n"
                    ElseIf sFirst2Byte = "01" Then
                        sFirst2Byte = "o"
                    ElseIf sFirst2Byte = "02" Then
                        sFirst2Byte = "e"
                    End If
                    If sFirst2Byte = Mid(g_sSettings, 1, 1) Then
                        sSecond2Byte = Mid(sModule, 7, 2)
                        If sSecond2Byte = "00" Then
                            sSecond2Byte = "1"
                        ElseIf sSecond2Byte = "01" Then
                            sSecond2Byte = "2"
                        End If
                        If sSecond2Byte = Mid(g_sSettings, 5, 1) Then
                            m_flgPass = True
                            GoTo STEP01
                        End If
                    End If
                End If
            End If
            ' Every failed branch falls through to here, which marks the module disconnected and
            ' clears the I/O display.
            m_flgPass = False
            g_strErrMessage = "Disconnected"
            ClearDIDOForTimeout(g_strErrMessage)
            Exit Sub
STEP01:
        End If

        If m_flgPass = False Then Exit Sub

        'Monitoring DI status
        ReDim arrDI(_diCount - 1)
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display2"
        If g_sProtocol = "RTU" Then
            sModule = Modbus01H_RTU(g_iStation, 0, _diCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sModule = Modbus01H_ASCII(g_iStation, 0, _diCount, False)
        End If
        If g_flgStopQuerying Then Exit Sub
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If
        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Up to eight inputs come back as one hex byte; more come back as two. An empty response
        ' is padded with zeros so the splitting below still has characters to work on.
        If _diCount <= 8 Then
            If sModule = "" Then sModule = "00"
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sModule
            Else
                txtDI.Text = ""
            End If
            sModule = HexToBin(sModule)
            sModule = Reverse(sModule)
        Else
            If sModule = "" Then sModule = "0000"
            sFirst2Byte = Mid(sModule, 1, 2)
            sSecond2Byte = Mid(sModule, 3, 2)
            If g_strErrMessage = "OK" Then
                ' The two bytes are shown with the second byte first, so a response of "3401"
                ' displays as 0x0134. Each byte is converted and reversed on its own, so channels
                ' 0–7 come from the first byte and 8–15 from the second.
                txtDI.Text = "0x" & sSecond2Byte & sFirst2Byte
            Else
                txtDI.Text = ""
            End If
            sFirst2Byte = HexToBin(sFirst2Byte)
            sFirst2Byte = Reverse(sFirst2Byte)
            sSecond2Byte = HexToBin(sSecond2Byte)
            sSecond2Byte = Reverse(sSecond2Byte)
            sModule = sFirst2Byte & sSecond2Byte
        End If
        For j = 0 To _diCount - 1
            arrDI(j) = Mid(sModule, j + 1, 1)
            If g_flgStopQuerying Then Exit Sub
            ' A "0" bit shows bulb image 1 and a "1" shows image 0. Tag keeps the bit for code
            ' that reads the state back from the picture.
            If arrDI(j) = "0" Then
                _diPictures(j).Image = ImageBulb.Images(1)
                _diPictures(j).Tag = "0"
            ElseIf arrDI(j) = "1" Then
                _diPictures(j).Image = ImageBulb.Images(0)
                _diPictures(j).Tag = "1"
            End If
            If g_flgEnd Then End
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            type = j + 1
            strModuleInfoNoCovert = j
            ' Channel numbers are padded to two digits, so channel 3 is labelled "DI CH:03".
            strModuleInfoNoCovert = IIf((Len(strModuleInfoNoCovert) = 2), strModuleInfoNoCovert, "0" & strModuleInfoNoCovert)
            With GridMapping
                ' iIndex carries on into the output loop, so GridMapping needs at least _diCount +
                ' _doCount rows. Output rows follow straight after the input rows.
                iIndex = iIndex + 1
                ' The address is one-based and padded: channel 0 gives "00001" and channel 9 gives
                ' "00010".
                .Rows(iIndex).Cells.Item(0).Value = "000" & IIf((Len("" & type) = 2), type, "0" & type)
                .Rows(iIndex).Cells.Item(1).Value = "Bit"
                .Rows(iIndex).Cells.Item(2).Value = arrDI(j)
                .Rows(iIndex).Cells.Item(3).Value = "DI CH:" & strModuleInfoNoCovert
            End With
        Next
        'End of monitoring DI status

        'Monitoring DO status
        ReDim arrDO(_doCount - 1)
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display3"
        If g_sProtocol = "RTU" Then
            ' Outputs are read as coils starting at address 16, which matches the grid addresses
            ' of 17 and up written below.
            sModule = Modbus01H_RTU(g_iStation, 16, _doCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sModule = Modbus01H_ASCII(g_iStation, 16, _doCount, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If
        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If _doCount <= 8 Then
            If sModule = "" Then sModule = "00"
            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & sModule
            Else
                txtDO.Text = ""
            End If
            sModule = HexToBin(sModule)
            sModule = Reverse(sModule)
        Else
            If sModule = "" Then sModule = "0000"
            sFirst2Byte = Mid(sModule, 1, 2)
            sSecond2Byte = Mid(sModule, 3, 2)
            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & sSecond2Byte & sFirst2Byte
            Else
                txtDO.Text = ""
            End If
            sFirst2Byte = HexToBin(sFirst2Byte)
            sFirst2Byte = Reverse(sFirst2Byte)
            sSecond2Byte = HexToBin(sSecond2Byte)
            ' Only the first four characters of the second byte are kept, so for more than eight
            ' outputs the bit string holds 12 characters.
            sSecond2Byte = Strings.Left(Reverse(sSecond2Byte), 4)
            sModule = sFirst2Byte & sSecond2Byte
        End If
        For x = 0 To _doCount - 1
            arrDO(x) = Mid(sModule, x + 1, 1)
            If g_flgStopQuerying Then Exit Sub
            If arrDO(x) = "0" Then
                cmdDO(x).Image = frmMainMDI.Image16.Images.Item(5)
                cmdDO(x).Tag = "0"
            ElseIf arrDO(x) = "1" Then
                cmdDO(x).Image = frmMainMDI.Image16.Images.Item(4)
                cmdDO(x).Tag = "1"
            End If
            If g_flgEnd Then End
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            ' Output addresses start at 17. For any count below 83 the number already has two
            ' digits, so "000" & 17 gives "00017" with no extra padding.
            type = 16 + x + 1
            strModuleInfoNoCovert = x
            strModuleInfoNoCovert = IIf((Len(strModuleInfoNoCovert) = 2), strModuleInfoNoCovert, "0" & strModuleInfoNoCovert)
            With GridMapping
                iIndex = iIndex + 1
                .Rows(iIndex).Cells.Item(0).Value = "000" & "" & type
                .Rows(iIndex).Cells.Item(1).Value = "Bit"
                .Rows(iIndex).Cells.Item(2).Value = arrDO(x)
                .Rows(iIndex).Cells.Item(3).Value = "DO CH:" & strModuleInfoNoCovert
            End With
        Next
        'End of monitoring DO status

        'Monitoring CS(0/1) status
        txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
        txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
        'End of monitoring CS(0/1) status

        'Monitoring Analog Output - AO0 & AO1
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display5"
        If g_sProtocol = "RTU" Then
            sModule = Modbus03H_RTU(g_iStation, 16, 2, False)
        ElseIf g_sProtocol = "ASCII" Then
            sModule = Modbus03H_ASCII(g_iStation, 16, 2, False)
        End If
        ' Each register is four hex characters. For example, "0FA0" becomes 4000 through Val with
        ' the &H prefix.
        sFirst2Byte = Mid(sModule, 1, 4)
        txtAQ0.Text = Val("&H" & sFirst2Byte)
        sFirst2Byte = Mid(sModule, 5, 4)
        txtAQ1.Text = Val("&H" & sFirst2Byte)
        'End of monitoring Analog Output - AO0 & AO1

        'Monitoring Analog Input - AI0 to AI7 value
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display6"
        If g_sProtocol = "RTU" Then
            ' Eight registers from address 0 give 32 hex characters, sliced at offsets 1, 5, …, 29
            ' for inputs 0–7.
            sModule = Modbus03H_RTU(g_iStation, 0, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sModule = Modbus03H_ASCII(g_iStation, 0, 8, False)
        End If
        sFirst2Byte = Mid(sModule, 1, 4)
        txtAI0.Text = Val("&H" & sFirst2Byte)
        sFirst2Byte = Mid(sModule, 5, 4)
        txtAI1.Text = Val("&H" & sFirst2Byte)
        sFirst2Byte = Mid(sModule, 9, 4)
        txtAI2.Text = Val("&H" & sFirst2Byte)
        sFirst2Byte = Mid(sModule, 13, 4)
        txtAI3.Text = Val("&H" & sFirst2Byte)
        sFirst2Byte = Mid(sModule, 17, 4)
        txtAI4.Text = Val("&H" & sFirst2Byte)
        sFirst2Byte = Mid(sModule, 21, 4)
        txtAI5.Text = Val("&H" & sFirst2Byte)
        sFirst2Byte = Mid(sModule, 25, 4)
        txtAI6.Text = Val("&H" & sFirst2Byte)
        sFirst2Byte = Mid(sModule, 29, 4)
        txtAI7.Text = Val("&H" & sFirst2Byte)
        'End of monitoring Analog Input - AI0 to AI7 value

    End Sub

    Private Sub cmdAnaloInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnaloInfo.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Call cmdAnaloInfoClick()
    End Sub

    Private Sub cmdAnaloInfoClick()
        Dim sMsg As String

        ' The window is refused unless the last exchange reported OK. The wait cursor and short
        ' sleep only make the refusal visible before the message box appears.
        If g_strErrMessage <> "OK" Then
            Me.Cursor = Cursors.WaitCursor
            Thread.Sleep(100)
            sMsg = LoadLangString("9035") & Space(6)
            MsgBox(sMsg, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Northwind")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim dbase As String
        ' The database file is expected next to the executable. The open connection is kept in the
        ' shared g_cnAnalog and is not closed here.
        dbase = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\ARAnalog.mdb"
        Try
            g_cnAnalog = New System.Data.OleDb.OleDbConnection(dbase)
            g_cnAnalog.Open()
        Catch ex As Exception
            ' If the open fails, the message shows the full file path and nothing else changes: no
            ' controls are disabled and the form is not shown.
            sMsg = LoadLangString("9002") & " " & Application.StartupPath & "\ARAnalog.mdb" & Space(6)
            MsgBox(sMsg, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Northwind")
            Exit Sub
        End Try
        frmAnalogInfo.f_sDatabaseFile = Application.StartupPath & "\ARAnalog.mdb"


        Me.Cursor = Cursors.WaitCursor
        ' The tree, the display and search timers, the refresh commands and this button are all
        ' switched off, so no polling competes with the analog window on the same port. They are
        ' not turned back on in this method.
        frmTree.TreeView1.Enabled = False
        frmMainMDI.TimerDisplay.Enabled = False
        TimerSearch.Enabled = False
        grpARModules.Enabled = False
        SSTabModule.Enabled = False
        AnalogOutputGroup.Enabled = False
        grpDO.Enabled = False
        ' The analog window gets its own copies of the protocol, baud rate, station, settings and
        ' module type, so it can talk to the same device.
        frmAnalogInfo.f_sProtocol = g_sProtocol
        frmAnalogInfo.f_iBaudRate = g_iBaudRate
        frmAnalogInfo.f_iStation = g_iStation
        frmAnalogInfo.f_sSettings = g_sSettings
        frmAnalogInfo.f_sModuleType = g_sModuleType
        frmMainMDI.MenuItemRefresh.Enabled = False
        frmMainMDI.ToolbarRefresh.Enabled = False
        cmdAnaloInfo.Enabled = False
        g_flgFormDBControllerIsOpen = True
        frmAnalogInfo.f_sDatabaseFile = Application.StartupPath & "\ARAnalog.mdb"
        ' Show is non-modal, so this method returns at once while the analog window stays open.
        frmAnalogInfo.Show()
        Me.Cursor = Cursors.Default
    End Sub
End Class
