' Continuously polls each module flagged as an AR module on the selected COM port over Modbus RTU
' or ASCII, and shows each module's identity, status, input and output states and two further coil
' blocks in GridMonitorAll. MonitorAllModules first builds one grid row per such module. It then
' loops until g_flgPollingAll is cleared, checking the flag around nearly every serial exchange
' and calling DoEvents so the UI can clear it. For each module it copies the configuration into
' form-level fields, verifies the device with register reads, reads the coil blocks and fills that
' module's row. After each full pass it times the pass, sets TimerInsertMonitor's interval and
' updates the database status; g_arrCOMModule, g_strErrMessage (read after each Modbus call) and
' the m_ fields are state it shares with the rest of the form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
	Private Sub MonitorAllModules()
		
        ' iBaudRateBk and strSettingsBk hold the port settings of the previously polled module;
        ' they start at 0 and "", so the first module always triggers SetSerialPort unless its
        ' baud rate is 0 and its settings are empty.
        Dim iBaudRateBk As Integer
        Dim iDICh, iDOCh, iModuleIndex, iNoOfModules, iMaxModules As Integer
		Dim lngtimer, lngEndTimer As Long
		Dim i, intCycleTime, iInterval As Integer
		Dim strModuleDI, strModuleDO, strHigh, strLow As String
		Dim color_status As System.Drawing.Color
		Dim strModuleAddr, strDIDO As String
        Dim strDIDOFlag As String = ""
        Dim strModuleStatus As String = ""
		Dim strSettingsBk, sStartAddr As String
		Dim k As Integer

		iNoOfModules = 0
		strSettingsBk = ""
		' iMaxModules is the array length assuming a zero lower bound, which the later loops over
		' i and k, both starting at 0, rely on.
		iMaxModules = UBound(g_arrCOMModule(g_iModuleIndex).arrModuleInfo) + 1
		' One grid row is added per AR module in array order; UpdateGrid later counts rows with
		' the same filter and order, so row n belongs to the nth AR module. Column 0 is seeded
		' from isDBChecked and read back every cycle.
		For iModuleIndex = LBound(g_arrCOMModule(g_iModuleIndex).arrModuleInfo) To UBound(g_arrCOMModule(g_iModuleIndex).arrModuleInfo)
			If g_arrCOMModule(g_iModuleIndex).arrModuleInfo(iModuleIndex).isARModule Then
				With GridMonitorAll
					.RowCount = iNoOfModules + 1
					.Rows(iNoOfModules).Cells(0).Value = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(iModuleIndex).isDBChecked
				End With
				iNoOfModules = iNoOfModules + 1
			End If
		Next iModuleIndex
		GridMonitorAll.Refresh()
		' Each session starts with database writing off: Write is enabled and Stop is disabled.
		m_flgWriteToDB = False
		cmdDBWrite.Enabled = True
		cmdDBStop.Enabled = False
		g_isPollingAllProcessing = True
		' Clearing both scanned flags forces the PODO and CFS blocks to be read from every module
		' on the first cycle.
		g_flgRedo = True
		For i = 0 To iMaxModules - 1
			g_arrCOMModule(g_iModuleIndex).arrModuleInfo(i).isPODOScanned = False
			g_arrCOMModule(g_iModuleIndex).arrModuleInfo(i).isCFSScanned = False
		Next i
		
		' The loop is left only by GoTo QuitMonitorAllModules, by Exit Sub on a COM disconnect, or
		' by End.
		Do While True
			
			' DoEvents lets UI handlers run and possibly clear g_flgPollingAll; this check is
			' repeated around every serial exchange so a stop request takes effect within one
			' request. If g_flgEnd is also set, End terminates the whole application instead of
			' returning.
			System.Windows.Forms.Application.DoEvents()
			If Not g_flgPollingAll Then
				If g_flgEnd Then
					End
				Else
					GoTo QuitMonitorAllModules
				End If
			End If
			
			' Now.Ticks counts 100-nanosecond units, so dividing by 10000 gives milliseconds for
			' the cycle timing after the pass.
			lngtimer = VB.Int(Now.Ticks / 10000)
			' iModuleIndex is reused here as the grid row counter; starting at -1 makes the first
			' increment in UpdateGrid select row 0.
			iModuleIndex = -1
			' Reset every cycle and set again in UpdateGrid when any row's column 0 is checked.
			m_isWritingToDB = False
			For k = 0 To iMaxModules - 1
				If g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).isARModule Then
					
					strModuleStatus = "Polling"
					color_status = System.Drawing.Color.Black
					' The module's configuration is copied into form-level fields, which every
					' read below and the grid update use.
					m_sProtocol = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).sProtocol
					m_iStation = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).iStation
					m_sModuleType = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).sModuleType
					m_iBaudRate = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).iBaudRate
					m_sSettings = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).sSettings
					iDICh = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).iDICh
					iDOCh = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).iDOCh
					' When PODO or CFS was cached on an earlier cycle, the cached hex string is
					' loaded here and the matching read below is skipped.
					If g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).isPODOScanned Then
						m_sPODO = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).sHexPODO
					End If
					If g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).isCFSScanned Then
						m_sCFS = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).sHexCFS
					End If
					
					System.Windows.Forms.Application.DoEvents()
					If Not g_flgPollingAll Then
						If g_flgEnd Then
							End
						Else
							GoTo QuitMonitorAllModules
						End If
					End If
					' The port is reconfigured only when the baud rate or settings differ from the
					' last polled module, so consecutive modules that share settings cost one
					' SetSerialPort call. Characters 1, 3 and 5 of m_sSettings are passed, e.g.
					' "n,8,1" gives "n", 8 and 1.
					If iBaudRateBk <> m_iBaudRate Or strSettingsBk <> m_sSettings Then
						Call SetSerialPort(m_iBaudRate, VB.Mid(m_sSettings, 1, 1), CInt(VB.Mid(m_sSettings, 3, 1)), CInt(VB.Mid(m_sSettings, 5, 1)))
					End If
					System.Windows.Forms.Application.DoEvents()
					If Not g_flgPollingAll Then
						If g_flgEnd Then
							End
						Else
							GoTo QuitMonitorAllModules
						End If
					End If
					
					' Wait(Delay(m_iBaudRate)) precedes every request, so the pause depends only
					' on the baud rate.
					Call Wait(Delay(m_iBaudRate))
					
					' Function 03 read of two registers from 210. If g_iCOMPort is not positive or
					' the protocol is neither RTU nor ASCII, no request is sent and m_sModule
					' keeps its previous value.
					If m_sProtocol = "RTU" And g_iCOMPort > 0 Then
						m_sModule = Modbus03H_RTU(m_iStation, 210, 2, True)
					ElseIf m_sProtocol = "ASCII" And g_iCOMPort > 0 Then 
						m_sModule = Modbus03H_ASCII(m_iStation, 210, 2, True)
					End If
					If Not g_flgPollingAll Then
						If g_flgEnd Then
							End
						Else
							GoTo QuitMonitorAllModules
						End If
					End If
					' A disconnected COM port ends monitoring: ComIsDisconnected is called and the
					' method returns without resetting g_strErrMessage, unlike the normal exit.
					If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
						ComIsDisconnected()
						g_isPollingAllProcessing = False
						Exit Sub
					End If

					' If IsModuleMatched rejects the reply, execution falls through to
					' SetDisconnected. Station 0 skips the settings check and goes straight to the
					' coil reads.
					If IsModuleMatched(m_sModule) Then
						If m_iStation = 0 Then
							GoTo ContinueLoop
						End If
						
						Call Wait(Delay(m_iBaudRate))
						If (m_sProtocol = "RTU" And g_iCOMPort > 0) Then
							' Registers 302 and 303 return the device's own serial settings as two
							' 4-character hex words. strDIDO is fixed at "8" to compare with
							' character 3 of m_sSettings.
							strDIDOFlag = Modbus03H_RTU(m_iStation, 302, 2, True)
						ElseIf (m_sProtocol = "ASCII" And g_iCOMPort > 0) Then 
							strDIDOFlag = Modbus03H_ASCII(m_iStation, 302, 2, True)
						End If
						If Not g_flgPollingAll Then
							If g_flgEnd Then
								End
							Else
								GoTo QuitMonitorAllModules
							End If
						ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then 
							ComIsDisconnected()
							g_isPollingAllProcessing = False
							Exit Sub
						End If
						
						strDIDO = "8"
						sStartAddr = VB.Mid(strDIDOFlag, 5, 4)
						strModuleAddr = VB.Mid(strDIDOFlag, 1, 4)
						' For the first word, 0000, 0001 and 0002 become n, o and e; for the
						' second, 0000 and 0001 become 1 and 2. Any other value stays as 4-digit
						' text and so cannot match a single character. Example: "00020001" gives
						' "e" and "2", which matches settings "e,8,2".
						If strModuleAddr = "0000" Then
							strModuleAddr = "n"
						ElseIf strModuleAddr = "0001" Then 
							strModuleAddr = "o"
						ElseIf strModuleAddr = "0002" Then 
							strModuleAddr = "e"
						End If
						If sStartAddr = "0000" Then
							sStartAddr = "1"
						ElseIf sStartAddr = "0001" Then 
							sStartAddr = "2"
						End If
						' Only a full match continues polling; any mismatch falls through to
						' SetDisconnected.
						If strModuleAddr = VB.Mid(m_sSettings, 1, 1) And strDIDO = VB.Mid(m_sSettings, 3, 1) And sStartAddr = VB.Mid(m_sSettings, 5, 1) Then
							GoTo ContinueLoop
						End If
					End If
