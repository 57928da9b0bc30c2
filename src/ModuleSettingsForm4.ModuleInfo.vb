' Reads an analog-output module's settings over Modbus, shows them on the form, and keeps the
' station, timeout and serial-setting inputs within range. ReadModuleCommParameters splits the
' node text into a caption and a station number. It then reads six registers and fills the
' station, protocol, baud, parity, stop-bit, wait-time and version fields, falling back to cached
' module info or the port's own settings when the read fails. ReadAQType reads six other registers
' and sets each output's current range. Both send through Modbus03H_RTU or Modbus03H_ASCII
' according to g_sProtocol, judge the result by g_strErrMessage and an empty reply, and
' ClearFormForTimeout blanks the output fields and posts the error to the main window's status
' bar.
Partial Public Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

#Region "Read Module Type's Information"
    ''' <summary>
    ''' Returns True only when the read succeeds and all six range combos are set; the early exits
    ''' below leave the function's default False.
    ''' </summary>
    Private Function ReadAQType(ByVal flgAlarm As Boolean) As Boolean
        Dim iStation As Integer, iDataLen As Integer
        Dim sModType As String

        ' Skips all device traffic when the key global holds the literal "GartatiaKey" or an
        ' earlier error is still recorded in g_strErrMessage.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        If g_strErrMessage <> "OK" Then Exit Function

        Dim sDummy As String = ""
        ' Six consecutive registers from address 80, one per output channel, in the order the
        ' combo boxes are filled below.
        iStation = 80   'Register start address
        iDataLen = 6   'No. of data
        ' The log prefix is characters 2 through 5 of the group box caption, followed by the
        ' operation name.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadAQ"

        ' With any other protocol value no request is sent and sDummy stays empty, which the error
        ' branch below treats as a failed read.
        If g_sProtocol = "RTU" Then
            sDummy = Modbus03H_RTU(g_iStation, iStation, iDataLen, False)
        ElseIf g_sProtocol = "ASCII" Then
            sDummy = Modbus03H_ASCII(g_iStation, iStation, iDataLen, False)
        End If

        ' The disconnect message is matched by rebuilding it from the port number, e.g. port 3
        ' gives "COM3 " followed by g_strIsDisconnected; the module's tree nodes are then removed
        ' instead of the form being cleared.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            ReadAQType = False
            Exit Function
        ElseIf g_strErrMessage <> "OK" Or sDummy = "" Then
            ' A timeout or empty reply blanks every output field and shows the message in the
            ' status bar; the message box appears only when the caller asked for alarms.
            ClearFormForTimeout(g_strErrMessage)
            If flgAlarm Then
                MsgBox(g_strErrMessage & Space(6), vbExclamation, "DRADETO")
            End If
            ReadAQType = False
            Exit Function
        Else
            ' The reply is a hex string with four characters per register, so channel n starts at
            ' position 4n+1; exactly "0000" selects 4~20 mA, and any other slice, including a
            ' short one, selects 0~20 mA.
            sModType = Mid(sDummy, 1, 4)
            If sModType = "0000" Then   '4~20mA
                cboCodeOut0.Text = "4~20 mA"
            Else            '0~20mA
                cboCodeOut0.Text = "0~20 mA"
            End If
            sModType = Mid(sDummy, 5, 4)
            If sModType = "0000" Then   '4~20mA
                cboCodeOut1.Text = "4~20 mA"
            Else            '0~20mA
                cboCodeOut1.Text = "0~20 mA"
            End If

            sModType = Mid(sDummy, 9, 4)
            If sModType = "0000" Then   '4~20mA
                cboCodeOut2.Text = "4~20 mA"
            Else            '0~20mA
                cboCodeOut2.Text = "0~20 mA"
            End If

            sModType = Mid(sDummy, 13, 4)
            If sModType = "0000" Then   '4~20mA
                cboCodeOut3.Text = "4~20 mA"
            Else            '0~20mA
                cboCodeOut3.Text = "0~20 mA"
            End If

            sModType = Mid(sDummy, 17, 4)
            If sModType = "0000" Then   '4~20mA
                cboCodeOut4.Text = "4~20 mA"
            Else            '0~20mA
                cboCodeOut4.Text = "0~20 mA"
            End If

            sModType = Mid(sDummy, 21, 4)
            If sModType = "0000" Then   '4~20mA
                cboCodeOut5.Text = "4~20 mA"
            Else            '0~20mA
                cboCodeOut5.Text = "0~20 mA"
            End If

            ReadAQType = True
        End If
    End Function
