' Polls the selected I/O module over the serial port and refreshes the form: digital input and
' output buttons, the mapping grid, the communication-safety fields, analog values and, for module
' types 3016 and 3016U, counters or timers. With COM port 99 it skips the port and shows every
' channel as 0. Otherwise it first checks that the module answers and that its parity and stop
' bits match the stored settings. It then reads DI bits, DO bits, the CS registers and analog
' registers, each read gated by strSupport and by g_strErrMessage being "OK". After most reads it
' leaves early on the shared stop, button-press or disconnected signals, and it keeps state across
' calls in form fields and globals such as m_iCounter, g_flgRedo and the module info array.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Display DI and DO"

    ''' <summary>
    ''' Results go to form controls and to the g_arrCOMModule entry, and g_iDelay milliseconds are
    ''' slept after most queries.
    ''' </summary>
    Private Sub DisplayDIDO()
        Dim strDI() As String, strDO() As String, strSupport As Boolean
        Dim iDI As Integer, iDO As Integer, iAI As Integer, iAO As Integer
        ' Starts at -1 so the first increment writes grid row 0; DI and DO rows share this
        ' counter, so DO rows begin right after the last DI row.
        Dim iRowIndex As Integer = -1
        Dim strTemp As String, strTemp1 As String, strTemp2 As String, strTemp3 As String, strSecondTemp As String, strThirdTemp As String
        Dim i As Integer, k As Integer
        Dim rowIndex As Integer, colIndex As Integer

        ' Port number 99 selects demo mode: no port access, every channel drawn as off, every
        ' mapped value 0, then an early return.
        If g_iCOMPort = 99 Then
            'Demo
            'DI/DO
            For rowIndex = LBound(cmdDO) To UBound(cmdDO)
                ' Image index 5 is the picture for a bit that is 0 and index 4 for a bit that is
                ' 1, the same as in the live path below.
                cmdDO(rowIndex).Image = Image16.Images.Item(5)
                cmdCommFailSafe(rowIndex).Image = Image16.Images.Item(5)
                cmdPowerOnDO(rowIndex).Image = Image16.Images.Item(5)
            Next

            For rowIndex = LBound(cmdDI) To UBound(cmdDI)
                cmdDI(rowIndex).Image = Image16.Images.Item(5)
            Next

            ' Channel counts come from the module info entry at the index of the selected tree
            ' node.
            iDI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(m_SelectedNode.Index).iDICh
            If iDI > 0 Then
                For i = 0 To iDI - 1
                    k = i + 1
                    strTemp = i
                    ' Pads the channel number to two digits, so 3 becomes "03" and 12 stays "12".
                    strTemp = IIf(Len(strTemp) = 2, strTemp, "0" & strTemp)

                    With Me.GridMapping
                        iRowIndex = iRowIndex + 1
                        ' The address column is "000" plus the one-based channel number padded to
                        ' two digits, so DI channel 0 shows "00001" and channel 11 shows "00012".
                        .Rows(iRowIndex).Cells(0).Value = "000" & IIf(Len(CStr(k)) = 2, k, "0" & k)
                        .Rows(iRowIndex).Cells(1).Value = "Bit"
                        .Rows(iRowIndex).Cells(2).Value = 0
                        .Rows(iRowIndex).Cells(3).Value = "DI CH:" & strTemp
                    End With

                Next
            End If

            iDO = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(m_SelectedNode.Index).iDOCh
            If iDO > 0 Then
                For i = 0 To iDO - 1
                    ' DO addresses are offset by 16, so DO channel 0 gets k = 17 and address
                    ' "00017"; k is at least 17 here, so it is not padded.
                    k = i + 16 + 1
                    strTemp = i
                    strTemp = IIf(Len(strTemp) = 2, strTemp, "0" & strTemp)

                    With Me.GridMapping
                        iRowIndex = iRowIndex + 1
                        .Rows(iRowIndex).Cells(0).Value = "000" & k
                        .Rows(iRowIndex).Cells(1).Value = "Bit"
                        .Rows(iRowIndex).Cells(2).Value = 0
                        .Rows(iRowIndex).Cells(3).Value = "DO CH:" & strTemp
                    End With

                Next
            End If

            'AI/AO
            iAI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(m_SelectedNode.Index).iAICh
            If iAI > 0 Then
                ' Assigning 0 to Text relies on Option Strict Off to convert it to "0".
                txtAI0.Text = 0
                txtAI1.Text = 0
                txtAI2.Text = 0
                txtAI3.Text = 0
                txtAI4.Text = 0
                txtAI5.Text = 0
                txtAI6.Text = 0
                txtAI7.Text = 0
            End If

            iAO = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(m_SelectedNode.Index).iAOCh
            If iAO > 0 Then
                txtAQ0.Text = 0
                txtAQ1.Text = 0
            End If
            Exit Sub
        End If

        ' From here on, runtime errors in this routine are swallowed, so Err.Number is checked
        ' right after the buffers are cleared to catch a port that can no longer be used.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            ' The later checks compare g_strErrMessage against this exact text to decide that the
            ' port is gone.
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()

            Exit Sub
        End If

        g_iSignalFrom = 1
        ' strSupport stays False unless the checks below pass or a special case sets it; every
        ' later gated query needs it True.
        strSupport = False
        iRowIndex = -1 'From row index 0
        strTemp3 = ""
        strSecondTemp = ""
        strThirdTemp = ""
        If m_sModuleType = "3016" Or m_sModuleType = "3016U" Then  'Special case for 3016, the 80 TCP, which does not return until it connects to event tcp port.
            g_flgRedo = True
            ' For 3016/3016U the checks are skipped while m_iCounter is at most 10, counting up on
            ' each call. Starting from 0, that means eleven skipped calls; the twelfth resets the
            ' counter and runs the checks. On the skipping path g_flgRedo stays True, because the
            ' jump passes over the line that clears it.
            If m_iCounter <= 10 Then
                m_iCounter += 1   'Add this line because this case does not support yet
                strSupport = True
                GoTo EndDisplayDOs
            Else
                m_iCounter = 0
            End If
        End If

        'Search for module first
        If m_sProtocol = "RTU" Then
            ' Reads 2 registers at 0xD2, and IsModuleMatched decides from the reply whether the
            ' expected module answers at this station.
            m_sModule = Modbus03H_RTU(m_iStation, &HD2, 2, False)
        Else
            m_sModule = Modbus03H_ASCII(m_iStation, &HD2, 2, False)
        End If
        System.Threading.Thread.Sleep(g_iDelay)  'If sleep time is less than 20 ==> G_iDelay, the component misses some data.
        If m_sModuleType = "3016" Or m_sModuleType = "3016U" Then 'Please see details that above.
            g_flgRedo = False
        End If

        ' The same exits follow each query: the stop flag leaves at once, the disconnected text
        ' calls ComIsDisconnected, and a pending button press clears its flag and re-enables
        ' TimerSearch before leaving.
        If g_flgStopQuerying Then
            Exit Sub
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()

            Exit Sub
        End If
        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' On a mismatch, g_strErrMessage becomes "Disconnected". That makes every later gated
        ' query condition false, so the DI and DO paths fall back to their all-zero defaults and
        ' blank the hex boxes.
        If IsModuleMatched(m_sModule) = False Then
            g_strErrMessage = "Disconnected"
            GoTo EndDisplayDOs
        End If

        'Firstly, get the information on settings, such as Addr, speed, data bit, parity bit.
        If m_iStation = 0 Then 'You don't get those information for this case, so do nothing
            strSupport = True
            GoTo EndDisplayDOs

        Else

            If m_sProtocol = "RTU" Then
                ' Two registers at &H12E supply the codes that are compared with m_sSettings
                ' below.
                strThirdTemp = Modbus03H_RTU(m_iStation, &H12E, 2, False)
            ElseIf m_sProtocol = "ASCII" Then
                strThirdTemp = Modbus03H_ASCII(m_iStation, &H12E, 2, False)
            End If
            System.Threading.Thread.Sleep(g_iDelay)

            If g_flgStopQuerying Then
                Exit Sub
            End If

            ' Characters 3-4 of the reply hold a parity code: "00" gives n, "01" gives o, "02"
            ' gives e. For example, "01" becomes "o", which passes only if m_sSettings starts with
            ' "o"; any other code stays as it is and fails the comparison.
            strTemp = Mid(strThirdTemp, 3, 2)
            If strTemp = "00" Then
                strTemp = "n"
            ElseIf strTemp = "01" Then
                strTemp = "o"
            ElseIf strTemp = "02" Then
                strTemp = "e"
            End If
            If strTemp <> Mid(m_sSettings, 1, 1) Then
                g_strErrMessage = "Disconnected"
                GoTo EndDisplayDOs
            Else
                ' Characters 7-8 hold a stop bit code: "00" gives "1" and "01" gives "2". The
                ' result is compared with the fifth character of m_sSettings.
                strTemp = Mid(strThirdTemp, 7, 2)
                If strTemp = "00" Then
                    strTemp = "1"
                ElseIf strTemp = "01" Then
                    strTemp = "2"
                End If
                If strTemp <> Mid(m_sSettings, 5, 1) Then
                    g_strErrMessage = "Disconnected"
                    GoTo EndDisplayDOs
                End If
            End If
            ' Reached only when both the parity and stop bit codes match.
            strSupport = True
        End If