' Reached by fall-through or by GoTo. It marks the row red and clears the PODO and CFS caches so
' they are re-read once the module answers again, then skips all remaining reads.
SetDisconnected: 
					strModuleStatus = "Disconnected"
					color_status = System.Drawing.Color.Red
					g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).isPODOScanned = False
					g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).isCFSScanned = False
					GoTo UpdateGrid
					
ContinueLoop: 
					System.Windows.Forms.Application.DoEvents()
					If Not g_flgPollingAll Then
						If g_flgEnd Then
							End
						Else
							GoTo QuitMonitorAllModules
						End If
					End If
					
					Call Wait(Delay(m_iBaudRate))
					If m_sProtocol = "RTU" And g_iCOMPort > 0 Then
						' One register at 210 is compared with the first four characters of
						' m_sModuleType, so a different device at this station is shown as
						' disconnected.
						strDIDOFlag = Modbus03H_RTU(m_iStation, 210, 1, True)
					ElseIf m_sProtocol = "ASCII" And g_iCOMPort > 0 Then 
						strDIDOFlag = Modbus03H_ASCII(m_iStation, 210, 1, True)
					End If
					If Not g_flgPollingAll Then
						If g_flgEnd Then
							End
						Else
							GoTo QuitMonitorAllModules
						End If
					ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then 
						ComIsDisconnected()
						g_isPollingAllProcessing = False
						Exit Sub
					End If
					
					If strDIDOFlag <> VB.Mid(m_sModuleType, 1, 4) Then
						GoTo SetDisconnected
					End If

					System.Windows.Forms.Application.DoEvents()
					If Not g_flgPollingAll Then
						If g_flgEnd Then
							End
						Else
							GoTo QuitMonitorAllModules
						End If
					End If

					' Coil read (function 01) of iDICh inputs starting at address 0.
					If iDICh > 0 Then
						Call Wait(Delay(m_iBaudRate))
						If (m_sProtocol = "RTU" And g_iCOMPort > 0) Then
                            m_sDI = Modbus01H_RTU(m_iStation, 0, iDICh, True)
                        ElseIf (m_sProtocol = "ASCII" And g_iCOMPort > 0) Then
                            m_sDI = Modbus01H_ASCII(m_iStation, 0, iDICh, True)
                        End If
                        If Not g_flgPollingAll Then
                            If g_flgEnd Then
                                End
                            Else
                                GoTo QuitMonitorAllModules
                            End If
                        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                            ComIsDisconnected()
                            g_isPollingAllProcessing = False
                            Exit Sub
                        End If
                        ' With more than 8 channels the reply spans two bytes; the first two hex
                        ' pairs are swapped so the second byte is shown first, e.g. "A401" becomes
                        ' "01A4". Only the first four characters are kept.
                        If iDICh > 8 Then
                            strLow = VB.Mid(m_sDI, 1, 2)
                            strHigh = VB.Mid(m_sDI, 3, 2)
                            m_sDI = strHigh & strLow
                        End If
                        ' Any error other than the disconnect case marks the module disconnected
                        ' and skips the remaining reads.
                        If g_strErrMessage <> "OK" Then
                            GoTo SetDisconnected
                        End If
                    End If

					System.Windows.Forms.Application.DoEvents()
					If Not g_flgPollingAll Then
						If g_flgEnd Then
							End
						Else
							GoTo QuitMonitorAllModules
						End If
					End If
					' Outputs are read from address 16. The byte swap applies only when iDOCh is
					' exactly 12, so other counts above 8 keep the reply's order.
					If iDOCh > 0 Then
						Call Wait(Delay(m_iBaudRate))
						If (m_sProtocol = "RTU" And g_iCOMPort > 0) Then
							m_sDO = Modbus01H_RTU(m_iStation, 16, iDOCh, True)
						ElseIf (m_sProtocol = "ASCII" And g_iCOMPort > 0) Then 
							m_sDO = Modbus01H_ASCII(m_iStation, 16, iDOCh, True)
						End If
						If Not g_flgPollingAll Then
							If g_flgEnd Then
								End
							Else
								GoTo QuitMonitorAllModules
							End If
						ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then 
							ComIsDisconnected()
							g_isPollingAllProcessing = False
							Exit Sub
						End If
                        If iDOCh = 12 Then
                            strLow = VB.Mid(m_sDO, 1, 2)
                            strHigh = VB.Mid(m_sDO, 3, 2)
                            m_sDO = strHigh & strLow
                        End If
                        If g_strErrMessage <> "OK" Then
                            GoTo SetDisconnected
                        End If
                    End If

					System.Windows.Forms.Application.DoEvents()
					If Not g_flgPollingAll Then
						If g_flgEnd Then
							End
						Else
							GoTo QuitMonitorAllModules
						End If
					End If
					' PODO is read from address 32 only until it is cached; caching and the
					' scanned flag are set only for 12-output modules, so modules with other
					' output counts re-read it every cycle.
					If Not iDOCh <= 0 Then
						If g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).isPODOScanned = False Then
							Call Wait(Delay(m_iBaudRate))
							If (m_sProtocol = "RTU" And g_iCOMPort > 0) Then
								m_sPODO = Modbus01H_RTU(m_iStation, 32, iDOCh, True)
							ElseIf (m_sProtocol = "ASCII" And g_iCOMPort > 0) Then 
								m_sPODO = Modbus01H_ASCII(m_iStation, 32, iDOCh, True)
							End If
							If Not g_flgPollingAll Then
								If g_flgEnd Then
									End
								Else
									GoTo QuitMonitorAllModules
								End If
							ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then 
								ComIsDisconnected()
								g_isPollingAllProcessing = False
								Exit Sub
							End If
							If iDOCh = 12 Then
								strLow = VB.Mid(m_sPODO, 1, 2)
								strHigh = VB.Mid(m_sPODO, 3, 2)
								m_sPODO = strHigh & strLow
								g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).isPODOScanned = True
								g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).sHexPODO = m_sPODO
							End If
							If g_strErrMessage <> "OK" Then
								GoTo SetDisconnected
							End If
						End If
					End If
					
					System.Windows.Forms.Application.DoEvents()
					If Not g_flgPollingAll Then
						If g_flgEnd Then
							End
						Else
							GoTo QuitMonitorAllModules
						End If
					End If
					' CFS at address 48 follows the same caching rule. An error here does not
					' jump: the status turns red and both caches clear, but execution continues
					' into UpdateGrid.
					If Not iDOCh <= 0 Then
						If g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).isCFSScanned = False Then
							Call Wait(Delay(m_iBaudRate))
							If (m_sProtocol = "RTU" And g_iCOMPort > 0) Then
								m_sCFS = Modbus01H_RTU(m_iStation, 48, iDOCh, True)
							ElseIf (m_sProtocol = "ASCII" And g_iCOMPort > 0) Then 
								m_sCFS = Modbus01H_ASCII(m_iStation, 48, iDOCh, True)
							End If
							If Not g_flgPollingAll Then
								If g_flgEnd Then
									End
								Else
									GoTo QuitMonitorAllModules
								End If
							ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then 
								ComIsDisconnected()
								g_isPollingAllProcessing = False
								Exit Sub
							End If
							If iDOCh = 12 Then
								strLow = VB.Mid(m_sCFS, 1, 2)
								strHigh = VB.Mid(m_sCFS, 3, 2)
								m_sCFS = strHigh & strLow
								g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).isCFSScanned = True
								g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).sHexCFS = m_sCFS
							End If

                            If g_strErrMessage <> "OK" Then
                                strModuleStatus = "Disconnected"
                                color_status = System.Drawing.Color.Red
                                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).isPODOScanned = False
                                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).isCFSScanned = False
                            End If
                        End If
                    End If