#End Region

#Region "Read/Write Module Info"
    ''' <summary>
    ''' The station, serial-setting and timeout inputs are editable only in update mode, matching
    ''' the two branches of ReadModuleCommParameters.
    ''' </summary>
    Private Sub SetComponents(ByVal IsEnabled As Boolean)
        txtDec.Enabled = IsEnabled
        cmdUp.Enabled = IsEnabled
        cmdDown.Enabled = IsEnabled
        cboBaudRate.Enabled = IsEnabled
        cboParity.Enabled = IsEnabled
        cboStopBits.Enabled = IsEnabled
        cboProtocol.Enabled = IsEnabled
        txtTimeout.Enabled = IsEnabled
        cmdUpdateModuleCommParameter.Enabled = IsEnabled
    End Sub

    ''' <summary>
    ''' Fills the communication fields from the device reply when the read succeeds, and otherwise
    ''' from the cached module info or the port's current settings.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim strData As String, strValue As String, sDummy As String = ""
        Dim iStation As Integer, iWaitTime As Integer

        If g_flgUpdate Then
            ' In update mode the first three characters are dropped to form the caption, and
            ' station 0 is addressed.
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0     ' c2010/10/12
            SetComponents(True)
        Else
            Dim Index As Integer
            ' Otherwise the text starts with the station in parentheses, e.g. "(12)AQ" gives Index
            ' 4, caption "AQ" and station Val("12") = 12.
            Index = InStr(sWholeModuleType, ")") ''c2010/12/14
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - Index) ''c2010/12/14
            g_iStation = Val(Mid(sWholeModuleType, 2, Index - 2))
            SetComponents(False)
        End If

        ' The node's position selects its entry in the current port's module info array, which the
        ' fallbacks below read and the successful read updates.
        g_iModInfoIndex = g_SelectedNode.Index 'c2010/12/17

        ' Under the same key check as ReadAQType, only the parsed station is shown and no register
        ' is read.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
            Exit Sub
        End If

        strData = ""
        strValue = ""

        ''c2010/01/12 ++++++++++
        g_isInSearching = True
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"
        ' g_isInSearching brackets the request; if g_flgStopQuerying was raised meanwhile, the
        ' routine leaves before touching any field.
        If g_sProtocol = "RTU" AndAlso g_strErrMessage = "OK" Then
            ' Six registers from &H12B are parsed below as station, protocol, baud rate, parity,
            ' stop bits and wait time, four hex characters each.
            sDummy = Modbus03H_RTU(g_iStation, &H12B, 6, False)
        ElseIf g_sProtocol = "ASCII" AndAlso g_strErrMessage = "OK" Then
            sDummy = Modbus03H_ASCII(g_iStation, &H12B, 6, False)
        End If
        g_isInSearching = False
        If g_flgStopQuerying Then Exit Sub

        If g_strErrMessage = "OK" AndAlso sDummy <> "" Then
            strValue = Mid(sDummy, 1, 4)
            ' The station register is parsed as hex and rendered again without leading zeros, then
            ' padded to two digits, e.g. "000C" gives 12 and "0C"; values above 255 keep three or
            ' four digits.
            iStation = Val("&H" & strValue)

            strData = Hex(iStation)

            txtHex.Text = IIf(Len(strData) = 1, "0" & strData, strData)

            'c2014/05/05 +++++++
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = iStation
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text


            ' The cache holds the unprefixed hex, so the failure branch adds the update-mode
            ' asterisk itself.
            If g_flgUpdate Then
                txtHex.Text = "*" & txtHex.Text
            End If

            txtDec.Text = iStation
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ' On a disconnected port ComIsDisconnected takes over, and every later field keeps its
            ' current text.
            ComIsDisconnected()
            Return
        Else 'OK 'c2010/12/30
            ' Any other failure shows the station last cached for this module.
            txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
            txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex

            If g_flgUpdate Then
                txtHex.Text = "*" & txtHex.Text
            End If

        End If

        'Show "ComType"
        If g_strErrMessage = "OK" AndAlso sDummy <> "" Then
            strValue = Mid(sDummy, 5, 4)
            ' An unrecognized code leaves the combo unchanged, as do the baud, parity and stop-bit
            ' mappings below.
            If strValue = "0000" Then '0: Modbus-RTU
                cboProtocol.Text = "Modbus-RTU"
            ElseIf strValue = "0001" Then '1: Modbus-ASCII
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf strValue = "0002" Then '2: Modbus-Free
                cboProtocol.Text = "Modbus-Free"
            End If
        Else
            ' Without a reply, the protocol shown is the one the port is currently using.
            If g_sProtocol = "RTU" Then cboProtocol.Text = "Modbus-RTU"
            If g_sProtocol = "ASCII" Then cboProtocol.Text = "Modbus-ASCII"
            If g_sProtocol = "Free" Then cboProtocol.Text = "Modbus-Free"
        End If


        'Show "Baudrate" 
        If g_strErrMessage = "OK" AndAlso sDummy <> "" Then
            strValue = Mid(sDummy, 9, 4)
            ' Codes 0 to 15 select the baud rate, e.g. "0003" gives 9600.
            If strValue = "0000" Then
                cboBaudRate.Text = "1200"           '0
            ElseIf strValue = "0001" Then
                cboBaudRate.Text = "2400"           '1
            ElseIf strValue = "0002" Then
                cboBaudRate.Text = "4800"           '2
            ElseIf strValue = "0003" Then
                cboBaudRate.Text = "9600"           '3
            ElseIf strValue = "0004" Then
                cboBaudRate.Text = "14400"          '4
            ElseIf strValue = "0005" Then
                cboBaudRate.Text = "19200"          '5
            ElseIf strValue = "0006" Then
                cboBaudRate.Text = "28800"          '6
            ElseIf strValue = "0007" Then
                cboBaudRate.Text = "38400"          '7
            ElseIf strValue = "0008" Then
                cboBaudRate.Text = "57600"          '8
            ElseIf strValue = "0009" Then
                cboBaudRate.Text = "115200"         '9
            ElseIf strValue = "000A" Then
                cboBaudRate.Text = "230400"         '10
            ElseIf strValue = "000B" Then
                cboBaudRate.Text = "460800"         '11
            ElseIf strValue = "000C" Then
                cboBaudRate.Text = "921600"         '12
            ElseIf strValue = "000D" Then
                cboBaudRate.Text = "1843200"         '13
            ElseIf strValue = "000E" Then
                cboBaudRate.Text = "3686400"         '14
            ElseIf strValue = "000F" Then
                cboBaudRate.Text = "4500000"         '15
            End If
        Else
            cboBaudRate.Text = g_iBaudRate
        End If


        'Show "parity"
        If g_strErrMessage = "OK" AndAlso sDummy <> "" Then
            strValue = Mid(sDummy, 13, 4)
        Else
            ' The fallback maps the lowercase first character of g_sSettings to the same register
            ' codes, so one mapping below serves both paths; an unmatched character sets nothing.
            strValue = Mid(g_sSettings, 1, 1)
            If strValue = "n" Then
                strValue = "0000" '0: [N]one
            ElseIf strValue = "o" Then
                strValue = "0001" '1: [O]dd 
            ElseIf strValue = "e" Then
                strValue = "0002" '2: [E]ven 
            End If
        End If

        If strValue = "0000" Then '0: [N]one
            cboParity.Text = "None"
        ElseIf strValue = "0001" Then '1: [O]dd 
            cboParity.Text = "Odd"
        ElseIf strValue = "0002" Then '2: [E]ven 
            cboParity.Text = "Even"
        End If


        'Show "Stop bits"
        If g_strErrMessage = "OK" AndAlso sDummy <> "" Then
            strValue = Mid(sDummy, 17, 4)
        Else
            ' Stop bits come from the fifth character of g_sSettings: "1" maps to code 0 and "2"
            ' to code 1.
            strValue = Mid(g_sSettings, 5, 1)
            If strValue = "1" Then '0: 1 bit
                strValue = "0000"
            ElseIf strValue = "2" Then '1: 2 bits
                strValue = "0001"
            End If
        End If

        If strValue = "0000" Then '0: 1 bit
            cboStopBits.Text = "1"
        ElseIf strValue = "0001" Then '1: 2 bits
            cboStopBits.Text = "2"
        End If


        'Show "WaitTime"
        If g_strErrMessage = "OK" AndAlso sDummy <> "" Then
            strValue = Mid(sDummy, 21, 4)
            ' GetHexValue decodes the wait time, which is cached so that a later failed read can
            ' still show it.
            iWaitTime = GetHexValue(strValue)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iWaitTime 'c2014/05/02
        Else
            iWaitTime = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime '2014/05/02
        End If

        txtTimeout.Text = iWaitTime   'c2014/05/02


        If g_strErrMessage = "OK" AndAlso sDummy <> "" Then
            ' The version is read from the device only after a successful register read; otherwise
            ' the cached version is shown.
            ReadVersion(txtVer)
        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If

    End Sub
#End Region

#Region "Clear Module Info"
    ''' <summary>
    ''' Blanks the output values, configuration boxes and range combos, resets option buttons, check
    ''' boxes and offsets, and returns each cmdDO button to its "CW" caption and image before
    ''' reporting sPassMsg in the status bar.
    ''' </summary>
    Private Sub ClearFormForTimeout(ByVal sPassMsg As String)
        Dim r As Integer, c As Integer
        'AQ
        With GridAQ1
            For r = 0 To .RowCount - 1
                For c = 0 To .ColumnCount - 1
                    ' Only even-indexed columns are cleared, so the odd columns keep their
                    ' contents.
                    If (c Mod 2 = 0) Then
                        .Rows.Item(r).Cells(c).Value = ""
                    End If
                Next
            Next
        End With
        With GridAQ2
            For r = 0 To .RowCount - 1
                For c = 0 To .ColumnCount - 1
                    If (c Mod 2 = 0) Then
                        .Rows.Item(r).Cells(c).Value = ""
                    End If
                Next
            Next
        End With

        txtAQ0CFS.Text = ""
        txtAQ1CFS.Text = ""
        txtAQ2CFS.Text = ""
        txtAQ3CFS.Text = ""
        txtAQ4CFS.Text = ""
        txtAQ5CFS.Text = ""

        txtAQ0PACFS.Text = ""
        txtAQ1PACFS.Text = ""
        txtAQ2PACFS.Text = ""
        txtAQ3PACFS.Text = ""
        txtAQ4PACFS.Text = ""
        txtAQ5PACFS.Text = ""

        txtAQ0PFCFS.Text = ""
        txtAQ1PFCFS.Text = ""
        txtAQ2PFCFS.Text = ""
        txtAQ3PFCFS.Text = ""
        txtAQ4PFCFS.Text = ""
        txtAQ5PFCFS.Text = ""

        txtAQ0PRCFS.Text = ""
        txtAQ1PRCFS.Text = ""
        txtAQ2PRCFS.Text = ""
        txtAQ3PRCFS.Text = ""
        txtAQ4PRCFS.Text = ""
        txtAQ5PRCFS.Text = ""

        txtAQ0ABACFS.Text = ""
        txtAQ1ABACFS.Text = ""
        txtAQ2ABACFS.Text = ""
        txtAQ0ABFCFS.Text = ""
        txtAQ1ABFCFS.Text = ""
        txtAQ2ABFCFS.Text = ""

        txtTimeoutCFS.Text = ""

        txtAQ0POAO.Text = ""
        txtAQ1POAO.Text = ""
        txtAQ2POAO.Text = ""
        txtAQ3POAO.Text = ""
        txtAQ4POAO.Text = ""
        txtAQ5POAO.Text = ""

        txtAQ0PAPOAO.Text = ""
        txtAQ1PAPOAO.Text = ""
        txtAQ2PAPOAO.Text = ""
        txtAQ3PAPOAO.Text = ""
        txtAQ4PAPOAO.Text = ""
        txtAQ5PAPOAO.Text = ""

        txtAQ0PFPOAO.Text = ""
        txtAQ1PFPOAO.Text = ""
        txtAQ2PFPOAO.Text = ""
        txtAQ3PFPOAO.Text = ""
        txtAQ4PFPOAO.Text = ""
        txtAQ5PFPOAO.Text = ""

        txtAQ0PRPOAO.Text = ""
        txtAQ1PRPOAO.Text = ""
        txtAQ2PRPOAO.Text = ""
        txtAQ3PRPOAO.Text = ""
        txtAQ4PRPOAO.Text = ""
        txtAQ5PRPOAO.Text = ""

        txtAQ0ABAPOAO.Text = ""
        txtAQ1ABAPOAO.Text = ""
        txtAQ2ABAPOAO.Text = ""
        txtAQ0ABFPOAO.Text = ""
        txtAQ1ABFPOAO.Text = ""
        txtAQ2ABFPOAO.Text = ""

        txtAQ0.Text = ""
        txtAQ1.Text = ""
        txtAQ2.Text = ""
        txtAQ3.Text = ""
        txtAQ4.Text = ""
        txtAQ5.Text = ""

        txtAQ0PA.Text = ""
        txtAQ1PA.Text = ""
        txtAQ2PA.Text = ""
        txtAQ3PA.Text = ""
        txtAQ4PA.Text = ""
        txtAQ5PA.Text = ""

        txtAQ0PF.Text = ""
        txtAQ1PF.Text = ""
        txtAQ2PF.Text = ""
        txtAQ3PF.Text = ""
        txtAQ4PF.Text = ""
        txtAQ5PF.Text = ""

        txtAQ0PR.Text = ""
        txtAQ1PR.Text = ""
        txtAQ2PR.Text = ""
        txtAQ3PR.Text = ""
        txtAQ4PR.Text = ""
        txtAQ5PR.Text = ""


        txtAQ0ABA.Text = ""
        txtAQ1ABA.Text = ""
        txtAQ2ABA.Text = ""
        txtAQ0ABF.Text = ""
        txtAQ1ABF.Text = ""
        txtAQ2ABF.Text = ""

        cboCodeOut0.Text = ""
        cboCodeOut1.Text = ""
        cboCodeOut2.Text = ""
        cboCodeOut3.Text = ""
        cboCodeOut4.Text = ""
        cboCodeOut5.Text = ""

        optAQ0ABDCFS.Checked = True
        optAQ1ABDCFS.Checked = True
        optAQ2ABDCFS.Checked = True

        optAQ0ABDPOAO.Checked = True
        optAQ1ABDPOAO.Checked = True
        optAQ2ABDPOAO.Checked = True

        For Index As Integer = 0 To UBound(PwmCheckBoxes)
            PwmCheckBoxes(Index).Checked = False
        Next

        chkABPhase(0).Checked = False
        chkABPhase(1).Checked = False
        chkABPhase(2).Checked = False

        ' txtAQOffset_10 is indexed with txtAQOffset's bound, so it must have at least as many
        ' elements.
        For Index As Integer = 0 To UBound(txtAQOffset)
            txtAQOffset(Index).Text = ""
            txtAQOffset_10(Index).Text = ""
        Next

        For Index As Integer = 0 To UBound(cmdDO)
            cmdDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdDO(Index).Text = "CW"
        Next

        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)
    End Sub
