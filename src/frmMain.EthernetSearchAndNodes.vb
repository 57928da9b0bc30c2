' Scans a range of station numbers for a module on the connection tied to g_sIP, trying a Modbus
' RTU read and then a Modbus ASCII read at each station. SearchModulesEthernet finds the
' g_arrCOMModule entry whose sIP equals g_sIP and empties its module list. It then polls each
' station and passes the first reply with a recognised type code to AddNodes. AddNodes parses that
' reply, appends a record to the entry and adds a child node under m_SelectedNode. SetComponents
' switches the communication-parameter controls on or off and keeps the protocol controls off for
' type "3450".
Option Strict Off
Option Explicit On
Imports System.Threading
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	Private Sub SearchModulesEthernet()
		Dim iIPIndex As Integer
		Dim sRet As String
		Dim sRetR As String
		Dim sModuleType As String = ""
		
		For iIPIndex = LBound(g_arrCOMModule) To UBound(g_arrCOMModule)
			'find the current ip index
			If g_sIP = g_arrCOMModule(iIPIndex).sIP Then
				Exit For
			End If
		Next 
		' The index is reset to -1 so that the first increment in AddNodes gives 0, the first slot
		' for ReDim Preserve.
		g_arrCOMModule(iIPIndex).arrModuleInfo = Nothing
		g_arrCOMModule(iIPIndex).iarrModuleInfoIndex = -1
		m_iSearchedModules = 0
		
		' Any runtime error from here on ends the scan, clears the searching flag and shows the
		' error message.
		On Error GoTo NoModule
		
		
		Dim iStation As Integer
		Dim iStartStation As Integer
		Dim iEndStation As Integer
		Dim i As Integer
		Dim iTryCounter As Integer
		' Val gives 0 for text that is not a number. If the start station is greater than the end
		' station, the loop body never runs.
		iStartStation = Val(txtStationE0.Text)
		iEndStation = Val(txtStationE1.Text)
		For iStation = iStartStation To iEndStation
			
			' Pending UI events run here, so a change to g_isInSearching made elsewhere can end
			' the scan before the next read.
			Application.DoEvents()
			If g_isInSearching = False Then
				Exit Sub
			End If
			' AddNodes reads m_iStation for the record's iStation and for the node label.
			m_iStation = iStation
			Status2.Text = g_strStation & " " & iStation
			'Modbus RTU
			If chkModbusE0.Checked = True Then
				Application.DoEvents()
				If g_isInSearching = False Then
					Exit Sub
				End If
				
				Status1.Text = g_strConnectType
				m_sProtocol = "RTU"
				sRet = ""
				sModuleType = ""
				
				' Register 223 is read first and its value becomes m_iCtrlType, which AddNodes
				' uses to pick the station label and the icon. If the reply is empty, the module
				' read is skipped and sRet stays empty.
				sRetR = Modbus03H_RTU(iStation, 223, 1, False)
				m_iCtrlType = Val(sRetR)
				If sRetR <> "" Then
					sRet = ""
					' The loop runs only once. A non-empty reply leaves it early.
					For iTryCounter = 1 To 1
						
						Thread.Sleep(10)
						' Six registers are read from 210. The first four characters are the type
						' code: "1188000102" gives "1188".
						sRet = Modbus03H_RTU(iStation, 210, 6, False)
						sModuleType = Mid(sRet, 1, 4)
						Thread.Sleep(10)
						' A lost port is found only by comparing g_strErrMessage with the port's
						' disconnected text. The scan is then stopped and the searching flag is
						' cleared.
						If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
							ComIsDisconnected()
							m_iSearchedModules = 0
							g_isInSearching = False
							Exit Sub
						End If
						If g_isInSearching = False Then
							Exit Sub
						End If
						If sRet <> "" Then Exit For
					Next 
				End If
				
				' The scan returns after the first recognised module, so each call records at most
				' one module.
				If sRet <> "" AndAlso IsModuleTypeFounded(sModuleType) Then
					AddNodes(sRet, iIPIndex)
					'add the expanded node without adding node
					m_SelectedNode.Expand()
					Exit Sub
				End If
			End If
			'Modbus ASCII
			If chkModbusE1.Checked = True Then
				Application.DoEvents()
				If g_isInSearching = False Then
					Exit Sub
				End If
				Status1.Text = "ASCII"
				m_sProtocol = "ASCII"
				sRet = ""
				sModuleType = ""
				
				' This path does not read register 223. m_iCtrlType keeps the value from the RTU
				' read at this station, or an earlier value.
				For iTryCounter = 1 To 1
					
					Thread.Sleep(10)
					sRet = Modbus03H_ASCII(iStation, 210, 6, False)
					sModuleType = Mid(sRet, 1, 4)
					Thread.Sleep(10)
					If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
						ComIsDisconnected()
						m_iSearchedModules = 0
						g_isInSearching = False
						Exit Sub
					End If
					If g_isInSearching = False Then
						Exit Sub
					End If
					If sRet <> "" Then Exit For
				Next 
				
				If sRet <> "" AndAlso IsModuleTypeFounded(sModuleType) Then
					AddNodes(sRet, iIPIndex)
					'add the expanded node without adding node
					m_SelectedNode.Expand()
					Exit Sub
				End If
			End If
		Next 
		
		Exit Sub
