' Polls a serial-connected digital I/O module on a timer and shows its input and output states on
' the form. Each TimerSearch tick may first reload the form, then calls DisplayDIDO while
' g_flgQueryDIDO is set, and finally acts on the shared g_strErrMessage to start polling, clear
' the display or stop. DisplayDIDO empties the port buffers, checks the module identity and serial
' settings on every second call, then reads the DI and DO coils with Modbus function 01 and
' updates bulbs, buttons, hex text boxes and grid rows. Shared globals such as g_flgCmdPressing,
' g_flgStopQuerying and g_flgEnd are checked after each query and each channel so a pass can stop
' early. After each tick the timer interval is tuned to the time the tick took.
Partial Public Class DigitalOutputForm2
    Inherits System.Windows.Forms.Form

#Region "TimerSearch_tick"
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        Dim lEllapsed, lNewTime, lOldTime As Long

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' The pending reload runs before any query, and its flag is cleared only after the load. A
        ' non-OK result after the reload clears the display as disconnected and skips polling for
        ' this tick.
        If g_flgReloadFrom Then
            frm1060_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                Call ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' A closed port stops the timer itself, so polling halts until other code turns the timer
        ' back on.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        ' Ticks are 100 ns units, so dividing by 10000 gives milliseconds. The Double result is
        ' rounded when it is stored in the Long.
        lOldTime = Now.Ticks / 10000
        If g_flgQueryDIDO Then
            ' Lets pending window messages run before the serial queries in DisplayDIDO.
            Call System.Windows.Forms.Application.DoEvents()
            Call DisplayDIDO()
        End If

        ' Checked again because code run during DoEvents or DisplayDIDO can turn the timer off.
        If TimerSearch.Enabled = False Then Exit Sub

        ' This message is used up here and reset to "OK". The early exit also skips the interval
        ' adjustment.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        ElseIf g_strErrMessage = "OK" Then
            ' m_flgPass comes from DisplayDIDO's check. Parameters, version, PODO and CFS are read
            ' only when the status text is not yet "Polling", so they are read once on entry to
            ' polling and not on every tick. ReadVersion is skipped while g_flgUpdate is set.
            If m_flgPass Then
                If frmMainMDI.Status4.Text <> "Polling" Then
                    Call ReadModuleCommParameters(g_SelectedNode.Text)
                    If g_flgUpdate Then
                    Else
                        Call ReadVersion(txtVer)
                    End If
                    Call ReadPODO(False)
                    Call ReadCFS(False)
                End If
                frmMainMDI.Status4.Text = "Polling"
            End If
        ElseIf g_strErrMessage = "Mismatched module" Then
            Call ClearDIDOForTimeout(g_strErrMessage)
        Else
            Call ClearDIDOForTimeout("Disconnected")
        End If

        On Error Resume Next
        ' Example: a tick of 400 ms gives lEllapsed 450. With an interval of 200 the gap of 250
        ' exceeds 50, so the interval becomes 550. With an interval of 500 the gap is exactly 50
        ' and the interval is left unchanged.
        lNewTime = Now.Ticks / 10000
        lEllapsed = lNewTime - lOldTime + 50

        If Math.Abs(TimerSearch.Interval - lEllapsed) > 50 Then
            TimerSearch.Interval = lEllapsed + 100
        End If
    End Sub
#End Region