#End Region

#Region "Read/Write Module Info Validation"
    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        ' Stepping up wraps 255 to 1, keeping the station within 1 to 255.
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub
    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        ' Stepping down from 1 or below, including an empty box that Val reads as 0, wraps to 255.
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub
    Private Sub txtDec_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDec.Leave
        ' Leaving the box raises 0 or an empty entry to 1 and lowers anything above 255 to 255.
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1 'c2010/01/12
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255 'c2010/01/12
        End If
    End Sub
    Private Sub txtDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        ' Backspace (8) and the digits 48 to 57 pass; any other character is replaced by ChrW(0),
        ' which discards it.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtTimeout_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimeout.Leave
        ' Val normalizes the text, e.g. "" becomes 0 and "007" becomes 7, before the 65535 ceiling
        ' is applied.
        txtTimeout.Text = Val(txtTimeout.Text)
        If Val(txtTimeout.Text) > 65535 Then
            txtTimeout.Text = 65535
        End If
    End Sub
    ''' <summary>
    ''' Same digit-and-backspace filter as the station box.
    ''' </summary>
    Private Sub txtTimeout_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeout.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Delete raises no KeyPress, so the text is saved here and restored in KeyUp; all three
    ''' serial-setting combos share m_flgPressDel and m_sPreCboText, and each KeyDown sets both
    ''' before its own KeyUp reads them.
    ''' </summary>
    Private Sub cboBaudRate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboBaudRate_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        If m_flgPressDel Then
            cboBaudRate.Text = m_sPreCboText
        End If
    End Sub
    Private Sub cboBaudRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        ' Every typed character is discarded, so the value changes only by choosing from the list.
        e.KeyChar = ChrW(0)
    End Sub
    ''' <summary>
    ''' Same Delete guard as the baud-rate combo.
    ''' </summary>
    Private Sub cboParity_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboParity_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        If m_flgPressDel Then
            cboParity.Text = m_sPreCboText
        End If
    End Sub
    Private Sub cboParity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
    ''' <summary>
    ''' Same Delete guard as the baud-rate combo.
    ''' </summary>
    Private Sub cboStopBits_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboStopBits_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
        If m_flgPressDel Then
            cboStopBits.Text = m_sPreCboText
        End If
    End Sub
    Private Sub cboStopBits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
#End Region
End Class
