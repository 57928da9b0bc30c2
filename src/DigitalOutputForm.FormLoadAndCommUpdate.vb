' Sets up and drives a form that shows one I/O module's digital outputs, its serial settings and
' its safe-state tabs. Load wires the numbered buttons into arrays, styles the controls, parses
' the selected tree node and reads the module's settings and safe states, then starts TimerSearch.
' The update button writes station, protocol, baud rate, parity and stop bits to the module one
' register at a time, checking each echoed value before going on. Each output button toggles one
' output with a Modbus 05H write and rebuilds the hex summary from the button Tags.
' m_flgExitUpdate, m_flgLoaded and the Tag values are the state these handlers share.
Option Strict Off
Option Explicit On

Imports System.Threading

Partial Public Class DigitalOutputForm
	Inherits System.Windows.Forms.Form
#Region "Windows Code"

	''' <summary>
	''' Screen updates stay locked from the start until LockWindowUpdate(0) near the end, and
	''' nothing in between exits early, so the unlock always runs. When g_flgReloadFrom is set, all
	''' one-time setup is skipped and only the node parsing and module reads from Load_Success
	''' onward run again.
	''' </summary>
	Public Sub frm1057_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strModInfo As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim m As Integer
        Dim j1 As Integer
        Dim k1 As Integer

		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		frmTree.Cursor = System.Windows.Forms.Cursors.WaitCursor
		LockWindowUpdate(CLng(frmMainMDI.Handle))
		
		
		' These store each panel's top at scroll position zero, so VScrollBar1_ValueChanged can
		' place a panel at its stored top minus the scroll value.
		iTop1 = grpARModules.Top + VScrollBar1.Value
		iTop2 = SSTabModule.Top + VScrollBar1.Value
		iTop3 = grpDO.Top + VScrollBar1.Value
		
		If g_flgReloadFrom = True Then
			GoTo Load_Success
		End If
		
		Me.MdiParent = frmMainMDI
		picModule.Location = New System.Drawing.Point(3, 5)
		
		' The DI and DO counts come from the selected module's entry. GridMapping gets DI + DO
		' rows, and output Index is shown in row m_iDI + Index.
		m_iDI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh 'Pre-config DI channels
		_digitalOutputCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh 'Pre-config DO channels
		m_iAI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iAICh 'Pre-config AI channels
		m_iAO = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iAOCh 'Pre-config AO channels
		
		' Each array slot is the output's index: cmdDO_Click(Index) reads cmdDO(Index).Tag and
		' writes coil 16 + Index.
		cmdDO(0) = cmdDO0
		cmdDO(1) = cmdDO1
		cmdDO(2) = cmdDO2
		cmdDO(3) = cmdDO3
		cmdDO(4) = cmdDO4
		cmdDO(5) = cmdDO5
		cmdDO(6) = cmdDO6
		cmdDO(7) = cmdDO7
		cmdDO(8) = cmdDO8
		cmdDO(9) = cmdDO9
		cmdDO(10) = cmdDO10
		cmdDO(11) = cmdDO11
		
		cmdCommFailSafe(0) = cmdCommFailSafe0
		cmdCommFailSafe(1) = cmdCommFailSafe1
		cmdCommFailSafe(2) = cmdCommFailSafe2
		cmdCommFailSafe(3) = cmdCommFailSafe3
		cmdCommFailSafe(4) = cmdCommFailSafe4
		cmdCommFailSafe(5) = cmdCommFailSafe5
		cmdCommFailSafe(6) = cmdCommFailSafe6
		cmdCommFailSafe(7) = cmdCommFailSafe7
		cmdCommFailSafe(8) = cmdCommFailSafe8
		cmdCommFailSafe(9) = cmdCommFailSafe9
		cmdCommFailSafe(10) = cmdCommFailSafe10
		cmdCommFailSafe(11) = cmdCommFailSafe11
		
		cmdPowerOnDO(0) = cmdPowerOnDO0
		cmdPowerOnDO(1) = cmdPowerOnDO1
		cmdPowerOnDO(2) = cmdPowerOnDO2
		cmdPowerOnDO(3) = cmdPowerOnDO3
		cmdPowerOnDO(4) = cmdPowerOnDO4
		cmdPowerOnDO(5) = cmdPowerOnDO5
		cmdPowerOnDO(6) = cmdPowerOnDO6
        cmdPowerOnDO(7) = cmdPowerOnDO7
        cmdPowerOnDO(8) = cmdPowerOnDO8
        cmdPowerOnDO(9) = cmdPowerOnDO9
        cmdPowerOnDO(10) = cmdPowerOnDO10
        cmdPowerOnDO(11) = cmdPowerOnDO11


		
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
			' The description column takes the rest of the grid: the three fixed columns use 63 +
			' 43 + 43 = 149, and 3 more pixels are left spare.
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

		
		TabMapping.Text = LoadLangString("1050") 'Map
		TabCFS.Text = LoadLangString("1051") 'CommFailSafe
		TabPODO.Text = LoadLangString("1052") 'PowerOnSafe
		
		lblTimeoutCFS.Text = LoadLangString("1014") 'CommFailSafe
		cmdRestoreCFS.Text = g_strCmdRestore
		cmdUpdateCFS.Text = g_strCmdUpdate
		cmdRestorePODO.Text = g_strCmdRestore
		cmdUpdatePODO.Text = g_strCmdUpdate
		
		grpDO.Text = " " & LoadLangString("1020") & " "
		lblHexDO.Text = LoadLangString("1030")
		
		
		
		
		'Custom Font for Mapping Tab-----------------------------------------------------------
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
        ' The row count has to be set before this loop, because the loop styles exactly the rows
        ' that exist.
        GridMapping.RowCount = m_iDI + _digitalOutputCount
		With GridMapping
            For j = 0 To .RowCount - 1
                For m = 0 To .ColumnCount - 1
                    .Rows(j).Cells(m).Style.Font = g_fFontA9
                Next m
            Next j
        End With


		
        'Custom Font for CFS Tab--------------------------------------------------------------
        TabCFS.Font = g_fFontA8
        For k = 0 To UBound(cmdCommFailSafe)
            cmdCommFailSafe(k).Font = g_fFontA625
        Next k


		lblTimeoutCFS.Font = g_fFontA9
		txtTimeoutCFS.Font = g_fFontA9
		lblsec.Font = g_fFontA9
		cmdRestoreCFS.Font = g_fFontA9
		cmdUpdateCFS.Font = g_fFontA9
		
		'Custom Font for PODO Tab-------------------------------------------------------------
        TabPODO.Font = g_fFontA8
        For k1 = 0 To UBound(cmdPowerOnDO)
            cmdPowerOnDO(k1).Font = g_fFontA625
        Next k1
		
		cmdRestorePODO.Font = g_fFontA9
		cmdUpdatePODO.Font = g_fFontA9
		
		'Custom Font for Bottom Buttons-------------------------------------------------------
		grpDO.Font = g_fFontA9
		lblHexDO.Font = g_fFontA9
		txtDO.Font = g_fFontA9
        For j1 = 0 To UBound(cmdDO)
            cmdDO(j1).Font = g_fFontA625
        Next j1


