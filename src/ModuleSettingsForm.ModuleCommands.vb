' Partial form code that reads a module's communication settings and analog output ranges over
' Modbus function 03H (RTU or ASCII, chosen by g_sProtocol) and shows them in the form's controls,
' falling back to values cached in g_arrCOMModule or the global port settings when a read fails.
' Each reply is a hex string in which every register takes four characters, so fields are cut out
' with Mid at offsets 1, 5, 9 and so on. A request is only sent while g_strErrMessage is "OK", and
' that same variable is checked afterwards to pick between the live reply, a disconnect handler
' and ClearDIDOForTimeout, which blanks the I/O display. The rest of the file holds keyboard
' handlers: they limit the station and timeout text boxes to digits within range and keep the
' setting combo boxes from being typed into or cleared.
Partial Public Class ModuleSettingsForm
    Inherits System.Windows.Forms.Form

    'flag for cboBaudRate, cboParity, cboStopBits, cboProtocol

#Region "Commands to AR1012 module"
    ''' <summary>
    ''' Reads the two analog output range registers at 80 and shows each as "4~20 mA" or "0~20 mA".
    ''' Returns without a bus request when g_sGartatiaKey equals "GartatiaKey" or an earlier error
    ''' is still set in g_strErrMessage.
    ''' </summary>
    Private Sub ReadAQType(ByVal flgAlarm As Boolean)
        Dim iAddress, iNumRegs As Integer
        Dim sReceive As String
        Dim sCode As String


        ' Both guards come before the request, so a leftover error stops any new bus traffic until
        ' g_strErrMessage is set back to "OK".
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        If g_strErrMessage <> "OK" Then Exit Sub

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        sReceive = ""
        ' The two registers are read as one block, so the reply holds eight hex characters: 1-4
        ' for output 0 and 5-8 for output 1.
        iAddress = 80                   'address (decimal mode)
        iNumRegs = 2
        ' The log tag is characters 2 to 5 of the group box caption followed by a fixed suffix.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadAQ"

        'Send string of modbus 03H function code and get string feedback
        If g_sProtocol = "RTU" Then
            ' The last argument is False here and in every other 03H call in this file. When
            ' g_sProtocol is neither "RTU" nor "ASCII", nothing is sent, sReceive stays empty, and
            ' the timeout branch below runs.
            sReceive = Modbus03H_RTU(g_iStation, iAddress, iNumRegs, False)
        ElseIf g_sProtocol = "ASCII" Then
            sReceive = Modbus03H_ASCII(g_iStation, iAddress, iNumRegs, False)
        End If

        'Disconnect Com port immediately if the RS-485 cable is unplugged
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ' In this method a disconnected port removes the selected module's tree nodes.
            ' ReadModuleCommParameters calls ComIsDisconnected in the same situation instead.
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        ' An empty reply is handled like an error, even when g_strErrMessage is still "OK".
        If g_strErrMessage <> "OK" OrElse sReceive = "" Then
            'Clear DI and DO during Timeout
            ClearDIDOForTimeout(g_strErrMessage)
            ' The dialog appears only when the caller passes flgAlarm, so the I/O display is still
            ' cleared without a dialog.
            If flgAlarm Then MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            Exit Sub
        End If


        sCode = Mid(sReceive, 1, 4)

        ' Only an exact "0000" means 4~20 mA (type code 0). Every other register value, including
        ' malformed text, is shown as 0~20 mA with type code 1.
        If sCode = "0000" Then
            cboCodeOut0.Text = "4~20 mA"
            m_iOutputTypeCode0 = 0
        Else
            cboCodeOut0.Text = "0~20 mA"
            m_iOutputTypeCode0 = 1
        End If

        sCode = Mid(sReceive, 5, 4)

        If sCode = "0000" Then
            cboCodeOut1.Text = "4~20 mA"
            m_iOutputTypeCode1 = 0
        Else
            cboCodeOut1.Text = "0~20 mA"
            m_iOutputTypeCode1 = 1
        End If


    End Sub

    ''' <summary>
    ''' Enables or disables every control used to change the station address and serial settings
    ''' together. ReadModuleCommParameters enables them only when g_flgUpdate is set.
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
    ''' Fills the address, protocol, baud rate, parity, stop bits, wait time and firmware fields
    ''' from one six-register read starting at 299. The reply is laid out at offsets 1, 5, 9, 13, 17
    ''' and 21. Any field that cannot come from the reply is taken from the module cache or the
    ''' global port settings. When the read succeeds, it writes the station and wait time back into
    ''' the cache.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iValue, iPos As Integer
        Dim sWord, sReceive, sLong As String

        sReceive = ""
        If g_flgUpdate Then
            ' In update mode the first three characters of the node text are dropped, and station
            ' 0 is used for the request.
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            SetComponents(True)
        Else
            ' Otherwise the node text starts with the station in parentheses. For "(12)Temp", iPos
            ' is 4, the station is Mid(s, 2, 2) = "12", and the caption is Right(s, 3) = "Temp".
            iPos = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - iPos)
            g_iStation = Val(Mid(sWholeModuleType, 2, iPos - 2))
            SetComponents(False)
        End If

        ' The tree node index selects the module's slot in arrModuleInfo. Both the cache reads and
        ' the cache writes below use this slot.
        g_iModInfoIndex = g_SelectedNode.Index

        If g_sGartatiaKey = "GartatiaKey" Then
            ' Only the station number is shown. No request is sent, and every other field keeps
            ' its previous text.
            txtDec.Text = g_iStation
            Exit Sub
        End If
        sWord = "" : sLong = ""
        g_isInSearching = True

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'ADDRESS
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Send string of modbus 03H function code and get string feedback
        If g_sProtocol = "RTU" AndAlso g_strErrMessage = "OK" Then
            ' Both branches also need g_strErrMessage to be "OK", so an earlier error leaves
            ' sReceive empty and every section below uses its fallback.
            sReceive = Modbus03H_RTU(g_iStation, 299, 6, False)
        ElseIf g_sProtocol = "ASCII" AndAlso g_strErrMessage = "OK" Then
            sReceive = Modbus03H_ASCII(g_iStation, 299, 6, False)
        End If

        ' The searching flag is only raised around the request itself and is cleared before any
        ' result is checked.
        g_isInSearching = False

        'Stop reading when user presses disconnect button
        If g_flgStopQuerying Then Exit Sub

        If g_strErrMessage = "OK" AndAlso sReceive <> "" Then
            sLong = Mid(sReceive, 1, 4)
            ' The first register is parsed as hex. For example, "000C" gives 12, Hex turns it back
            ' into "C", and the next line pads it to "0C".
            iValue = Val("&H" & sLong)
            sWord = Hex(iValue)

            txtHex.Text = IIf(Len(sWord) = 1, "0" & sWord, sWord)
            'Save info. into array
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = iValue
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
            ' The asterisk is added only to the displayed text, after the cache already holds the
            ' plain hex value.
            If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
            txtDec.Text = iValue
        Else
            'Disconnect Com port immediately if the RS-485 cable is unplugged
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If

            ' On a failed read the address comes from the last cached values for this module.
            txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
            txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
            If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'PROTOCOL
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If g_strErrMessage = "OK" AndAlso sReceive <> "" Then
            ' The protocol register maps 0, 1 and 2 to RTU, ASCII and Free. Any other code leaves
            ' the combo box text unchanged.
            sLong = Mid(sReceive, 5, 4)
            If sLong = "0000" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf sLong = "0001" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf sLong = "0002" Then
                cboProtocol.Text = "Modbus-Free"
            End If
        Else
            ' The fallback uses the protocol the port is currently using, not a value stored for
            ' the module.
            If g_sProtocol = "RTU" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf g_sProtocol = "ASCII" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf g_sProtocol = "Free" Then
                cboProtocol.Text = "Modbus-Free"
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'BAUD RATE
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If g_strErrMessage = "OK" AndAlso sReceive <> "" Then
            ' The register holds an index from 0 to F into the list of supported rates. For
            ' example, "0003" shows 9600. Codes outside that list leave the previous text.
            sLong = Mid(sReceive, 9, 4)
            If sLong = "0000" Then
                cboBaudRate.Text = "1200"
            ElseIf sLong = "0001" Then
                cboBaudRate.Text = "2400"
            ElseIf sLong = "0002" Then
                cboBaudRate.Text = "4800"
            ElseIf sLong = "0003" Then
                cboBaudRate.Text = "9600"
            ElseIf sLong = "0004" Then
                cboBaudRate.Text = "14400"
            ElseIf sLong = "0005" Then
                cboBaudRate.Text = "19200"
            ElseIf sLong = "0006" Then
                cboBaudRate.Text = "28800"
            ElseIf sLong = "0007" Then
                cboBaudRate.Text = "38400"
            ElseIf sLong = "0008" Then
                cboBaudRate.Text = "57600"
            ElseIf sLong = "0009" Then
                cboBaudRate.Text = "115200"
            ElseIf sLong = "000A" Then
                cboBaudRate.Text = "230400"
            ElseIf sLong = "000B" Then
                cboBaudRate.Text = "460800"
            ElseIf sLong = "000C" Then
                cboBaudRate.Text = "921600"
            ElseIf sLong = "000D" Then
                cboBaudRate.Text = "1843200"
            ElseIf sLong = "000E" Then
                cboBaudRate.Text = "3686400"
            ElseIf sLong = "000F" Then
                cboBaudRate.Text = "4500000"
            End If
        Else
            ' The fallback shows the baud rate the port currently uses.
            cboBaudRate.Text = g_iBaudRate
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'PARITY
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If g_strErrMessage = "OK" AndAlso sReceive <> "" Then
            sLong = Mid(sReceive, 13, 4)
        Else
            ' The fallback turns the first character of g_sSettings (n, o or e) into the same
            ' register codes, so one mapping below serves both paths.
            sLong = Mid(g_sSettings, 1, 1)
            If sLong = "n" Then
                sLong = "0000"
            ElseIf sLong = "o" Then
                sLong = "0001"
            ElseIf sLong = "e" Then
                sLong = "0002"
            End If
        End If

        If sLong = "0000" Then
            cboParity.Text = "None"
        ElseIf sLong = "0001" Then
            cboParity.Text = "Odd"
        ElseIf sLong = "0002" Then
            cboParity.Text = "Even"
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'STOPBITS
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If g_strErrMessage = "OK" AndAlso sReceive <> "" Then
            sLong = Mid(sReceive, 17, 4)
        Else
            ' The fifth character of g_sSettings, "1" or "2", is turned into register code 0000 or
            ' 0001 so it shares the mapping below.
            sLong = Mid(g_sSettings, 5, 1)
            If sLong = "1" Then
                sLong = "0000"
            ElseIf sLong = "2" Then
                sLong = "0001"
            End If
        End If
        If sLong = "0000" Then
            cboStopBits.Text = "1"
        ElseIf sLong = "0001" Then
            cboStopBits.Text = "2"
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'WAITTIME
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If g_strErrMessage = "OK" AndAlso sReceive <> "" Then
            sLong = Mid(sReceive, 21, 4)
            ' Unlike the address field, the wait time is parsed with GetHexValue, and the result
            ' is stored in the cache for later failed reads.
            iValue = GetHexValue(sLong)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iValue
        Else
            iValue = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime
        End If

        txtTimeout.Text = iValue

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'FIRMWARE VER
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If g_strErrMessage = "OK" AndAlso sReceive <> "" Then
            ' The firmware version is read with a separate request, and only when the main read
            ' succeeded.
            ReadVersion(txtVer)
        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If
    End Sub

    'when port timeouts
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        ' Resets every live I/O indicator and value field to an empty or idle state so no stale
        ' readings stay visible after a failed read. The given message is shown in the main
        ' window's status bar.
        Dim i, j As Integer

        For i = 0 To UBound(cmdDO)
            ' Each DO index has three buttons (output, comm fail-safe and power-on), so the loop
            ' takes its bound from cmdDO and assumes the other two arrays are at least as long.
            cmdDO(i).Image = frmMainMDI.Image16.Images.Item(5)             'DO
            cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images.Item(5)
            cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images.Item(5)
        Next i

        For i = 0 To UBound(picDI)
            picDI(i).Image = ImageBulb.Images.Item(1)           'DI
        Next

        For i = 0 To UBound(picBurnOut)
            picBurnOut(i).Image = ImageBulb.Images.Item(1)           'BurnOut
        Next

        For i = 0 To UBound(txtAIOffset)
            txtAIOffset(i).Text = ""              'AI Offset
        Next

        With GridAI1
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 1
                    ' Only even-numbered columns (0, 2, 4 and so on) are cleared. Odd columns keep
                    ' their contents.
                    If j Mod 2 = 0 Then .Rows(i).Cells(j).Value = "" 'AI
                Next
            Next
        End With

        With GridAI2
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 1
                    If j Mod 2 = 0 Then .Rows(i).Cells(j).Value = "" 'AI
                Next
            Next
        End With

        With GridAI3
            For i = 0 To .RowCount - 1
                For j = 0 To .ColumnCount - 1
                    If j Mod 2 = 0 Then .Rows(i).Cells(j).Value = "" 'AI
                Next
            Next
        End With

        ' The disconnect counter is reset to 0 here.
        m_iDisconnectedCount = 0

        'Both CFS and POAO are disabled when there is link failure
        txtAQ0CFS.Text = ""
        txtAQ1CFS.Text = ""
        txtAQ0POAO.Text = ""
        txtAQ1POAO.Text = ""
        txtTimeoutCFS.Text = ""
        txtDI.Text = ""
        txtDO.Text = ""
        txtBurnOut.Text = ""
        txtAQ0.Text = ""
        txtAQ1.Text = ""

        cboCode0.Text = ""
        cboCode1.Text = ""
        cboCode2.Text = ""
        cboCode3.Text = ""
        cboCodeOut0.Text = ""
        cboCodeOut1.Text = ""

        'Show message to both "I/O on" and "I/0 off"
        frmMainMDI.Status4.Text = sPassMsg
        ' Status4 shows the given message (g_strErrMessage in ReadAQType) together with image 3 of
        ' the main window's list.
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(3)

    End Sub
#End Region

    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        ' Stepping up from 255 wraps to 1, so the up button keeps the station between 1 and 255.
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub

    Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
        ' Stepping down from 1 or below wraps to 255, the opposite end of the range.
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub

    Private Sub txtDec_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDec.Leave
        ' When focus leaves, the station is clamped to 1 through 255. Empty or non-numeric text
        ' has Val 0 and becomes 1.
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub

    Private Sub txtDec_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        ' Only backspace (code 8) and the digits 0-9 get through. Any other key is replaced with
        ' Chr(0), which cancels it.
        If Asc(eventArgs.KeyChar) = 8 OrElse (Asc(eventArgs.KeyChar) >= Asc("0") AndAlso Asc(eventArgs.KeyChar) <= Asc("9")) Then
        Else
            eventArgs.KeyChar = Chr(0)
        End If

    End Sub

    Private Sub txtTimeout_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTimeout.Leave
        ' Putting the Val result back into the box normalises the text. For example, "" becomes 0
        ' and "007" becomes 7. The cap that follows keeps the value within one 16-bit register.
        txtTimeout.Text = Val(txtTimeout.Text)
        If Val(txtTimeout.Text) > 65535 Then txtTimeout.Text = 65535
    End Sub

    Private Sub txtTimeout_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeout.KeyPress
        ' Uses the same digit-and-backspace filter as txtDec, so no sign or decimal point can be
        ' typed.
        If Asc(eventArgs.KeyChar) = 8 OrElse (Asc(eventArgs.KeyChar) >= Asc("0") AndAlso Asc(eventArgs.KeyChar) <= Asc("9")) Then
        Else
            eventArgs.KeyChar = Chr(0)
        End If

    End Sub

    'cboBaudRate
    Private Sub cboBaudRate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        ' Delete does not raise KeyPress, so the KeyPress block below cannot stop it. The text is
        ' saved here so KeyUp can put it back.
        If eventArgs.KeyCode = Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True   'disable delete
        Else
            ' Any other key clears the flag, so KeyUp only restores text after a Delete.
            m_flgPressDel = False
        End If

    End Sub

    Private Sub cboBaudRate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        If m_flgPressDel Then
            ' Restoring on KeyUp undoes whatever Delete removed between the two events.
            cboBaudRate.Text = m_sPreCboText
        End If

    End Sub
    ''' <summary>
    ''' Every typed character is replaced with Chr(0), so the baud rate can only be changed by
    ''' picking from the list.
    ''' </summary>
    Private Sub cboBaudRate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        eventArgs.KeyChar = Chr(0)

    End Sub
    'cboParity
    Private Sub cboParity_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        ' Uses the same Delete guard as cboBaudRate. m_sPreCboText and m_flgPressDel are shared by
        ' all four combo boxes, which works because KeyDown and KeyUp for one key happen on the
        ' same control.
        If eventArgs.KeyCode = Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If

    End Sub
    Private Sub cboParity_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        If m_flgPressDel Then
            cboParity.Text = m_sPreCboText
        End If

    End Sub
    Private Sub cboParity_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        ' Stops typed text, so parity can only be picked from the list.
        eventArgs.KeyChar = Chr(0)
    End Sub
    'cboStopBits
    Private Sub cboStopBits_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        ' Uses the same Delete guard for the stop bits combo box.
        If eventArgs.KeyCode = Keys.Delete Then
            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If

    End Sub
    Private Sub cboStopBits_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
        If m_flgPressDel Then
            cboStopBits.Text = m_sPreCboText
        End If

    End Sub
    Private Sub cboStopBits_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        ' Stops typed text, so stop bits can only be picked from the list.
        eventArgs.KeyChar = Chr(0)
    End Sub
    'cboProtocol
    Private Sub cboProtocol_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        ' Uses the same Delete guard for the protocol combo box.
        If eventArgs.KeyCode = Keys.Delete Then
            m_sPreCboText = cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If


    End Sub
    Private Sub cboProtocol_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp
        If m_flgPressDel Then
            cboProtocol.Text = m_sPreCboText
        End If

    End Sub
    Private Sub cboProtocol_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        ' Stops typed text, so the protocol can only be picked from the list.
        eventArgs.KeyChar = Chr(0)
    End Sub

    Private Sub cboCode0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode0.KeyPress
        ' The input and output range combo boxes from here down block all typing. They have no
        ' Delete guard, unlike the four setting combo boxes above.
        eventArgs.KeyChar = Chr(0)
    End Sub

    Private Sub cboCode1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode1.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboCode2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode2.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboCode3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode3.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboCodeOut0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCodeOut0.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboCodeOut1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCodeOut1.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub

End Class