' All paths from the checks meet here; from now on, strSupport and g_strErrMessage decide whether
' the module is queried.
EndDisplayDOs:

        ' Module type 3450 leaves here, so none of the reads below run for it.
        If m_sModuleType = "3450" Then
            Exit Sub
        End If

        'Secondly, get DIs and then DOs.
        'DI/DO

        iDI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(m_SelectedNode.Index).iDICh
        If iDI > 0 Then
            ReDim strDI(iDI - 1)

            ' Coils are read from address 0, as many bits as there are DI channels.
            If m_sProtocol = "RTU" And strSupport And g_strErrMessage = "OK" Then
                strTemp3 = Modbus01H_RTU(m_iStation, 0, iDI, False)
            ElseIf m_sProtocol = "ASCII" And strSupport And g_strErrMessage = "OK" Then
                strTemp3 = Modbus01H_ASCII(m_iStation, 0, iDI, False)
            End If
            System.Threading.Thread.Sleep(g_iDelay)

            If g_flgStopQuerying Then
                Exit Sub
            End If

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call ComIsDisconnected()
                Exit Sub
            End If

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            ' With up to 8 channels the reply is one hex byte; an empty reply (skipped or failed
            ' query) becomes "00", so every channel reads 0.
            If iDI <= 8 Then
                If strTemp3 = "" Then
                    strTemp3 = "00"
                End If
                If g_strErrMessage = "OK" Then
                    Me.txtDI.Text = "0x" & strTemp3
                Else
                    Me.txtDI.Text = ""
                End If
                ' The resulting string is read one character per channel, with character 1 as
                ' channel 0.
                strTemp3 = HexToBin(strTemp3)
                strTemp3 = Reverse(strTemp3)
            Else
                ' More than 8 channels need two reply bytes; an empty reply becomes "0000".
                If strTemp3 = "" Then
                    strTemp3 = "0000"
                End If
                strTemp1 = Mid(strTemp3, 1, 2)
                strTemp2 = Mid(strTemp3, 3, 2)

                If g_strErrMessage = "OK" Then
                    ' The box shows the second byte first: reply "A501" displays "0x01A5". The bit
                    ' string keeps the first byte's bits as channels 0-7 and the second byte's as
                    ' channels 8-15.
                    Me.txtDI.Text = "0x" & strTemp2 & strTemp1
                Else
                    Me.txtDI.Text = ""
                End If

                strTemp1 = HexToBin(strTemp1)
                strTemp1 = Reverse(strTemp1)

                strTemp2 = HexToBin(strTemp2)
                strTemp2 = Reverse(strTemp2)
                strTemp3 = strTemp1 & strTemp2
            End If

            For colIndex = 0 To iDI - 1
                ' Only "0" or "1" changes a button. Any other character, including the empty
                ' string Mid returns past the end of the string, leaves the button's image and Tag
                ' unchanged.
                strDI(colIndex) = Mid(strTemp3, colIndex + 1, 1)

                If g_flgStopQuerying Then
                    Exit Sub
                End If

                If strDI(colIndex) = "0" Then
                    Me.cmdDI(colIndex).Image = Image16.Images.Item(5)
                    Me.cmdDI(colIndex).Tag = "0"

                ElseIf strDI(colIndex) = "1" Then
                    Me.cmdDI(colIndex).Image = Image16.Images.Item(4)
                    Me.cmdDI(colIndex).Tag = "1"
                End If

                ' If g_flgEnd is set, End terminates the whole application from inside this loop.
                If g_flgEnd Then
                    End
                End If

                If g_flgCmdPressing Then
                    g_flgCmdPressing = False
                    TimerSearch.Enabled = True
                    Exit Sub
                End If

                i = colIndex
                k = i + 1
                strTemp = i
                strTemp = IIf(Len(strTemp) = 2, strTemp, "0" & strTemp)

                'Display DI mapping
                With Me.GridMapping
                    iRowIndex = iRowIndex + 1
                    ' Same address format as the demo rows, but the value column shows the bit
                    ' just read.
                    .Rows(iRowIndex).Cells(0).Value = "000" & IIf(Len(CStr(k)) = 2, k, "0" & k)
                    .Rows(iRowIndex).Cells(1).Value = "Bit"
                    .Rows(iRowIndex).Cells(2).Value = strDI(colIndex)
                    .Rows(iRowIndex).Cells(3).Value = "DI CH:" & strTemp
                End With
            Next

        End If

        iDO = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(m_SelectedNode.Index).iDOCh
        If iDO > 0 Then
            ReDim strDO(iDO - 1)

            ' DO coils are read starting at address 16, the same offset the grid adds to DO
            ' addresses.
            If m_sProtocol = "RTU" And strSupport And g_strErrMessage = "OK" Then
                strSecondTemp = Modbus01H_RTU(m_iStation, 16, iDO, False)
            ElseIf m_sProtocol = "ASCII" And strSupport And g_strErrMessage = "OK" Then
                strSecondTemp = Modbus01H_ASCII(m_iStation, 16, iDO, False)
            End If
            System.Threading.Thread.Sleep(g_iDelay)

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call ComIsDisconnected()
                Exit Sub
            End If

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            If iDO <= 8 Then
                If strSecondTemp = "" Then
                    strSecondTemp = "00"
                End If
                If g_strErrMessage = "OK" Then
                    Me.txtDO.Text = "0x" & strSecondTemp
                Else
                    Me.txtDO.Text = ""
                End If
                strSecondTemp = HexToBin(strSecondTemp)
                strSecondTemp = Reverse(strSecondTemp)
            Else
                If strSecondTemp = "" Then
                    strSecondTemp = "0000"
                End If
                strTemp1 = Mid(strSecondTemp, 1, 2)
                strTemp2 = Mid(strSecondTemp, 3, 2)

                If g_strErrMessage = "OK" Then
                    ' Same byte order as the DI box: second byte shown first.
                    Me.txtDO.Text = "0x" & strTemp2 & strTemp1
                Else
                    Me.txtDO.Text = ""
                End If

                strTemp1 = HexToBin(strTemp1)
                strTemp1 = Reverse(strTemp1)

                strTemp2 = HexToBin(strTemp2)
                ' Only the first 4 bits of the second byte are kept, so with more than 8 outputs
                ' the bit string holds 12 characters.
                strTemp2 = Strings.Left(Reverse(strTemp2), 4)
                strSecondTemp = strTemp1 & strTemp2
            End If


            For rowIndex = 0 To iDO - 1
                strDO(rowIndex) = Mid(strSecondTemp, rowIndex + 1, 1)

                If g_flgStopQuerying Then
                    Exit Sub
                End If

                If strDO(rowIndex) = "0" Then
                    Me.cmdDO(rowIndex).Image = Image16.Images.Item(5)
                    Me.cmdDO(rowIndex).Tag = "0"
                ElseIf strDO(rowIndex) = "1" Then
                    Me.cmdDO(rowIndex).Image = Image16.Images.Item(4)
                    Me.cmdDO(rowIndex).Tag = "1"
                End If

                If g_flgEnd Then
                    End
                End If

                If g_flgCmdPressing Then
                    g_flgCmdPressing = False
                    TimerSearch.Enabled = True
                    Exit Sub
                End If

                i = rowIndex
                k = i + 16 + 1
                strTemp = i
                strTemp = IIf(Len(strTemp) = 2, strTemp, "0" & strTemp)

                'Display mapping
                With Me.GridMapping
                    iRowIndex = iRowIndex + 1
                    ' DO channel i gets address "000" followed by i + 17, so channel 2 shows
                    ' "00019".
                    .Rows(iRowIndex).Cells(0).Value = "000" & k
                    .Rows(iRowIndex).Cells(1).Value = "Bit"
                    .Rows(iRowIndex).Cells(2).Value = strDO(rowIndex)
                    .Rows(iRowIndex).Cells(3).Value = "DO CH:" & strTemp
                End With

            Next

        End If

        If m_sModuleType = "3016" Or m_sModuleType = "3016U" Then
            ' g_flgRedo is raised only for the duration of this read for 3016/3016U, as it was
            ' around the module search.
            g_flgRedo = True
        End If
        strThirdTemp = ""
        If m_sProtocol = "RTU" And strSupport And g_strErrMessage = "OK" Then
            ' Reads two registers at &HD6: the first 4 hex characters become the CS enable word
            ' and the next 4 the CS flag word.
            strThirdTemp = Modbus03H_RTU(m_iStation, &HD6, 2, False)
        ElseIf m_sProtocol = "ASCII" And strSupport And g_strErrMessage = "OK" Then
            strThirdTemp = Modbus03H_ASCII(m_iStation, &HD6, 2, False)
        End If
        System.Threading.Thread.Sleep(g_iDelay)
        If m_sModuleType = "3016" Or m_sModuleType = "3016U" Then
            g_flgRedo = False
        End If

        If g_flgStopQuerying Then
            Exit Sub
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()

            Exit Sub
        End If
        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        m_sCSEnable = Mid(strThirdTemp, 1, 4)
        m_sCSFlag = Mid(strThirdTemp, 5, 4)

        ' An enable word of "0000", or no reply, means disabled; the form field and the stored
        ' entry at f_iModInfoIndex both get an empty flag.
        If m_sCSEnable = "0000" Or m_sCSEnable = "" Then
            m_sCSEnable = "Disabled"
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sCSEnable = m_sCSEnable
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sCSFlag = ""
            m_sCSFlag = ""

        Else
            m_sCSEnable = "Enabled"
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sCSEnable = m_sCSEnable
            ' When enabled, a flag of "0000" or empty keeps the stored flag text. "0001" replaces
            ' it with the current date and time, converted to text under Option Strict Off, and
            ' stores it. Any other value is shown as its raw 4 hex characters and is not stored.
            If m_sCSFlag = "0000" Or m_sCSFlag = "" Then
                m_sCSFlag = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sCSFlag
            ElseIf m_sCSFlag = "0001" Then
                m_sCSFlag = Date.Now
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sCSFlag = m_sCSFlag
            End If
        End If

        If m_sModuleType = "3016" Or m_sModuleType = "3016U" Then
            ' Counters and timers are read only for 3016/3016U, only for the visible tab, and
            ' without the strSupport or "OK" gate.
            If SSTabRFValue.SelectedTab.Name = "TabCounter" Then
                'Counter values
                System.Threading.Thread.Sleep(1)

                m_iAddr = &H77

                ' Sixteen single-register reads at consecutive addresses starting at &H77. Val
                ' with "&H" parses each hex reply, so "000A" shows 10 and an empty reply shows 0.
                For colIndex = 0 To 15
                    If m_sProtocol = "RTU" Then
                        strThirdTemp = Modbus03H_RTU(m_iStation, m_iAddr + colIndex, 1, False)
                    Else
                        strThirdTemp = Modbus03H_ASCII(m_iStation, m_iAddr + colIndex, 1, False)
                    End If
                    Me.txtCounter(colIndex).Text = Val("&H" & strThirdTemp)
                Next

            ElseIf SSTabRFValue.SelectedTab.Name = "TabTimer" Then
                'Timer values
                System.Threading.Thread.Sleep(1)

                m_iAddr = &H8B

                ' Same pattern as the counters, but sixteen registers from &H8B into the timer
                ' boxes.
                For colIndex = 0 To 15
                    If m_sProtocol = "RTU" Then
                        strThirdTemp = Modbus03H_RTU(m_iStation, m_iAddr + colIndex, 1, False)
                    Else
                        strThirdTemp = Modbus03H_ASCII(m_iStation, m_iAddr + colIndex, 1, False)
                    End If
                    Me.txtTimer(colIndex).Text = Val("&H" & strThirdTemp)
                Next
            End If
        End If

        'CS
        Me.txtCSEnable.Text = m_sCSEnable
        ' The CS fields are shown after any counter or timer reads, for every module type that
        ' gets this far.
        Me.txtCSFlag.Text = m_sCSFlag

        'AO
        iAO = m_iAO
        ' Whether AO is read depends on m_iAO, not on the module info entry used for DI and DO.
        If iAO > 0 Then
            System.Threading.Thread.Sleep(1)
            If m_sProtocol = "RTU" And strSupport And g_strErrMessage = "OK" Then
                ' Two registers from &H10 give 8 hex characters, 4 per output; for example,
                ' "01F40000" shows 500 and 0.
                strThirdTemp = Modbus03H_RTU(m_iStation, &H10, 2, False)
            ElseIf m_sProtocol = "ASCII" And strSupport And g_strErrMessage = "OK" Then
                strThirdTemp = Modbus03H_ASCII(m_iStation, &H10, 2, False)
            End If

            strTemp = Mid(strThirdTemp, 1, 4)
            Me.txtAQ0.Text = Val("&H" & strTemp)

            strTemp = Mid(strThirdTemp, 5, 4)
            Me.txtAQ1.Text = Val("&H" & strTemp)
        End If
        'AI
        iAI = m_iAI
        If iAI > 0 Then
            System.Threading.Thread.Sleep(1)
            If m_sProtocol = "RTU" And strSupport And g_strErrMessage = "OK" Then
                ' Eight registers from address 0 give 32 hex characters, split into eight
                ' 4-character fields for AI0 to AI7.
                strThirdTemp = Modbus03H_RTU(m_iStation, 0, 8, False)
            ElseIf m_sProtocol = "ASCII" And strSupport And g_strErrMessage = "OK" Then
                strThirdTemp = Modbus03H_ASCII(m_iStation, 0, 8, False)
            End If

            strTemp = Mid(strThirdTemp, 1, 4)
            Me.txtAI0.Text = Val("&H" & strTemp)

            strTemp = Mid(strThirdTemp, 5, 4)
            Me.txtAI1.Text = Val("&H" & strTemp)

            strTemp = Mid(strThirdTemp, 9, 4)
            Me.txtAI2.Text = Val("&H" & strTemp)

            strTemp = Mid(strThirdTemp, 13, 4)
            Me.txtAI3.Text = Val("&H" & strTemp)

            strTemp = Mid(strThirdTemp, 17, 4)
            Me.txtAI4.Text = Val("&H" & strTemp)

            strTemp = Mid(strThirdTemp, 21, 4)
            Me.txtAI5.Text = Val("&H" & strTemp)

            strTemp = Mid(strThirdTemp, 25, 4)
            Me.txtAI6.Text = Val("&H" & strTemp)

            strTemp = Mid(strThirdTemp, 29, 4)
            Me.txtAI7.Text = Val("&H" & strTemp)
        End If

        'Special case for 1011. Display 3 special signals.
        If m_sModuleType = "1011" Then
            strTemp3 = ""
            If m_sProtocol = "RTU" And strSupport And g_strErrMessage = "OK" Then
                ' Module type 1011 reads 3 more coils from &H44; an empty reply defaults to "00".
                strTemp3 = Modbus01H_RTU(m_iStation, &H44, 3, False)
            ElseIf m_sProtocol = "ASCII" And strSupport And g_strErrMessage = "OK" Then
                strTemp3 = Modbus01H_ASCII(m_iStation, &H44, 3, False)
            End If
            System.Threading.Thread.Sleep(g_iDelay)

            If strTemp3 = "" Then
                strTemp3 = "00"
            End If
            strTemp3 = HexToBin(strTemp3)
            strTemp3 = Reverse(strTemp3)

            ' Each box gets one bit character, the first being the coil at &H44.
            Me.txtAI_BO_Signal4.Text = Mid(strTemp3, 1, 1)
            Me.txtAI_BO_Signal5.Text = Mid(strTemp3, 2, 1)
            Me.txtAI_BO_Signal6.Text = Mid(strTemp3, 3, 1)
        End If

    End Sub

#End Region

End Class