Load_Success: 
		' When the node text has "*" as its second character, the text from character 4 on is
		' taken and update mode starts. Otherwise the text after the first ")" is taken, so
		' "(3)M1" gives i = 3 and "M1".
		If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
			strModInfo = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
			g_flgUpdate = True
		Else
			i = InStr(g_SelectedNode.Text, ")")
			strModInfo = Mid(g_SelectedNode.Text, i + 1, Len(g_SelectedNode.Text) - i)
			g_flgUpdate = False
		End If
		
		g_flgQueryDIDO = True
		
		' In update mode the mapping tab is hidden and the CFS/PODO edit controls are enabled. In
		' normal mode the tab is shown again at index 0 and those controls are disabled.
		If g_flgUpdate = True Then
            HideTabPage(SSTabModule, TabMapping)
		Else
			ShowTabPage(SSTabModule, TabMapping, 0)
		End If

        txtTimeoutCFS.Enabled = g_flgUpdate

		cmdRestoreCFS.Enabled = g_flgUpdate
		cmdRestorePODO.Enabled = g_flgUpdate
		cmdUpdateCFS.Enabled = g_flgUpdate
		cmdUpdatePODO.Enabled = g_flgUpdate
		frmMainMDI.Status1.Text = g_sProtocol
		frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
		frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
		
		g_flgStopQuerying = False
        ' ReadModuleCommParameters runs before the status check below, which reads
        ' g_strErrMessage.
        ReadModuleCommParameters(g_SelectedNode.Text)
		g_iPreBaudRate = g_iBaudRate

		If g_strErrMessage = "OK" Then
			frmMainMDI.Status4.Text = "Polling"
			frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
		ElseIf g_strErrMessage = "OK" And g_strErrMessage <> "COM" & g_iCOMPort & " " & g_strIsDisconnected Then 
		Else
			ClearDIDOForTimeout("Disconnected")
		End If
		
        ' Both reads run with False whether the parameter read succeeded or not. Polling starts
        ' only after these reads.
        ReadCFS(False)
        ReadPODO(False)
		
		TimerSearch.Enabled = True

		
		grpARModules.Text = " " & g_sCaption & " Modbus "
		
		LockWindowUpdate(0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		frmTree.Cursor = System.Windows.Forms.Cursors.Default
		
		g_isTreeProcessing = False
		' Resize does nothing until this flag is set, so it never works on controls that Load has
		' not yet placed.
		m_flgLoaded = True
	End Sub
	
	''' <summary>
	''' picModule is kept 8 pixels smaller than the form in both directions, and the scroll bar is
	''' pinned 3 pixels inside its right and bottom edges.
	''' </summary>
	Private Sub frm1057_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		If m_flgLoaded = False Then Exit Sub
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
		VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
		VScrollBar1.Top = 0
		VScrollBar1.Height = picModule.Height - 3
	End Sub
	
	Private Sub VScrollBar1_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles VScrollBar1.ValueChanged
		grpARModules.Top = iTop1 - VScrollBar1.Value
		SSTabModule.Top = iTop2 - VScrollBar1.Value
		grpDO.Top = iTop3 - VScrollBar1.Value
	End Sub
	
	
	''' <summary>
	''' Five registers are written to station 0 in a fixed order: 299 station, 300 protocol, 301
	''' baud rate, 302 parity, 303 stop bits. Each write is followed by a 10 ms pause and checked
	''' against the value the module echoes back. The first failed check stops the sequence, so the
	''' later registers are left unwritten.
	''' </summary>
	Private Sub cmdUpdateModuleCommParameter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
		Dim StationHex As String
        Dim RespondData As String
        Dim StationDec As String = Nothing
        Dim BaudRate As String = Nothing

		
		' On Error Resume Next is in force from here on, so a failing serial call does not raise
		' an exception. It only sets Err, which is tested after the buffer discards.
		If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
		
		On Error Resume Next
		
		
		' This is a re-entry guard against a second click during the sequence. Every exit after
		' this point clears the flag, either directly or through ErrHandle or DisconnectedHandle.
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
		
		StationDec = ""
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		StationDec = txtDec.Text
		' The decimal station is turned into 4 hex digits to match the echo. For example, 17 gives
		' Hex "11", then "00011", then "0011".
		StationHex = Microsoft.VisualBasic.Right("000" & Hex(StationDec), 4)
		RespondData = Modbus06H_RTU(0, 299, StationDec, False)
        Thread.Sleep(10)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If
        ' The echo of the station write must match the 4-digit hex exactly. Only its last two
        ' digits are then shown, marked with "*".
        If RespondData <> StationHex Then
            ErrHandle()
            Exit Sub
        End If

		txtHex.Text = "*" & Microsoft.VisualBasic.Right(RespondData, 2)
		
		' Protocol codes are RTU = 0000, ASCII = 0001, and anything else 0002.
		If cboProtocol.Text = "Modbus-RTU" Then
			BaudRate = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then 
            BaudRate = "0001"
        Else
            BaudRate = "0002"
        End If
		
		
		RespondData = Modbus06H_RTU(0, 300, BaudRate, False)
		
		System.Threading.Thread.Sleep(10)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If
        If RespondData <> BaudRate Then
            ErrHandle()
            Exit Sub
        End If
		
		
		' Codes here run from 0000 to 0015 but are written in decimal form, so 230400 is sent as
		' "0010".
		If cboBaudRate.Text = "1200" Then
			BaudRate = "0000"
        ElseIf cboBaudRate.Text = "2400" Then 
            BaudRate = "0001"
        ElseIf cboBaudRate.Text = "4800" Then 
            BaudRate = "0002"
        ElseIf cboBaudRate.Text = "9600" Then 
            BaudRate = "0003"
        ElseIf cboBaudRate.Text = "14400" Then 
            BaudRate = "0004"
        ElseIf cboBaudRate.Text = "19200" Then 
            BaudRate = "0005"
        ElseIf cboBaudRate.Text = "28800" Then 
            BaudRate = "0006"
        ElseIf cboBaudRate.Text = "38400" Then 
            BaudRate = "0007"
        ElseIf cboBaudRate.Text = "57600" Then 
            BaudRate = "0008"
        ElseIf cboBaudRate.Text = "115200" Then 
            BaudRate = "0009"
        ElseIf cboBaudRate.Text = "230400" Then 
            BaudRate = "0010"
        ElseIf cboBaudRate.Text = "460800" Then 
            BaudRate = "0011"
        ElseIf cboBaudRate.Text = "921600" Then 
            BaudRate = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then 
            BaudRate = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then 
            BaudRate = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then 
            BaudRate = "0015"
        End If
		
		RespondData = Modbus06H_RTU(0, 301, BaudRate, False)
		
		System.Threading.Thread.Sleep(10)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If
        ' This compares numbers instead of strings because the codes are decimal text while the
        ' echo is hex. For example, "0010" has Val 10, and the echo "000A" read as &H000A is also
        ' 10. An empty echo is rejected first.
        If RespondData = "" Or Val("&H" & RespondData) <> Val(BaudRate) Then
            ErrHandle()
            Exit Sub
        End If
		
		If cboParity.Text = "None" Then
			BaudRate = "0000"
        ElseIf cboParity.Text = "Odd" Then 
            BaudRate = "0001"
        ElseIf cboParity.Text = "Even" Then 
            BaudRate = "0002"
        End If
		
		RespondData = Modbus06H_RTU(0, 302, BaudRate, False)
		
		System.Threading.Thread.Sleep(10)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If
        If RespondData <> BaudRate Then
            ErrHandle()
            Exit Sub
        End If

		' With any other stop-bit text, BaudRate still holds the parity code from the step above.
		If cboStopBits.Text = "1" Then
			BaudRate = "0000"
        ElseIf cboStopBits.Text = "2" Then 
            BaudRate = "0001"
        End If
		
		RespondData = Modbus06H_RTU(0, 303, BaudRate, False)
		
		System.Threading.Thread.Sleep(10)
		If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
			DisconnectedHandle()
			Exit Sub
		End If
        If RespondData <> BaudRate Then
            ErrHandle()
            Exit Sub
        End If
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		m_flgExitUpdate = False
        ' This is reached only when all five echoes matched.
        SettingForUpdateOK(g_strUpdateSuccess, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, TimerSearch, True)
    End Sub

	
	''' <summary>
	''' This handles a mismatched or missing echo. It replaces the message with the timeout text,
	''' clears the DI/DO display, reports the problem, and frees the update guard so the button
	''' works again.
	''' </summary>
	Private Sub ErrHandle()
		g_strErrMessage = g_strTimeout
		ClearDIDOForTimeout("Disconnected")
		
        SettingForTimeout(g_strErrMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, TimerSearch, True)
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		m_flgExitUpdate = False
	End Sub
	
	''' <summary>
	''' This handles a lost COM port. It drops the selected module's nodes from the tree and shows
	''' the disconnect message before freeing the guard.
	''' </summary>
	Private Sub DisconnectedHandle()
        RemoveModuleNodes(g_SelectedNode)

		Me.Cursor = System.Windows.Forms.Cursors.Default
		MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "IO Module Utility")
		Me.Cursor = System.Windows.Forms.Cursors.Default

		m_flgExitUpdate = False
	End Sub

    ''' <summary>
    ''' Tag "0" means the output is off. The command follows from the Tag: FF turns the output on
    ''' and 00 turns it off. The Tag, image and grid value are flipped only after the write gets a
    ''' non-empty OK reply, so a failed write leaves the display unchanged.
    ''' </summary>
    Private Sub cmdDO_Click(ByVal Index As Integer)
        Dim DOMask As String
        Dim ListIndex As Integer
        Dim iCurrent As String
        Dim strCurrent As String
        Dim strFirst As String
        Dim strSecond As String
        Dim RespondData As String
        Dim Cmd As String
        Dim k As Integer


        ' While g_sGartatiaKey equals "GartatiaKey", the buttons do nothing.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        RespondData = ""
        Cmd = ""

        If cmdDO(Index).Tag = "0" Then
            Cmd = "FF"
        ElseIf cmdDO(Index).Tag = "1" Then
            Cmd = "00"
        End If

        ' In update mode g_iStation is forced to 0, and the check below then always sends the
        ' write in RTU form.
        If g_flgUpdate = True Then
            g_iStation = 0
        End If

        DOMask = Cmd & "00"

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If

        If g_sProtocol = "RTU" Or g_iStation = 0 Then
            ' Output Index maps to coil address 16 + Index, so cmdDO5 writes coil 21.
            RespondData = Modbus05H_RTU(g_iStation, 16 + Index, Cmd)
        ElseIf g_sProtocol = "ASCII" Then
            RespondData = Modbus05H_ASCII(g_iStation, 16 + Index, Cmd)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub
        End If
        If g_strErrMessage = "OK" And RespondData <> "" Then

            ' The pause after a write depends on g_iBaudRate through Delay.
            System.Threading.Thread.Sleep(Delay(g_iBaudRate))
        Else
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, TimerSearch, False)
            Exit Sub
        End If

        If cmdDO(Index).Tag = "0" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdDO(Index).Tag = "1"
            GridMapping.Rows(m_iDI + Index).Cells(2).Value = 1
            GridMapping.Text = CStr(11)

        ElseIf cmdDO(Index).Tag = "1" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdDO(Index).Tag = "0"
            GridMapping.Rows(m_iDI + Index).Cells(2).Value = 0
            GridMapping.Text = CStr(0)

        End If

        strFirst = ""
        strSecond = ""
        strCurrent = ""
        ' Tags are read from the highest output down to output 0, four at a time, and each group
        ' of four becomes one hex digit. For counts that are not a multiple of four, leading zeros
        ' pad the first group. For example, a count of 6 gives k = 2, so the first group is "00"
        ' followed by Tag5 and Tag4, and the second group is Tag3 down to Tag0.
        If _digitalOutputCount <= 8 Then
            ' A count of 7 is raised to 8 for good, with the eighth Tag set to 0, so the summary
            ' always has two whole digits.
            If (_digitalOutputCount = 7) Then
                _digitalOutputCount = 8
                cmdDO(7).Tag = 0
            End If

            ' Leading zeros fill the top digit when the count is not a multiple of four.
            k = (4 - _digitalOutputCount Mod 4) Mod 4
            strCurrent = New String("0"c, k)

            For ListIndex = _digitalOutputCount - 1 To 0 Step -1
                k = k + 1
                strCurrent = strCurrent & cmdDO(ListIndex).Tag

                If (k = 4) Then
                    iCurrent = (BinToHex(strCurrent))
                    strSecond = strSecond & CStr(iCurrent)
                    strCurrent = ""
                    k = 0
                End If
            Next

            ' With 4 or fewer outputs only one digit is built, so a leading zero is added. A count
            ' of 4 giving "5" becomes "05".
            If (Len(strSecond) = 1) Then
                strSecond = "0" & strSecond
            End If
        Else

            ' Here k starts from 0 and is never reset, so k = 4 marks the top group and k = 8 and
            ' k = 12 mark the next ones. For example, with 12 outputs, Tags 11–8 become strFirst
            ' (with a leading "0"), Tags 7–4 become the first digit of strSecond and Tags 3–0 the
            ' second. The result has the form "0XYZ".
            For ListIndex = _digitalOutputCount - 1 To 0 Step -1
                k = k + 1
                strCurrent = strCurrent & cmdDO(ListIndex).Tag

                If (k = 4) Then
                    iCurrent = (BinToHex(strCurrent))
                    strFirst = ("0" & CStr(iCurrent))
                    strCurrent = ""
                Else
                    Select Case (k)
                        Case 8, 12
                            iCurrent = (BinToHex(strCurrent))
                            strSecond = strSecond & CStr(iCurrent)
                            strCurrent = ""

                    End Select
                End If
            Next
            strSecond = strFirst & strSecond
        End If

        txtDO.Text = "0x" & strSecond


        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' Control goes back to polling here: g_iSignalFrom is set to 1, the pressing flag is
        ' cleared and TimerSearch is turned back on.
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        TimerSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Each numbered button handler only passes its own index to cmdDO_Click.
    ''' </summary>
    Private Sub cmdDO0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO0.Click
        cmdDO_Click(0)
    End Sub

    Private Sub cmdDO1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO1.Click
        cmdDO_Click(1)
    End Sub
#End Region
End Class