#Region "DisplayDiDo" '數位Di Do 顯示
    ''' <summary>
    ''' The first four reply characters are the type code. The next two hex bytes each add one
    ''' character, unless the byte is zero. Example: "40080000…" builds "4008", while a byte of 41
    ''' hex would append "A". The built string must equal g_sModuleType. A short reply makes
    ''' Val("&amp;H") give 0, so only the first four characters are compared.
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim iHigh, iLow As Integer
        Dim sType, sHigh, sLow As String

        sType = Mid(sRet, 1, 4) '4008 0101 0100...
        sHigh = Mid(sRet, 5, 2)
        sLow = Mid(sRet, 7, 2)
        iHigh = Val("&H" & sHigh)
        iLow = Val("&H" & sLow)

        If iHigh = 0 Then
            sHigh = ""
        Else
            sHigh = Chr(iHigh)
        End If

        If iLow = 0 Then
            sLow = ""
        Else
            sLow = Chr(iLow)
        End If
        sType = sType & sHigh & sLow

        If g_sModuleType = sType Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub DisplayDIDO()
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Dim arrDI(), arrDO() As String
        Dim iDICh, iDOCh, i As Integer
        Dim sText, sOneBit, sTwoBit, sCh As String
        Dim k As Integer

        k = -1
        On Error Resume Next
        ' Stale bytes are dropped so each reply belongs to its own request. If the port fails
        ' here, the error is caught through Err.Number and handled as a disconnect.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If

        sText = ""
        g_iSignalFrom = 1
        k = -1
        '--------------1st--------------
        'DI CH:  00-07 4008 0101 0100 0000 0000 0000 0005 0000 0000 0000 
        '        08-15 4008 0100 0600 0000 0000 0000 0000 0000 0000 0000 
        'DO CH:  00-07 4008 0101 0100 0000 0000 0500 0000 0000 0000 0000 
        '        08-14 4008 0100 0400 0000 0200 0000 0000 0000 0000 0000                  
        '--------------2nd--------------
        'DI CH:  00-07 4008 0202 7979                                      'Sync
        '        08-15 4008 0201 0101      
        'DO CH:  00-07 4008 0202 0000 
        '        08-14 4008 0201 0101                  
        '--------------3nd--------------
        'DI CH: 00-07 4008 0101 0100 0000 0000 0000 0000 0800 0000 0000
        '       08-15 4008 0101 0100   
        'DO CH: 00-07 4008 0101 0100 0000 0000 0000 0000 0700 0000 0000
        '       08-15 4008 0101 0100                                

        Dim sMode1 As String
        ' Counts 0 and 1 are incremented and skip the check. Any other count, such as 2 or the
        ' starting -1, resets the count to 1 and runs the check. Once cycling, the check runs on
        ' every second call.
        If m_iMonitorCount > -1 And m_iMonitorCount < 2 Then
            m_iMonitorCount += 1
        Else
            m_iMonitorCount = 1
            If g_sProtocol = "RTU" Then
                ' Reads two registers at address 210. IsModuleMatched then compares the reply with
                ' the expected module type.
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else 'ASCII
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
            End If

            If g_flgStopQuerying Then Exit Sub

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call ComIsDisconnected()
                Exit Sub 'need to check to avoid GDI+ error occurred for bitmap
            End If

            ' A pending command aborts this pass. The flag is cleared and the timer is re-enabled
            ' so polling resumes on the next tick.
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            If Not IsModuleMatched(g_sModule) Then 'check com and match module
                GoTo ModuleIsDisMatched
            End If

            ' Station 0 passes without the parity and stop-bit comparison.
            If g_iStation = 0 Then
                m_flgPass = True
                GoTo CheckPass
            End If

            '-----Check Com setting
            If g_sProtocol = "RTU" Then
                sText = Modbus03H_RTU(g_iStation, 302, 2, False)
            ElseIf g_sProtocol = "ASCII" Then
                sText = Modbus03H_ASCII(g_iStation, 302, 2, False)
            End If
            If g_flgStopQuerying Then Exit Sub
            ' Parity codes 00/01/02 at characters 3–4 map to n/o/e and must equal the first
            ' character of g_sSettings. Any other code stays two characters long, so it never
            ' matches and the check fails.
            sMode1 = Mid(sText, 3, 2)                       'Paraty
            If sMode1 = "00" Then
                sMode1 = "n"
            ElseIf sMode1 = "01" Then
                sMode1 = "o"
            ElseIf sMode1 = "02" Then
                sMode1 = "e"
            End If
            If sMode1 <> Mid(g_sSettings, 1, 1) Then
                GoTo ModuleIsDisMatched
            End If
            ' Stop-bit codes at characters 7–8 map 00/01 to 1/2 and are compared with the fifth
            ' character of g_sSettings.
            sMode1 = Mid(sText, 7, 2)                       'stop bits
            If sMode1 = "00" Then
                sMode1 = "1"
            ElseIf sMode1 = "01" Then
                sMode1 = "2"
            End If
            If sMode1 <> Mid(g_sSettings, 5, 1) Then
                GoTo ModuleIsDisMatched
            End If

            m_flgPass = True
            GoTo CheckPass
ModuleIsDisMatched:
            ' A cleared m_flgPass also makes the calls that skip the check exit at CheckPass. It
            ' also stops the "Polling" refresh in the tick handler until a later check passes.
            m_flgPass = False
            g_strErrMessage = "Disconnected"
            Call ClearDIDOForTimeout(g_strErrMessage)
            Exit Sub
        End If
CheckPass:
        If Not m_flgPass Then Exit Sub
        '------------check Com End------------------------- 

        ReDim arrDI(_diCount - 1)
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display2"

        If g_sProtocol = "RTU" Then
            ' Reads _diCount coils starting at address 0. The reply is hex text with eight
            ' channels per byte.
            sText = Modbus01H_RTU(g_iStation, 0, _diCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sText = Modbus01H_ASCII(g_iStation, 0, _diCount, False)
        End If

        If g_flgStopQuerying Then Exit Sub
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub 'need to check to avoid GDI+ error occurred for bitmap
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If
        ' For eight channels or fewer, one byte is used and an empty reply counts as all off. The
        ' binary string is reversed so that character i+1 is read as channel i.
        If _diCount <= 8 Then
            If sText = "" Then
                sText = "00"
            End If

            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sText
            Else
                txtDI.Text = ""
            End If

            sText = HexToBin(sText)
            sText = Reverse(sText)
        Else
            If sText = "" Then
                sText = "0000"
            End If
            ' With more than eight channels the first byte holds channels 0–7. The text box prints
            ' the bytes swapped, so the reply "0501" shows as "0x0105".
            sOneBit = Mid(sText, 1, 2)
            sTwoBit = Mid(sText, 3, 2)

            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sTwoBit & sOneBit
            Else
                txtDI.Text = ""
            End If

            sOneBit = HexToBin(sOneBit)
            sOneBit = Reverse(sOneBit)

            sTwoBit = HexToBin(sTwoBit)
            sTwoBit = Reverse(sTwoBit)

            sText = sOneBit & sTwoBit
        End If

        For i = 0 To _diCount - 1
            arrDI(i) = Mid(sText, i + 1, 1)

            If g_flgStopQuerying Then Exit Sub

            ' Image 1 shows off and image 0 shows on. Any other character, such as a missing one
            ' from a short string, leaves the picture and its Tag unchanged.
            If arrDI(i) = "0" Then
                _diPictures(i).Image = ImageBulb.Images(1)
                _diPictures(i).Tag = "0"
            ElseIf arrDI(i) = "1" Then
                _diPictures(i).Image = ImageBulb.Images(0)
                _diPictures(i).Tag = "1"
            End If

            ' End terminates the whole application at once.
            If g_flgEnd Then End

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            iDICh = i + 1
            sCh = i

            sCh = IIf(Len(sCh) = 2, sCh, "0" & sCh)

            ' k is shared by the DI and DO loops. The grid needs at least _diCount + _doCount
            ' rows, or the error is swallowed by On Error Resume Next.
            With GridMapping
                k += 1
                ' The address is "000" plus the channel number padded to two digits: channel 0
                ' gives "00001" and channel 11 gives "00012".
                .Rows(k).Cells(0).Value = "000" & IIf(Len(CStr(iDICh)) = 2, iDICh, "0" & iDICh)  '000x
                .Rows(k).Cells(1).Value = "Bit"
                .Rows(k).Cells(2).Value = arrDI(i)
                .Rows(k).Cells(3).Value = "DI CH:" & sCh
            End With
        Next

        ReDim arrDO(_doCount - 1)
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display3"

        If g_sProtocol = "RTU" Then
            ' Outputs are read as _doCount coils starting at address 16.
            sText = Modbus01H_RTU(g_iStation, 16, _doCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sText = Modbus01H_ASCII(g_iStation, 16, _doCount, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub 'need to check to avoid GDI+ error occurred for bitmap
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If _doCount <= 8 Then
            If sText = "" Then
                sText = "00"
            End If

            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & sText
            Else
                txtDO.Text = ""
            End If

            sText = HexToBin(sText)
            sText = Reverse(sText)
        Else
            If sText = "" Then
                sText = "0000"
            End If
            sOneBit = Mid(sText, 1, 2)
            sTwoBit = Mid(sText, 3, 2)

            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & sTwoBit & sOneBit
            Else
                txtDO.Text = ""
            End If

            sOneBit = HexToBin(sOneBit)
            sOneBit = Reverse(sOneBit)

            sTwoBit = HexToBin(sTwoBit)
            ' All eight bits of the second byte are kept, so up to 16 output characters exist.
            sTwoBit = Reverse(sTwoBit)

            sText = sOneBit & sTwoBit
        End If

        For i = 0 To _doCount - 1
            arrDO(i) = Mid(sText, i + 1, 1)

            If g_flgStopQuerying Then Exit Sub

            ' Image16 images 5 and 4 show off and on. The Tag keeps the bit as text.
            If arrDO(i) = "0" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(5)
                cmdDO(i).Tag = "0"
            ElseIf arrDO(i) = "1" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(4)
                cmdDO(i).Tag = "1"
            End If

            If g_flgEnd Then End

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            iDOCh = 16 + i + 1
            sCh = i

            sCh = IIf(Len(sCh) = 2, sCh, "0" & sCh)
            With GridMapping
                k += 1
                ' Output addresses continue from 17 and are not padded: i = 0 gives "00017".
                .Rows(k).Cells(0).Value = "000" & iDOCh  '000x
                .Rows(k).Cells(1).Value = "Bit"
                .Rows(k).Cells(2).Value = arrDO(i)
                .Rows(k).Cells(3).Value = "DO CH:" & sCh
            End With
        Next
        ' Copies sCSEnable and sCSFlag from the module-info entry chosen by g_iModuleIndex and
        ' g_iModInfoIndex.
        txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
        txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
    End Sub

#End Region


End Class