' This handler is reached by any runtime error after the On Error statement. It ends the scan and
' shows the error text.
NoModule: 
		g_isInSearching = False
		MsgBox(Err.Description)
		
	End Sub
	Private Sub AddNodes(ByVal sRet As String, ByVal iIndex As Integer)
		'the sRet is in the form of "1188000102"
		Dim sModuleType As String
		Dim iCS As Integer
		Dim iFS As Integer
		Dim sVer As String
		Dim sCS As String
		Dim sFS As String
		Dim sSSID As String
		Dim sStation As String
		g_iModuleIndex = iIndex
		
		
		' The reply layout is: characters 1-4 give the type, 5-6 and 7-8 give hex suffix codes,
		' 9-10 give the version, 11-12 give the SSID, and 17-20 and 21-24 give flag fields.
		sModuleType = Mid(sRet, 1, 4)
		sCS = Mid(sRet, 5, 2)
		sFS = Mid(sRet, 7, 2)
		'Here is just further processing the sCS and sFS
		'This is the reason, card buffer contains the value beyond 256
		'It would affect the calculation value of sCS and simply this Val() function
		'result in wrong value, but in case of Ethernet setting, we dont need to worry
		'it, just convert to number and use it
		iCS = Val("&H" & sCS)
		' With "1188000102", both codes are "00", so iCS and iFS are 0 and no suffix is added to
		' the type.
		iFS = Val("&H" & sFS)
		
		' The label is "*" when the control type is 0 on an Ethernet connection, or when the
		' station is 0 otherwise. In all other cases it is the station number.
		If g_isEthernetConnected = True Then
			If m_iCtrlType = 0 Then
				sStation = "*"
			Else
				sStation = CStr(m_iStation)
			End If
		Else
			If m_iStation = 0 Then
				sStation = "*"
			Else
				sStation = CStr(m_iStation)
			End If
		End If
		
		sVer = Mid(sRet, 9, 2)
		sSSID = Mid(sRet, 11, 2)
		' sCS and sFS are reused here because their numeric values are already held in iCS and
		' iFS. For "3450" both fields are left blank. For other types, "0000" in 17-20 means
		' "Disabled", and a non-zero value in 21-24 stores the current time as text.
		If Mid(sRet, 1, 4) = "3450" Then
			sCS = ""
			sFS = ""
		Else
			sCS = Mid(sRet, 17, 4)
			sFS = Mid(sRet, 21, 4)
			If sCS = "0000" Then sCS = "Disabled" Else sCS = "Enabled"
			If sFS = "0000" Then sFS = "" Else sFS = CStr(Now)
		End If
		' The list grows by one slot and earlier records are kept.
		g_arrCOMModule(iIndex).iarrModuleInfoIndex = g_arrCOMModule(iIndex).iarrModuleInfoIndex + 1
		ReDim Preserve g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex)
		
		g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iStation = m_iStation
		g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sProtocol = m_sProtocol
		g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iBaudRate = m_iBaudRate
		g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sSettings = m_sSettings
		g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sVer = sVer & "." & sSSID
		g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sCSEnable = sCS
		g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sCSFlag = sFS
		' tab file name
		g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sTabFName = frmAudioSettings.f_sNewFName
		g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isFileStar = False
		
		' A non-zero code becomes one character added to the type. A type of "2401" with iCS =
		' &H55 and iFS = 0 becomes "2401U".
		If iCS = 0 Then
			sCS = ""
		Else
			sCS = Chr(iCS)
		End If
		If iFS = 0 Then
			sFS = ""
		Else
			sFS = Chr(iFS)
		End If
		sModuleType = sModuleType & sCS & sFS
		g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sModuleType = sModuleType
		'----------for 1188--------------------------
		If sModuleType = "2401U" Then
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDICh = 0
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDOCh = 0
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAICh = 0
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAOCh = 0
		ElseIf sModuleType = "3030" OrElse sModuleType = "3450" Then
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDICh = 0
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDOCh = 0
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAICh = 0
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAOCh = 0
		ElseIf sModuleType = "4848" Then
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDICh = 0
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDOCh = 0
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAICh = 0
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAOCh = 0
		ElseIf IsModuleTypeFounded(sModuleType) Then
			' InStr matches the code anywhere in the suffixed type, so "1188" followed by suffix
			' letters still matches.
			If InStr(sModuleType, "1188") > 0 _
				OrElse InStr(sModuleType, "1189") > 0 _
				OrElse InStr(sModuleType, "2188") > 0 _
				OrElse InStr(sModuleType, "2189") > 0 _
				OrElse InStr(sModuleType, "5188") > 0 _
				OrElse InStr(sModuleType, "5189") > 0 _
				OrElse InStr(sModuleType, "5190") > 0 _
				OrElse InStr(sModuleType, "5191") > 0 _
				OrElse InStr(sModuleType, "5288") > 0 _
				OrElse InStr(sModuleType, "5289") > 0 _
				OrElse InStr(sModuleType, "5290") > 0 _
				OrElse InStr(sModuleType, "5388") > 0 _
				OrElse InStr(sModuleType, "5389") > 0 _
				OrElse InStr(sModuleType, "5390") > 0 _
				OrElse InStr(sModuleType, "6188") > 0 _
				OrElse InStr(sModuleType, "6189") > 0 Then
				g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False
			ElseIf InStr(sModuleType, "1010") > 0 OrElse InStr(sModuleType, "1011") > 0 Then
				g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False
			Else
				' Only modules marked AR are counted in m_iSearchedModules. Their channel counts
				' come from the m_iDI, m_iDO, m_iAI and m_iAO fields.
				m_iSearchedModules = m_iSearchedModules + 1
				g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = True
			End If
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDICh = m_iDI
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDOCh = m_iDO
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAICh = m_iAI
			g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAOCh = m_iAO
		End If
		
		Dim sModuleTypeWithoutSSID As String
		sModuleTypeWithoutSSID = sModuleType
		' The full name puts the station label first, for example "(3)1188" or "(*)2401U".
		sModuleType = "(" & sStation & ")" & sModuleType
		g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sModuleFullName = sModuleType
		
		' Every node uses the key "COM" plus the port number. The image pair is chosen by
		' protocol, then type suffix, then station, then control type. If m_sProtocol is neither
		' value, no node is added.
		If m_sProtocol = "RTU" Then
			' This test checks the last four characters of the full name, so a "4848" type with a
			' suffix letter takes a different branch.
			If Microsoft.VisualBasic.Right(sModuleType, 4) = "4848" Then
				m_SelectedNode.Nodes.Add("COM" & CStr(g_iCOMPort), sModuleType, 11, 12)
			ElseIf m_iStation = 0 Then
				If sModuleTypeWithoutSSID = "2401U" Then
					m_SelectedNode.Nodes.Add("COM" & CStr(g_iCOMPort), sModuleType, 15, 16)
				Else
					If m_iCtrlType = 0 Then
						m_SelectedNode.Nodes.Add("COM" & CStr(g_iCOMPort), sModuleType, 7, 8)
					Else
						m_SelectedNode.Nodes.Add("COM" & CStr(g_iCOMPort), sModuleType, 3, 4)
					End If
				End If
			ElseIf g_isEthernetConnected = True Then
				If m_iCtrlType = 0 Then
					m_SelectedNode.Nodes.Add("COM" & CStr(g_iCOMPort), sModuleType, 7, 8)
				Else
					m_SelectedNode.Nodes.Add("COM" & CStr(g_iCOMPort), sModuleType, 3, 4)
				End If
			Else
				m_SelectedNode.Nodes.Add("COM" & CStr(g_iCOMPort), sModuleType, 3, 4)
			End If
		ElseIf m_sProtocol = "ASCII" Then
			If Microsoft.VisualBasic.Right(sModuleType, 4) = "4848" Then
				m_SelectedNode.Nodes.Add("COM" & CStr(g_iCOMPort), sModuleType, 13, 14)
			Else
				m_SelectedNode.Nodes.Add("COM" & CStr(g_iCOMPort), sModuleType, 5, 6)
			End If
		End If
		TreeView1.Refresh()
	End Sub
	''' <summary>
	''' The "3450" override below applies only when enabling. It reads the field m_sModuleType, not
	''' a value from AddNodes.
	''' </summary>
	Private Sub SetComponents(ByVal IsEnabled As Boolean)
		Me.txtDec.Enabled = IsEnabled
		Me.cmdUp.Enabled = IsEnabled
		Me.cmdDown.Enabled = IsEnabled
		Me.cboBaudRate.Enabled = IsEnabled
		Me.cboParity.Enabled = IsEnabled
		Me.cboStopBits.Enabled = IsEnabled
		Me.cboProtocol.Enabled = IsEnabled
		Me.txtRFWait.Enabled = IsEnabled
		Me.cmdUpdateModuleCommParameter.Enabled = IsEnabled
		'for 3450, disable Protocol
		If m_sModuleType = "3450" AndAlso IsEnabled = True Then
			Me.txtDec.Enabled = False
			Me.cmdUp.Enabled = False
			Me.cmdDown.Enabled = False
			Me.cboProtocol.Enabled = False
		End If
	End Sub
End Class
