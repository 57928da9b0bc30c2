' Screen-state helpers and manual output control for the main form, all driven through SerialPort1
' and shared globals such as g_iCOMPort, g_strErrMessage and TimerSearch. ReArrangePictureBox
' shows a single settings panel, and the Enable/Disable pairs lock or unlock the serial and
' Ethernet setting controls. cmdDO_Click writes one digital output through Modbus05H_RTU or
' Modbus05H_ASCII, then rebuilds a hex summary of all output states from the buttons' Tag values.
' Any serial failure is routed into ComIsDisconnected, which tears the screen down. Each button
' handler first checks g_iCOMPort against 99 and then passes a gate, and the output handlers
' re-enable TimerSearch once their work succeeds.
Option Strict Off
Option Explicit On

Imports System.IO.Ports
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Variables"

#End Region

    ''' <summary>
    ''' Hides all six panels before showing picBox, so after the call only the requested panel is
    ''' visible among them.
    ''' </summary>
    Private Sub ReArrangePictureBox(ByRef picBox As Panel)
        Me.picRoot.Visible = False
        Me.picCOM.Visible = False
        Me.picEthernet.Visible = False
        Me.picModule.Visible = False
        Me.picNone.Visible = False
        Me.picMonitorAll.Visible = False
        picBox.Visible = True
    End Sub

    ''' <summary>
    ''' Callers set g_strErrMessage before calling, because it is shown both in lblMessage and in
    ''' the message box. Does nothing while the "PC" node is selected; otherwise it removes the
    ''' module nodes, shows picNone, stops the monitor, search and display timers, stops database
    ''' writes and blanks all five status panes.
    ''' </summary>
    Public Sub ComIsDisconnected()
        If m_SelectedNode.Text = "PC" Then Exit Sub
        Call modOperation.RemoveModuleNodes(g_SelectedNode)
        ReArrangePictureBox(Me.picNone)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.TimerInsertMonitor.Enabled = False
        m_flgWriteToDB = False
        Me.TimerSearch1188.Enabled = False
        Me.TimerDisplay.Enabled = False
        Me.lblMessage.Text = g_strErrMessage & "."
        Me.Status1.Text = ""
        Me.Status2.Text = ""
        Me.Status3.Text = ""
        Me.Status4.Text = ""
        Me.Status5.Text = ""
        Me.Status4.Image = Me.Image16.Images(1)
        MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
    End Sub
    ''' <summary>
    ''' LBound/UBound cover every element of the radSettings and chkBaudRate control arrays, so any
    ''' size of array is handled; EnableScreen is the exact mirror and the two must stay in step.
    ''' </summary>
    Private Sub DisableScreen()

        Dim i As Integer
        Dim j As Integer
        Me.chkModbus0.Enabled = False
        Me.chkModbus1.Enabled = False
        Me.txtStation0.Enabled = False
        Me.txtStation1.Enabled = False
        For i = LBound(Me.radSettings) To UBound(Me.radSettings)
            Me.radSettings(i).Enabled = False
        Next
        For j = LBound(Me.chkBaudRate) To UBound(Me.chkBaudRate)
            Me.chkBaudRate(j).Enabled = False
        Next
        Me.txtTimeoutCFS.Enabled = False
    End Sub
    Private Sub EnableScreen()

        Dim i As Integer
        Dim j As Integer
        Me.chkModbus0.Enabled = True
        Me.chkModbus1.Enabled = True
        Me.txtStation0.Enabled = True
        Me.txtStation1.Enabled = True
        For i = LBound(Me.radSettings) To UBound(Me.radSettings)
            Me.radSettings(i).Enabled = True
        Next
        For j = LBound(Me.chkBaudRate) To UBound(Me.chkBaudRate)
            Me.chkBaudRate(j).Enabled = True
        Next
        Me.txtTimeoutCFS.Enabled = True
    End Sub
    ''' <summary>
    ''' Ethernet counterpart of DisableScreen, covering only the two Modbus checkboxes and two
    ''' station text boxes.
    ''' </summary>
    Private Sub DisableScreenEthernet()
        Me.chkModbusE0.Enabled = False
        Me.chkModbusE1.Enabled = False
        Me.txtStationE0.Enabled = False
        Me.txtStationE1.Enabled = False

    End Sub
    Private Sub EnableScreenEthernet()
        Me.chkModbusE0.Enabled = True
        Me.chkModbusE1.Enabled = True
        Me.txtStationE0.Enabled = True
        Me.txtStationE1.Enabled = True

    End Sub