' Reached after a full poll of the module, or by GoTo from SetDisconnected.
UpdateGrid: 
					System.Windows.Forms.Application.DoEvents()
					If Not g_flgPollingAll Then
						If g_flgEnd Then
							End
						Else
							GoTo QuitMonitorAllModules
						End If
					End If
					
					With GridMonitorAll
						iModuleIndex = iModuleIndex + 1
						
						.Rows(iModuleIndex).Cells(1).Style.SelectionForeColor = color_status
						.Rows(iModuleIndex).Cells(2).Style.SelectionForeColor = color_status
						.Rows(iModuleIndex).Cells(3).Style.SelectionForeColor = color_status
						.Rows(iModuleIndex).Cells(4).Style.SelectionForeColor = color_status
						.Rows(iModuleIndex).Cells(5).Style.SelectionForeColor = color_status
						.Rows(iModuleIndex).Cells(6).Style.SelectionForeColor = color_status
						.Rows(iModuleIndex).Cells(7).Style.SelectionForeColor = color_status
						.Rows(iModuleIndex).Cells(8).Style.SelectionForeColor = color_status
						.Rows(iModuleIndex).Cells(9).Style.SelectionForeColor = color_status
						.Rows(iModuleIndex).Cells(10).Style.SelectionForeColor = color_status
						.Rows(iModuleIndex).Cells(11).Style.SelectionForeColor = color_status
						.Rows(iModuleIndex).Cells(12).Style.SelectionForeColor = color_status
						.Rows(iModuleIndex).Cells(13).Style.SelectionForeColor = color_status
						
						' The column 0 checkbox is copied back into the module info every pass, so
						' user changes persist in g_arrCOMModule.
						g_arrCOMModule(g_iModuleIndex).arrModuleInfo(k).isDBChecked = CBool(.Rows(iModuleIndex).Cells(0).Value)
						If CBool(.Rows(iModuleIndex).Cells(0).Value) Then
							m_isWritingToDB = True
						End If
						
						.Rows(iModuleIndex).Cells(1).Style.ForeColor = color_status
						.Rows(iModuleIndex).Cells(1).Value = m_iStation
						
						.Rows(iModuleIndex).Cells(2).Style.ForeColor = color_status
						.Rows(iModuleIndex).Cells(2).Value = m_sModuleType
						
						.Rows(iModuleIndex).Cells(3).Style.ForeColor = color_status
						.Rows(iModuleIndex).Cells(3).Value = strModuleStatus
						
						.Rows(iModuleIndex).Cells(4).Style.ForeColor = color_status
						.Rows(iModuleIndex).Cells(4).Value = CStr(m_iBaudRate) & "," & m_sSettings
						
						.Rows(iModuleIndex).Cells(5).Style.ForeColor = color_status
						.Rows(iModuleIndex).Cells(5).Value = m_sProtocol
						' Changing RowTemplate affects only rows created later, not the existing
						' rows.
						.RowTemplate.DefaultCellStyle.SelectionForeColor = color_status
						
						' Input columns are blanked when the module has no inputs; the value shows
						' "--" whenever the status is not Polling.
						If iDICh = 0 Then
							.Rows(iModuleIndex).Cells(6).Value = ""
							.Rows(iModuleIndex).Cells(7).Value = ""
							.Rows(iModuleIndex).Cells(8).Value = ""
						Else
							.Rows(iModuleIndex).Cells(6).Style.ForeColor = color_status
							.Rows(iModuleIndex).Cells(6).Value = "v"
							
							.Rows(iModuleIndex).Cells(7).Style.ForeColor = color_status
							.Rows(iModuleIndex).Cells(7).Value = iDICh
							
							If strModuleStatus = "Polling" Then
								.Rows(iModuleIndex).Cells(8).Style.ForeColor = color_status
								.Rows(iModuleIndex).Cells(8).Value = "0x" & (m_sDI)
							Else
								.Rows(iModuleIndex).Cells(8).Style.ForeColor = color_status
								.Rows(iModuleIndex).Cells(8).Value = "--"
							End If
						End If
						
						If iDOCh = 0 Then
							.Rows(iModuleIndex).Cells(9).Value = ""
							.Rows(iModuleIndex).Cells(10).Value = ""
							.Rows(iModuleIndex).Cells(11).Value = ""
							.Rows(iModuleIndex).Cells(12).Value = ""
							.Rows(iModuleIndex).Cells(13).Value = ""
						Else
							.Rows(iModuleIndex).Cells(9).Style.ForeColor = color_status
							.Rows(iModuleIndex).Cells(9).Value = "v"
							
							.Rows(iModuleIndex).Cells(10).Style.ForeColor = color_status
							.Rows(iModuleIndex).Cells(10).Value = iDOCh
							
							' Column 11 shows DO, column 12 CFS and column 13 PODO; the last two
							' may come from caches filled on earlier cycles.
							If strModuleStatus = "Polling" Then
								.Rows(iModuleIndex).Cells(11).Style.ForeColor = color_status
								.Rows(iModuleIndex).Cells(11).Value = "0x" & (m_sDO)
								.Rows(iModuleIndex).Cells(12).Style.ForeColor = color_status
								.Rows(iModuleIndex).Cells(12).Value = "0x" & (m_sCFS)
								.Rows(iModuleIndex).Cells(13).Style.ForeColor = color_status
								.Rows(iModuleIndex).Cells(13).Value = "0x" & (m_sPODO)
							Else
								.Rows(iModuleIndex).Cells(11).Style.ForeColor = color_status
								.Rows(iModuleIndex).Cells(11).Value = "--"
								.Rows(iModuleIndex).Cells(12).Style.ForeColor = color_status
								.Rows(iModuleIndex).Cells(12).Value = "--"
								.Rows(iModuleIndex).Cells(13).Style.ForeColor = color_status
								.Rows(iModuleIndex).Cells(13).Value = "--"
							End If
						End If
					End With
					' Stored after each module so the next module's comparison before
					' SetSerialPort sees these settings.
					iBaudRateBk = m_iBaudRate
					strSettingsBk = m_sSettings
				End If
			Next k
			
			' Elapsed milliseconds for the whole pass over all modules.
			lngEndTimer = VB.Int(Now.Ticks / 10000)
			intCycleTime = CInt(lngEndTimer - lngtimer)
			Status4.Text = "Polling (" & intCycleTime & " ms/cycle)"
			' The interval is read as seconds or minutes according to the option buttons, and as
			' milliseconds if neither is checked. If the pass took longer, the timer gets cycle
			' time plus 200; e.g. 1 s entered and a 1350 ms pass give 1550. Empty or non-numeric
			' text leaves the timer and the DB status unchanged.
			If Len(txtInterval.Text) > 0 AndAlso Integer.TryParse(txtInterval.Text, iInterval) Then
				If optSec.Checked Then
					iInterval = iInterval * 1000
				ElseIf optMin.Checked 
					iInterval = iInterval * 1000 * 60
				End If
				If intCycleTime > iInterval Then
					iInterval = intCycleTime + 200
				End If
				TimerInsertMonitor.Interval = iInterval
				
				' The DB message shows only when writing is enabled and at least one row is
				' checked; otherwise a pending m_flgMandatoryStop is reported once and then
				' cleared.
				If m_flgWriteToDB And m_isWritingToDB Then
	                lblMsgDB.Visible = True
					Status5.Text = g_strDBInsertData
				Else
	                lblMsgDB.Visible = False
					Status5.Text = ""
					If m_flgMandatoryStop Then
						MsgBox(g_strDBStopInsert & VB.Space(6), MsgBoxStyle.Exclamation, "Acme")
						m_flgMandatoryStop = False
					End If
				End If
			End If
		Loop
		
' Normal exit: clears the processing flag and resets g_strErrMessage to "OK".
QuitMonitorAllModules: 
		
		g_isPollingAllProcessing = False
		g_strErrMessage = "OK"
	End Sub
End Class
