' Loads a module's serial communication settings into the form and keeps the related input
' controls consistent. ReadModuleCommParameters issues one Modbus 03H read, through Modbus03H_RTU
' or Modbus03H_ASCII according to g_sProtocol, and splits the reply into six 4-hex-digit fields:
' station, protocol, baud rate, parity, stop bits and wait time. When that read yields nothing, it
' falls back to values cached in g_arrCOMModule or to the global port settings.
' ClearDIDOForTimeout blanks the live input displays and posts a status message. The event
' handlers restrict typing, block edits to the settings combos, and pause TimerSearch while a
' type-code combo is clicked, resuming it on a later mouse move.
Option Strict Off
Option Explicit On
Partial Public Class ModuleSettingsForm3
    Inherits System.Windows.Forms.Form

#Region "Global Variable"

#End Region

    ''' <summary>
    ''' The station number comes from sWholeModuleType. In update mode it is always 0; otherwise it
    ''' is parsed from a "(NN)" prefix. For example, "(12)ABC" gives iLen = 4, caption "ABC" and
    ''' station Val("12") = 12. Outside update mode the string must contain ")", because iLen - 2 is
    ''' used as a Mid length. Each section below tests the same condition (error OK and a non-empty
    ''' reply) and falls back independently, so a failed read still fills every field from cache or
    ''' globals.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iStationAddress, iLen As Integer
        Dim sRecv, sLong, sHex As String
        sRecv = ""

        If g_flgUpdate Then
            ' In update mode the first three characters are dropped to form the caption, and the
            ' station is forced to 0.
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            Call SetComponents(True)
        Else
            iLen = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - iLen)
            g_iStation = Val(Mid(sWholeModuleType, 2, iLen - 2))
            Call SetComponents(False)
        End If
        ' The selected tree node's index picks the arrModuleInfo slot, which is used both to cache
        ' successful reads and to supply fallbacks.
        g_iModInfoIndex = g_SelectedNode.Index

        ' When g_sGartatiaKey holds this literal, only the decimal station is shown and no
        ' communication takes place.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
            Exit Sub
        End If

        sLong = ""
        sHex = ""

        '------------------------------------Read Station Address-----------------------------------
        g_isInSearching = True
        ' The log tag is the four characters of the group box caption starting at position 2,
        ' followed by "ReadModule".
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"
        ' A read is attempted only for RTU or ASCII and only when the previous error state is
        ' "OK". For "Free", or after an earlier error, sRecv stays empty and every section below
        ' takes its fallback branch.
        If g_sProtocol = "RTU" AndAlso g_strErrMessage = "OK" Then
            sRecv = Modbus03H_RTU(g_iStation, 299, 6, False)
        ElseIf g_sProtocol = "ASCII" AndAlso g_strErrMessage = "OK" Then
            sRecv = Modbus03H_ASCII(g_iStation, 299, 6, False)
        End If

        g_isInSearching = False
        ' A stop requested while the read was running leaves all fields as they were.
        If g_flgStopQuerying Then Exit Sub

        If g_strErrMessage = "OK" AndAlso sRecv <> "" Then
            ' The first 4-hex-digit field is the station address. Converting to a number and back
            ' with Hex strips leading zeros, and single digits are padded to two. For example,
            ' "000C" becomes 12, then "C", then "0C".
            sHex = Mid(sRecv, 1, 4)
            iStationAddress = Val("&H" & sHex)
            sLong = Hex(iStationAddress)
            txtHex.Text = IIf(Len(sLong) = 1, "0" & sLong, sLong)
            ' The hex text is cached before the update-mode "*" is added, so the marker appears
            ' only on screen.
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = iStationAddress
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
            If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
            txtDec.Text = iStationAddress
        Else
            ' A disconnect message for the current COM port ends the whole read after
            ' ComIsDisconnected. Any other failure shows the cached station.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            Else
                txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
                txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
                If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
            End If
        End If

        '------------------------------------Read Protocol-----------------------------------
        If g_strErrMessage = "OK" AndAlso sRecv <> "" Then
            ' The second field holds the protocol code, 0 to 2. Any other value leaves cboProtocol
            ' unchanged.
            sHex = Mid(sRecv, 5, 4)
            If sHex = "0000" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf sHex = "0001" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf sHex = "0002" Then
                cboProtocol.Text = "Modbus-Free"
            End If
        Else
            ' Without a reply, the protocol shown is the one the program is currently using on the
            ' port.
            If g_sProtocol = "RTU" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf g_sProtocol = "ASCII" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf g_sProtocol = "Free" Then
                cboProtocol.Text = "Modbus-Free"
            End If
        End If

        '-----------------------------------Read BaudRate-----------------------------------
        If g_strErrMessage = "OK" AndAlso sRecv <> "" Then
            ' The third field is a baud-rate index from 0 to F, for example "0003" gives 9600.
            ' Matching is an exact string comparison, so hex letters must arrive uppercase. An
            ' unlisted code leaves the combo text unchanged.
            sHex = Mid(sRecv, 9, 4)
            If sHex = "0000" Then
                cboBaudRate.Text = "1200"
            ElseIf sHex = "0001" Then
                cboBaudRate.Text = "2400"
            ElseIf sHex = "0002" Then
                cboBaudRate.Text = "4800"
            ElseIf sHex = "0003" Then
                cboBaudRate.Text = "9600"
            ElseIf sHex = "0004" Then
                cboBaudRate.Text = "14400"
            ElseIf sHex = "0005" Then
                cboBaudRate.Text = "19200"
            ElseIf sHex = "0006" Then
                cboBaudRate.Text = "28800"
            ElseIf sHex = "0007" Then
                cboBaudRate.Text = "38400"
            ElseIf sHex = "0008" Then
                cboBaudRate.Text = "57600"
            ElseIf sHex = "0009" Then
                cboBaudRate.Text = "115200"
            ElseIf sHex = "000A" Then
                cboBaudRate.Text = "230400"
            ElseIf sHex = "000B" Then
                cboBaudRate.Text = "460800"
            ElseIf sHex = "000C" Then
                cboBaudRate.Text = "921600"
            ElseIf sHex = "000D" Then
                cboBaudRate.Text = "1843200"
            ElseIf sHex = "000E" Then
                cboBaudRate.Text = "3686400"
            ElseIf sHex = "000F" Then
                cboBaudRate.Text = "4500000"
            End If
        Else
            ' Without a reply, the combo shows the port's current baud rate.
            cboBaudRate.Text = g_iBaudRate
        End If

        '------------------------------------Read Parity-----------------------------------
        If g_strErrMessage = "OK" AndAlso sRecv <> "" Then
            ' The fourth field is the parity code.
            sHex = Mid(sRecv, 13, 4)
        Else
            ' The fallback reads the first character of g_sSettings and turns n, o or e into the
            ' same code the device returns, so one mapping below serves both paths. Any other
            ' character matches nothing, and cboParity keeps its text.
            sHex = Mid(g_sSettings, 1, 1)
            If sHex = "n" Then
                sHex = "0000"
            ElseIf sHex = "o" Then
                sHex = "0001"
            ElseIf sHex = "e" Then
                sHex = "0002"
            End If
        End If

        If sHex = "0000" Then
            cboParity.Text = "None"
        ElseIf sHex = "0001" Then
            cboParity.Text = "Odd"
        ElseIf sHex = "0002" Then
            cboParity.Text = "Even"
        End If

        '------------------------------------Read StopBits-----------------------------------
        If g_strErrMessage = "OK" AndAlso sRecv <> "" Then
            ' The fifth field is the stop-bits code.
            sHex = Mid(sRecv, 17, 4)
        Else
            ' The fallback takes the fifth character of g_sSettings, mapping "1" and "2" to device
            ' codes 0000 and 0001. Other characters leave cboStopBits unchanged.
            sHex = Mid(g_sSettings, 5, 1)
            If sHex = "1" Then
                sHex = "0000"
            ElseIf sHex = "2" Then
                sHex = "0001"
            End If
        End If

        If sHex = "0000" Then
            cboStopBits.Text = "1"
        ElseIf sHex = "0001" Then
            cboStopBits.Text = "2"
        End If

        '-----------------------------------Read Timer_H & Timer_L-----------------------------------
        If g_strErrMessage = "OK" AndAlso sRecv <> "" Then
            ' The sixth field is the wait time, converted by GetHexValue and cached in iWaitTime.
            ' iStationAddress is reused here as a scratch integer.
            sHex = Mid(sRecv, 21, 4)
            iStationAddress = GetHexValue(sHex)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iStationAddress
        Else
            iStationAddress = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime
        End If
        ' txtTimeout shows the device value after a good read, or the cached iWaitTime otherwise.
        txtTimeout.Text = iStationAddress

        '------------------------------------Read Version-----------------------------------
        If g_strErrMessage = "OK" AndAlso sRecv <> "" Then
            ' The version is fetched with its own call, and only after the parameter read
            ' succeeded; otherwise the cached sVer is shown.
            Call ReadVersion(txtVer)
        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If
    End Sub
    ''' <summary>
    ''' Resets every live input indicator to a neutral state: all DI and burn-out bulbs to image 1,
    ''' blank analog grid values, input-code combos, CJC and offsets. It then posts sPassMsg with
    ''' icon 3 on the main status bar.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)

        Dim iLoop As Integer

        For iLoop = 0 To UBound(picDI)
            picDI(iLoop).Image = ImageBulb.Images(1)
        Next

        For iLoop = 0 To UBound(picBurnOut)
            picBurnOut(iLoop).Image = ImageBulb.Images(1)
        Next

        '---------------------------------------------------------------------------
        Dim iRow, iCol As Integer
        With GridAI1
            For iRow = 0 To .RowCount - 1
                For iCol = 0 To .ColumnCount - 1
                    ' Only even-numbered columns (0, 2, 4 and so on) are blanked, so the odd
                    ' columns keep their contents.
                    If iCol Mod 2 = 0 Then
                        .Item(iCol, iRow).Value = ""
                    End If
                Next
            Next
        End With

        With GridAI2
            For iRow = 0 To .RowCount - 1
                For iCol = 0 To .ColumnCount - 1
                    If iCol Mod 2 = 0 Then
                        .Item(iCol, iRow).Value = ""
                    End If
                Next
            Next
        End With

        With GridAI3
            For iRow = 0 To .RowCount - 1
                For iCol = 0 To .ColumnCount - 1
                    If iCol Mod 2 = 0 Then
                        .Item(iCol, iRow).Value = ""
                    End If
                Next
            Next
        End With

        '------------------------------------------------------------------------------
        txtDI.Text = ""
        txtBurnOut.Text = ""

        ' Each array is walked to its UBound, so every element is cleared whatever the array's
        ' size.
        For iLoop = 0 To UBound(cboInputCode)
            cboInputCode(iLoop).Text = ""
        Next

        txtCJC.Text = ""
        txtCJCOffset.Text = ""

        For iLoop = 0 To UBound(txtAIOffset)
            txtAIOffset(iLoop).Text = ""
        Next
        ' The disconnect counter restarts at zero.
        m_iDisconnectedCount = 0

        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)
    End Sub

    ''' <summary>
    ''' Steps the station up with wrap-around, 255 to 1. The wrap triggers only at exactly 255, and
    ''' txtDec_Leave keeps typed values within 1 to 255.
    ''' </summary>
    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub

    ''' <summary>
    ''' Steps the station down. Anything at or below 1, including an empty box whose Val is 0, wraps
    ''' to 255.
    ''' </summary>
    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub
    ''' <summary>
    ''' Clamps the station to 1 to 255 when focus leaves. Empty or non-numeric text has Val 0 and
    ''' becomes 1.
    ''' </summary>
    Private Sub txtDec_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDec.Leave
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub
    Private Sub txtDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        ' Backspace (8) and the digits 0 to 9 (48 to 57) pass through. Every other key is replaced
        ' with character 0 so it is not entered.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtTimeout_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeout.Leave
        ' Rewriting the text through Val normalizes it, for example "007" becomes "7" and an empty
        ' box becomes "0". The value is then capped at 65535, the largest 16-bit value.
        txtTimeout.Text = Val(txtTimeout.Text)
        If Val(txtTimeout.Text) > 65535 Then
            txtTimeout.Text = 65535
        End If
    End Sub

    Private Sub txtTimeout_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeout.KeyPress
        ' Same digit-and-backspace filter as txtDec.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Delete does not raise KeyPress, so the KeyPress block does not catch it. KeyDown records the
    ''' text before Delete and KeyUp restores it. m_sPreCboText and m_flgPressDel are shared by all
    ''' four settings combos, so each KeyDown either records or clears them for the combo in use.
    ''' </summary>
    Private Sub cboBaudRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboBaudRate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        ' Restores the text saved at KeyDown, undoing the Delete.
        If m_flgPressDel Then cboBaudRate.Text = m_sPreCboText
    End Sub

    Private Sub cboBaudRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        ' Every typed character is discarded, so the text changes only through list selection.
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboParity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboParity_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        ' Restores the parity text when Delete was pressed, as in the baud-rate combo.
        If m_flgPressDel Then cboParity.Text = m_sPreCboText
    End Sub
    Private Sub cboParity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        ' Blocks typing so parity is chosen only from the list.
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboStopBits_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboStopBits_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
        ' Restores the stop-bits text when Delete was pressed.
        If m_flgPressDel Then cboStopBits.Text = m_sPreCboText
    End Sub
    Private Sub cboStopBits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        ' Blocks typing so stop bits are chosen only from the list.
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboProtocol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboProtocol_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp
        ' Restores the protocol text when Delete was pressed.
        If m_flgPressDel Then cboProtocol.Text = m_sPreCboText
    End Sub
    Private Sub cboProtocol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        ' Blocks typing so the protocol is chosen only from the list.
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub picModule_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picModule.MouseMove
        ' Second half of the pause set by a cboCode click. The first mouse move over this surface
        ' after such a click re-enables TimerSearch and clears m_flgClick, so the timer resumes
        ' only once. Moves that come with no pending click change nothing.
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub TabTypeCode_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabTypeCode.MouseMove
        ' Same resume of TimerSearch after a cboCode click, for the type-code tab.
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub grpBurnoutSignal_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grpBurnoutSignal.MouseMove
        ' Same resume of TimerSearch for the burn-out signal group.
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub TabAnalog1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabAnalog1.MouseMove
        ' Same resume of TimerSearch for the analog tabs.
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub TabAnalog2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabAnalog2.MouseMove
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub TabAnalog3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabAnalog3.MouseMove
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub GridAI1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridAI1.MouseMove
        ' Same resume of TimerSearch for the analog grids.
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub GridAI2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridAI2.MouseMove
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub GridAI3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridAI3.MouseMove
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    ''' <summary>
    ''' Clicking a type-code combo stops TimerSearch and sets m_flgClick. The timer stays off until
    ''' a later mouse move over one of the surfaces handled above turns it back on.
    ''' </summary>
    Private Sub cboCode0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode0.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub
    Private Sub cboCode1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode1.Click
        ' Same pause of TimerSearch for the second type-code combo; cboCode2 to cboCode7 repeat
        ' it.
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub
    Private Sub cboCode2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode2.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub
    Private Sub cboCode3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode3.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub
    Private Sub cboCode4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode4.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub
    Private Sub cboCode5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode5.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub
    Private Sub cboCode6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode6.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub
    Private Sub cboCode7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode7.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    Private Sub cboCode0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode0.MouseMove
        ' Moving over a cboCode combo also counts as a resume point, so the timer restarts as soon
        ' as the pointer moves after the click.
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub cboCode1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode1.MouseMove
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub cboCode2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode2.MouseMove
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub cboCode3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode3.MouseMove
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub cboCode4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode4.MouseMove
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub cboCode5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode5.MouseMove
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub cboCode6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode6.MouseMove
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub cboCode7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode7.MouseMove
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub cboCode0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode0.KeyPress
        ' Blocks typing in the type-code combos so they change only through list selection;
        ' cboCode1 to cboCode7 do the same.
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboCode1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode1.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboCode2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode2.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboCode3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode3.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboCode4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode4.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboCode5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode5.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboCode6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode6.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboCode7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode7.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

End Class