#Region "For Manual Control of Module"
    ''' <summary>
    ''' Toggles output Index on the current module: it sends the opposite of the button's Tag state,
    ''' and only if the device answers "OK" does it flip the Tag, the image and the grid cell. It
    ''' then recomputes txtDO from every output button's Tag.
    ''' </summary>
    Private Sub cmdDO_Click(ByVal Index As Integer)
        Dim intHexBinLen, iDigitalCount, iDO As Integer
        Dim strHexBin, strSend, strHexBinDO, strDOTemp, strDOTemp2, strModDO, strDO, strDONew, strCommRecv As String
        Dim i, iDig, j, k As Integer

        ' A port number of 99 makes the handler return before any serial work is done.
        If g_iCOMPort = 99 Then Exit Sub
        If Not CommandButtonPreHandle(Me.TimerSearch) Then Exit Sub


        strDONew = ""
        strModDO = ""

        ' The DI count is needed because output rows in GridMapping sit after all input rows.
        iDigitalCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iDICh 'No. of DI
        iDO = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iDOCh 'No. of DO

        'change the originally DO to make new DO 
        If Me.cmdDO(Index).Tag = "0" Then
            strModDO = "FF"
        ElseIf Me.cmdDO(Index).Tag = "1" Then
            strModDO = "00"
        End If
        ' While m_flgUpdate is True the request goes to station 0 instead of the configured
        ' station.
        If m_flgUpdate = True Then
            m_iStation = 0
        End If
        strDO = strModDO & "00"

        ' Resume Next stays in force for the rest of the method; the Err check straight after
        ' covers only the buffer discards, which fail when the port is gone.
        On Error Resume Next
        Me.SerialPort1.DiscardInBuffer()
        Me.SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If

        'Put in delay parameter
        Threading.Thread.Sleep(Delay(m_iBaudRate))

        ' Station 0 always takes the RTU path whatever m_sProtocol says. The coil address is 16 +
        ' Index, so the button at index 3 writes address 19.
        If m_sProtocol = "RTU" Or m_iStation = 0 Then 'for Modbus Remote TRansmission Unit 
            strDONew = Modbus05H_RTU(m_iStation, 16 + Index, strModDO)
        ElseIf m_sProtocol = "ASCII" Then
            strDONew = Modbus05H_ASCII(m_iStation, 16 + Index, strModDO)
        End If

        ' The Modbus call reports a lost port by setting g_strErrMessage to this exact text, so
        ' the comparison must match how that message is built.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub
        End If

        ' Success needs both an "OK" status and a non-empty reply; anything else clears the DI/DO
        ' display and hands the message and TimerSearch to SettingForTimeout_Main.
        If g_strErrMessage = "OK" And strDONew <> "" Then
            'Put in delay parameter
            Threading.Thread.Sleep(Delay(m_iBaudRate))
        Else
            Call ClearDIDOForTimeout() ' Refresh the Ctrl
            Call SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, Me.TimerSearch)
            Exit Sub
        End If
        If Me.cmdDO(Index).Tag = "0" Then
            Me.cmdDO(Index).Image = Me.Image16.Images(4)
            Me.cmdDO(Index).Tag = "1"
            ' Row iDigitalCount + Index: with 8 inputs, output 2 is row 10, and column 2 holds its
            ' 0/1 value.
            Me.GridMapping.Rows.Item(iDigitalCount + Index).Cells(2).Value = 1 'Insert the DO parameter into gridmapping cell
            Me.GridMapping.Text = 11
        ElseIf Me.cmdDO(Index).Tag = "1" Then
            Me.cmdDO(Index).Image = Me.Image16.Images(5)
            Me.cmdDO(Index).Tag = "0"
            Me.GridMapping.Rows.Item(iDigitalCount + Index).Cells(2).Value = 0
            Me.GridMapping.Text = 0
        End If

        strHexBin = ""

        'record DO state for hexa convertion
        strCommRecv = ""
        strDOTemp = ""

        'Conversion in a form of byte which consist of 2 digits of Hexadecimal
        If iDO <= 8 Then
            ' Seven outputs are padded to eight, with the unused eighth button's Tag forced to 0
            ' so the top bit of the byte reads 0.
            If iDO = 7 Then
                iDO = 8
                Me.cmdDO(7).Tag = 0
            End If

            ' Tags are read from the highest output down to 0 and cut into 4-character groups,
            ' each passed to BinToHex. With tags DO7..DO0 = 0,0,0,0,0,1,0,1 the groups are "0000"
            ' and then "0101", and the first result forms the left part of strCommRecv.
            For j = iDO - 1 To 0 Step -1
                k = k + 1
                strHexBin = strHexBin & cmdDO(j).Tag
                If k = 4 Then
                    strHexBinDO = BinToHex(strHexBin)
                    strCommRecv = strCommRecv & strHexBinDO
                    strHexBin = ""
                    k = 0
                End If

            Next
            ' A single hex digit is padded on the left so the display always shows two characters.
            If Len(strCommRecv) = 1 Then
                strCommRecv = "0" & strCommRecv
            End If
        Else
            ' For more than eight outputs k is never reset. The first group of four (the highest
            ' outputs) goes into strDOTemp with a leading "0", and the groups completed at k = 8
            ' and k = 12 are appended. With 12 outputs that gives "0" plus three digits.
            For j = iDO - 1 To 0 Step -1
                k = k + 1
                strHexBin = strHexBin & cmdDO(j).Tag
                If k = 4 Then
                    strHexBinDO = BinToHex(strHexBin)
                    strDOTemp = "0" & strHexBinDO
                    strHexBin = ""
                ElseIf k = 8 Or k = 12 Then
                    strHexBinDO = BinToHex(strHexBin)
                    strCommRecv = strCommRecv & strHexBinDO
                    strHexBin = ""
                End If
            Next
            ' The high group is placed in front, so the displayed order runs from the highest
            ' output to the lowest.
            strCommRecv = strDOTemp & strCommRecv
        End If

        Me.txtDO.Text = "0x" & strCommRecv 'Display DO state in form of hexadecimal

        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' g_iSignalFrom is set to 1 before TimerSearch restarts; error paths above return without
        ' reaching this.
        g_iSignalFrom = 1
        Me.TimerSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Each of the twelve button handlers forwards its fixed index, 0 to 11, to the shared
    ''' cmdDO_Click.
    ''' </summary>
    Private Sub cmdDO0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO0.Click
        cmdDO_Click(0)
    End Sub
    Private Sub cmdDO1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO1.Click
        cmdDO_Click(1)
    End Sub
    Private Sub cmdDO2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO2.Click
        cmdDO_Click(2)
    End Sub
    Private Sub cmdDO3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO3.Click
        cmdDO_Click(3)
    End Sub
    Private Sub cmdDO4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO4.Click
        cmdDO_Click(4)
    End Sub
    Private Sub cmdDO5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO5.Click
        cmdDO_Click(5)
    End Sub
    Private Sub cmdDO6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO6.Click
        cmdDO_Click(6)
    End Sub
    Private Sub cmdDO7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO7.Click
        cmdDO_Click(7)
    End Sub
    Private Sub cmdDO8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO8.Click
        cmdDO_Click(8)
    End Sub
    Private Sub cmdDO9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO9.Click
        cmdDO_Click(9)
    End Sub
    Private Sub cmdDO10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO10.Click
        cmdDO_Click(10)
    End Sub
    Private Sub cmdDO11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO11.Click
        cmdDO_Click(11)
    End Sub

    ''' <summary>
    ''' Only flips the button's Tag and image between "0" and "1", with no serial traffic. It is
    ''' blocked while tree processing runs or while the last error is not "OK", and without
    ''' m_flgUpdate it shows language string 9031 instead.
    ''' </summary>
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)
        If g_iCOMPort = 99 Then Exit Sub
        If g_isTreeProcessing = True Then Exit Sub

        If Not m_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space(6), vbInformation, "Contoso")
            Exit Sub
        End If

        If g_strErrMessage <> "OK" Then
            Exit Sub
        End If

        If Me.cmdCommFailSafe(Index).Tag = "0" Then
            Me.cmdCommFailSafe(Index).Image = Me.Image16.Images(4)
            Me.cmdCommFailSafe(Index).Tag = "1"
        ElseIf Me.cmdCommFailSafe(Index).Tag = "1" Then
            Me.cmdCommFailSafe(Index).Image = Me.Image16.Images(5)
            Me.cmdCommFailSafe(Index).Tag = "0"
        End If

    End Sub
    ''' <summary>
    ''' Twelve handlers map fail-safe buttons 0 to 11 onto the shared routine.
    ''' </summary>
    Private Sub cmdCommFailSafe0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe0.Click
        cmdCommFailSafe_Click(0)
    End Sub
    Private Sub cmdCommFailSafe1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe1.Click
        cmdCommFailSafe_Click(1)
    End Sub
    Private Sub cmdCommFailSafe2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe2.Click
        cmdCommFailSafe_Click(2)
    End Sub
    Private Sub cmdCommFailSafe3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe3.Click
        cmdCommFailSafe_Click(3)
    End Sub
    Private Sub cmdCommFailSafe4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe4.Click
        cmdCommFailSafe_Click(4)
    End Sub
    Private Sub cmdCommFailSafe5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe5.Click
        cmdCommFailSafe_Click(5)
    End Sub
    Private Sub cmdCommFailSafe6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe6.Click
        cmdCommFailSafe_Click(6)
    End Sub
    Private Sub cmdCommFailSafe7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe7.Click
        cmdCommFailSafe_Click(7)
    End Sub
    Private Sub cmdCommFailSafe8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe8.Click
        cmdCommFailSafe_Click(8)
    End Sub
    Private Sub cmdCommFailSafe9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe9.Click
        cmdCommFailSafe_Click(9)
    End Sub
    Private Sub cmdCommFailSafe10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe10.Click
        cmdCommFailSafe_Click(10)
    End Sub
    Private Sub cmdCommFailSafe11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe11.Click
        cmdCommFailSafe_Click(11)
    End Sub

    ''' <summary>
    ''' The decimal separator returns at once, so the key is kept. Backspace (8) and digits 48 to 57
    ''' are kept too, and any other key is replaced by Chr(0), which cancels it.
    ''' </summary>
    Private Sub txtTimeoutCFS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = Asc(g_sDecimalSeparator) Then
            Exit Sub
        End If
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub
    ''' <summary>
    ''' Same filter as txtTimeoutCFS but without the decimal separator, so only whole numbers can be
    ''' typed.
    ''' </summary>
    Private Sub txtTimeout_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeout.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtTimeout_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTimeout.LostFocus
        ' An empty box falls back to 250. Val then normalises the text, so "0120" is written back
        ' as 120 and stored in g_iTimeout.
        If eventSender.Text = "" Then eventSender.Text = 250
        Me.txtTimeout.Text = Val(Me.txtTimeout.Text)
        g_iTimeout = CInt(Val(Me.txtTimeout.Text))
    End Sub
    Private Sub txtDelay_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDelay.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If (KeyAscii = 8) Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtDelay_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDelay.LostFocus
        ' An empty box falls back to 10, and the Val-normalised number is stored in g_iDelay.
        If eventSender.Text = "" Then eventSender.Text = 10
        Me.txtDelay.Text = Val(Me.txtDelay.Text)
        g_iDelay = CInt(Val(Me.txtDelay.Text))
    End Sub
    ''' <summary>
    ''' Uses the same gating and buffer discard as cmdDO_Click, then reads the fail-safe settings
    ''' with ReadCFS(True).
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreCFS.Click
        Dim blnResult As Boolean
        If g_iCOMPort = 99 Then Exit Sub
        If Not Me.CommandButtonPreHandle(Me.TimerSearch) Then Exit Sub

        On Error Resume Next
        Me.SerialPort1.DiscardInBuffer()
        Me.SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If

        blnResult = Me.ReadCFS(True)

        ' SettingParams_Main runs whether or not the read succeeded. Only a successful read goes
        ' on to show language string 0512.
        Call Me.SettingParams_Main(Me.TimerSearch)
        If Not blnResult Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), vbInformation, "Contoso")
    End Sub

#End Region

End Class
