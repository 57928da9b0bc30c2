' Reads a module's communication settings into this settings form and controls its input and
' polling behavior. ReadModuleCommParameters parses the station number from the module label and
' either shows only that station or queries six registers from the device over TCP, RTU or ASCII.
' It fills the station, protocol, baud, parity, stop-bit, timeout and version fields from the
' reply, or from cached module info and global port settings when the query fails.
' ClearDIDOForTimeout blanks every live I/O indicator and posts a status message. The key handlers
' make the combo boxes selection-only and the numeric boxes digit-only, and the Click and
' MouseMove handlers pause TimerSearch on a cboCode click and restart it on the next mouse move
' through m_flgClick.
Partial Public Class ModuleSettingsForm7
    Inherits Form

    ''' <summary>
    ''' Gets the caption and station from sWholeModuleType and then fills the form. Each device
    ''' field is a 4-hex-digit slice of one reply string, so six fields span 24 characters. A field
    ''' only sets its control when the reply is "OK" and non-empty; otherwise the cached
    ''' arrModuleInfo entry or the global port settings are shown instead. A protocol, baud, parity
    ''' or stop-bit code with no matching branch leaves that combo's text unchanged.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iDec, iNext As Integer
        Dim sHex, sOutput As String
        Dim sReturn As String = ""
        Dim txtTemp As TextBox

        ' In update mode the first three characters are dropped and the station is forced to 0.
        ' Otherwise the label is expected as "(station)name": for "(5)Mixer", InStr finds ")" at
        ' 3, the caption becomes "Mixer", and Mid(s, 2, 1) gives station 5.
        If g_flgUpdate Then
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            SetComponents(True)
        Else
            iNext = InStr(sWholeModuleType, ")")
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - iNext)
            g_iStation = Val(Mid(sWholeModuleType, 2, iNext - 2))
            SetComponents(False)
        End If

        ' The selected tree node's index picks the arrModuleInfo slot that every later read and
        ' cache write uses, together with g_iModuleIndex.
        g_iModInfoIndex = g_SelectedNode.Index

        ' When the key matches, no device query is made and only the parsed station number is
        ' shown.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
        Else
            sHex = ""
            sOutput = ""

            ' g_isInSearching is raised only for the duration of the register query and is lowered
            ' before any result is checked.
            g_isInSearching = True
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"

            ' TCP takes priority over the serial protocols. A serial query runs only if the
            ' previous error state is "OK"; otherwise sReturn stays empty and every field falls
            ' back to cached values.
            If _useTcp Then
                sReturn = Modbus03H_TCP(g_iStation, 299, 6, False)
            ElseIf g_sProtocol = "RTU" AndAlso g_strErrMessage = "OK" Then
                sReturn = Modbus03H_RTU(g_iStation, 299, 6, False)
            ElseIf g_sProtocol = "ASCII" AndAlso g_strErrMessage = "OK" Then
                sReturn = Modbus03H_ASCII(g_iStation, 299, 6, False)
            End If
            g_isInSearching = False
            ' Leaves before any control is touched, so the form keeps whatever it showed before
            ' this call.
            If g_flgStopQuerying Then Exit Sub

            ' The first field is the station address. For "000A", iDec is 10, Hex gives "A", and
            ' padding gives "0A". Both forms are cached before the update-mode "*" prefix is
            ' added, so the cache never holds the asterisk.
            If g_strErrMessage = "OK" AndAlso sReturn <> "" Then
                sOutput = Mid(sReturn, 1, 4)
                iDec = Val("&H" & sOutput)
                sHex = Hex(iDec)

                txtHex.Text = IIf(Len(sHex) = 1, "0" & sHex, sHex)
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = iDec
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
                If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
                txtDec.Text = iDec

            ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub

            Else
                ' Fallback for any other failure: redisplays the last station values cached for
                ' this module.
                txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
                txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
                If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
            End If

            ' The second field holds the protocol code: 0 is RTU, 1 is ASCII and 2 is Free.
            If g_strErrMessage = "OK" AndAlso sReturn <> "" Then
                sOutput = Mid(sReturn, 5, 4)
                If sOutput = "0000" Then
                    cboProtocol.Text = "Modbus-RTU"
                ElseIf sOutput = "0001" Then
                    cboProtocol.Text = "Modbus-ASCII"
                ElseIf sOutput = "0002" Then
                    cboProtocol.Text = "Modbus-Free"
                End If

            Else
                If g_sProtocol = "RTU" Then
                    cboProtocol.Text = "Modbus-RTU"
                ElseIf g_sProtocol = "ASCII" Then
                    cboProtocol.Text = "Modbus-ASCII"
                ElseIf g_sProtocol = "Free" Then
                    cboProtocol.Text = "Modbus-Free"
                End If
            End If

            ' The third field is an index into the baud list rather than the rate itself. For
            ' example, "0003" shows 9600 and "000A" shows 230400.
            If g_strErrMessage = "OK" AndAlso sReturn <> "" Then
                sOutput = Mid(sReturn, 9, 4)
                If sOutput = "0000" Then
                    cboBaudRate.Text = "1200"
                ElseIf sOutput = "0001" Then
                    cboBaudRate.Text = "2400"
                ElseIf sOutput = "0002" Then
                    cboBaudRate.Text = "4800"
                ElseIf sOutput = "0003" Then
                    cboBaudRate.Text = "9600"
                ElseIf sOutput = "0004" Then
                    cboBaudRate.Text = "14400"
                ElseIf sOutput = "0005" Then
                    cboBaudRate.Text = "19200"
                ElseIf sOutput = "0006" Then
                    cboBaudRate.Text = "28800"
                ElseIf sOutput = "0007" Then
                    cboBaudRate.Text = "38400"
                ElseIf sOutput = "0008" Then
                    cboBaudRate.Text = "57600"
                ElseIf sOutput = "0009" Then
                    cboBaudRate.Text = "115200"
                ElseIf sOutput = "000A" Then
                    cboBaudRate.Text = "230400"
                ElseIf sOutput = "000B" Then
                    cboBaudRate.Text = "460800"
                ElseIf sOutput = "000C" Then
                    cboBaudRate.Text = "921600"
                ElseIf sOutput = "000D" Then
                    cboBaudRate.Text = "1843200"
                ElseIf sOutput = "000E" Then
                    cboBaudRate.Text = "3686400"
                ElseIf sOutput = "000F" Then
                    cboBaudRate.Text = "4500000"
                End If
            Else
                ' Without a reply, the rate currently set on the host port is shown.
                cboBaudRate.Text = g_iBaudRate
            End If

            ' Parity ends up as a 4-digit code either way. The reply's fourth field is used
            ' directly, or the first character of g_sSettings ("n", "o" or "e") is turned into
            ' 0000, 0001 or 0002, so one mapping below serves both sources.
            If g_strErrMessage = "OK" AndAlso sReturn <> "" Then
                sOutput = Mid(sReturn, 13, 4)
            Else
                sOutput = Mid(g_sSettings, 1, 1)
                If sOutput = "n" Then
                    sOutput = "0000"
                ElseIf sOutput = "o" Then
                    sOutput = "0001"
                ElseIf sOutput = "e" Then
                    sOutput = "0002"
                End If
            End If

            If sOutput = "0000" Then
                cboParity.Text = "None"
            ElseIf sOutput = "0001" Then
                cboParity.Text = "Odd"
            ElseIf sOutput = "0002" Then
                cboParity.Text = "Even"
            End If

            ' The stop-bit code comes from the fifth reply field, or from the fifth character of
            ' g_sSettings: "1" maps to 0000 and "2" to 0001.
            If g_strErrMessage = "OK" AndAlso sReturn <> "" Then
                sOutput = Mid(sReturn, 17, 4)
            Else
                sOutput = Mid(g_sSettings, 5, 1)
                If sOutput = "1" Then
                    sOutput = "0000"
                ElseIf sOutput = "2" Then
                    sOutput = "0001"
                End If
            End If

            If sOutput = "0000" Then
                cboStopBits.Text = "1"
            ElseIf sOutput = "0001" Then
                cboStopBits.Text = "2"
            End If

            ' The sixth field is converted by GetHexValue and written back into the cache, so a
            ' later failed read shows this last known timeout.
            If g_strErrMessage = "OK" AndAlso sReturn <> "" Then
                sOutput = Mid(sReturn, 21, 4)
                iDec = GetHexValue(sOutput)
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iDec
            Else
                iDec = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime
            End If
            txtTimeout.Text = iDec

            ' The version is read from the device only after a good register reply; otherwise the
            ' cached version string is shown.
            If g_strErrMessage = "OK" AndAlso sReturn <> "" Then
                ReadVersion(txtVer)
            Else
                txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets every live reading on the form after a communication timeout, then reports sPassMsg
    ''' in the main window's fourth status panel. Both bulb arrays get the same image, and only
    ''' even-numbered columns of the three AI grids are blanked (0, 2, 4, and so on), leaving the
    ''' odd columns intact.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim i As Integer
        Dim iStart As Integer = 0
        Dim iMaxDI As Integer = UBound(picDI)
        Dim iMaxDO As Integer = UBound(picBurnOut)
        Dim iRow, iCol As Integer
        Dim iCount As Integer

        For i = iStart To iMaxDI
            picDI(i).Image = ImageBulb.Images(1)
        Next

        For i = iStart To iMaxDO
            picBurnOut(i).Image = ImageBulb.Images(1)
        Next

        With GridAI1
            For iRow = 0 To .RowCount - 1
                For iCol = 0 To .ColumnCount - 1
                    If iCol Mod 2 = 0 Then .Rows(iRow).Cells(iCol).Value = ""
                Next
            Next
        End With

        With GridAI2
            For iRow = 0 To .RowCount - 1
                For iCol = 0 To .ColumnCount - 1
                    If iCol Mod 2 = 0 Then .Rows(iRow).Cells(iCol).Value = ""
                Next
            Next
        End With

        With GridAI3
            For iRow = 0 To .RowCount - 1
                For iCol = 0 To .ColumnCount - 1
                    If iCol Mod 2 = 0 Then .Rows(iRow).Cells(iCol).Value = ""
                Next
            Next
        End With

        txtDI.Text = ""
        txtBurnOut.Text = ""
        For iCount = 0 To UBound(cboInputCode)
            cboInputCode(iCount).Text = ""
        Next
        txtCJC.Text = ""
        txtCJCOffset.Text = ""
        For iCount = 0 To UBound(txtAIOffset)
            txtAIOffset(iCount).Text = ""
        Next

        ' Clearing the disconnect counter here means counting starts over from zero after each
        ' reported timeout.
        m_iDisconnectedCount = 0
        My.Forms.frmMainMDI.Status4.Text = sPassMsg
        My.Forms.frmMainMDI.Status4.Image = My.Forms.frmMainMDI.Image16.Images(3)
    End Sub

    ''' <summary>
    ''' Steps the station number up within 1 to 255, wrapping 255 back to 1. An empty box is read by
    ''' Val as 0 and becomes 1.
    ''' </summary>
    Private Sub cmdUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmdUp.Click

        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub

    ''' <summary>
    ''' Steps down with wraparound: any value of 1 or below, including an empty box, becomes 255.
    ''' </summary>
    Private Sub cmdDown_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cmdDown.Click

        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub

    ''' <summary>
    ''' Clamps the typed station into 1 to 255 when focus leaves. Val returns 0 for empty or
    ''' non-numeric text, so that also becomes 1.
    ''' </summary>
    Private Sub txtDec_Leave(ByVal sender As Object, ByVal e As EventArgs) _
        Handles txtDec.Leave

        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1

        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub

    ''' <summary>
    ''' Lets through only Backspace (code 8) and the digits 0 to 9 (codes 48 to 57). Setting KeyChar
    ''' to ChrW(0) discards any other key.
    ''' </summary>
    Private Sub txtDec_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) _
        Handles txtDec.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the timeout through Val, so "007" becomes 7 and an empty box becomes 0, then caps
    ''' it at 65535, the largest 16-bit register value.
    ''' </summary>
    Private Sub txtTimeout_Leave(ByVal sender As Object, ByVal e As EventArgs) _
        Handles txtTimeout.Leave

        txtTimeout.Text = Val(txtTimeout.Text)
        If Val(txtTimeout.Text) > 65535 Then txtTimeout.Text = 65535
    End Sub

    ''' <summary>
    ''' Same digit-and-Backspace filter as the station box.
    ''' </summary>
    Private Sub txtTimeout_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) _
        Handles txtTimeout.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' KeyDown and KeyUp together undo the Delete key. KeyDown saves the text before the deletion
    ''' and raises the flag, and KeyUp puts the saved text back. All four settings combos share
    ''' m_sPreCboText and m_flgPressDel, which works because each key's Down and Up arrive at the
    ''' same focused combo.
    ''' </summary>
    Private Sub cboBaudRate_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles cboBaudRate.KeyDown

        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboBaudRate_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles cboBaudRate.KeyUp

        If m_flgPressDel Then cboBaudRate.Text = m_sPreCboText
    End Sub

    ''' <summary>
    ''' Discards every typed character, so together with the Delete handling the baud rate can only
    ''' be changed by choosing from the list.
    ''' </summary>
    Private Sub cboBaudRate_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) _
        Handles cboBaudRate.KeyPress

        e.KeyChar = ChrW(0)
    End Sub


    ''' <summary>
    ''' Same Delete-undo pair as the baud rate combo, applied to parity.
    ''' </summary>
    Private Sub cboParity_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles cboParity.KeyDown

        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If

    End Sub

    Private Sub cboParity_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles cboParity.KeyUp

        If m_flgPressDel Then cboParity.Text = m_sPreCboText
    End Sub

    ''' <summary>
    ''' Blocks typing so parity is chosen only from the list.
    ''' </summary>
    Private Sub cboParity_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) _
        Handles cboParity.KeyPress

        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Delete-undo pair for the stop-bit combo.
    ''' </summary>
    Private Sub cboStopBits_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles cboStopBits.KeyDown

        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboStopBits_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles cboStopBits.KeyUp

        If m_flgPressDel Then cboStopBits.Text = m_sPreCboText
    End Sub

    ''' <summary>
    ''' Blocks typing in the stop-bit combo.
    ''' </summary>
    Private Sub cboStopBits_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) _
        Handles cboStopBits.KeyPress

        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Delete-undo pair for the protocol combo.
    ''' </summary>
    Private Sub cboProtocol_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles cboProtocol.KeyDown

        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboProtocol_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles cboProtocol.KeyUp

        If m_flgPressDel Then cboProtocol.Text = m_sPreCboText
    End Sub

    ''' <summary>
    ''' Blocks typing in the protocol combo.
    ''' </summary>
    Private Sub cboProtocol_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) _
        Handles cboProtocol.KeyPress

        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Restarts polling after a cboCode click once the mouse moves over this area. Clearing
    ''' m_flgClick makes this happen once per click, and the TimerSearch.Enabled check stops it from
    ''' resetting a timer that is already running.
    ''' </summary>
    Private Sub picModule_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) _
        Handles picModule.MouseMove

        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    ''' <summary>
    ''' Same one-shot TimerSearch restart as picModule_MouseMove.
    ''' </summary>
    Private Sub TabTypeCode_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) _
        Handles TabTypeCode.MouseMove

        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    ''' <summary>
    ''' Same one-shot TimerSearch restart as picModule_MouseMove.
    ''' </summary>
    Private Sub grpBurnoutSignal_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) _
        Handles grpBurnoutSignal.MouseMove

        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only for controls attached to it with AddHandler; its body
    ''' is the same one-shot restart.
    ''' </summary>
    Private Sub grpAI_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    ''' <summary>
    ''' Also has no Handles clause and restarts TimerSearch the same way for any control attached to
    ''' it.
    ''' </summary>
    Private Sub GridAI_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    ''' <summary>
    ''' Pauses TimerSearch while the input-code list is in use and sets m_flgClick, so the next
    ''' qualifying MouseMove or TextChanged turns polling back on. The other seven cboCode Click
    ''' handlers do the same.
    ''' </summary>
    Private Sub cboCode0_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboCode0.Click

        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    Private Sub cboCode1_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboCode1.Click

        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    Private Sub cboCode2_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboCode2.Click

        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub


    Private Sub cboCode3_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboCode3.Click

        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    Private Sub cboCode4_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboCode4.Click

        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    Private Sub cboCode5_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboCode5.Click

        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    Private Sub cboCode6_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboCode6.Click

        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    Private Sub cboCode7_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboCode7.Click

        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    ''' <summary>
    ''' Moving within the combo itself also resumes polling after its click; the handlers for
    ''' indexes 1 to 7 below do the same.
    ''' </summary>
    Private Sub cboCode0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles cboCode0.MouseMove

        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub cboCode1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles cboCode1.MouseMove

        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub cboCode2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles cboCode2.MouseMove

        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub cboCode3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles cboCode3.MouseMove

        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub cboCode4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles cboCode4.MouseMove

        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub cboCode5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles cboCode5.MouseMove

        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If

    End Sub

    Private Sub cboCode6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles cboCode6.MouseMove

        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub cboCode7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles cboCode7.MouseMove

        If Not TimerSearch.Enabled AndAlso m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    ''' <summary>
    ''' Input codes can only be chosen from the list, because every typed character is discarded
    ''' here and in the handlers for indexes 1 to 7.
    ''' </summary>
    Private Sub cboCode0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles cboCode0.KeyPress

        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles cboCode1.KeyPress

        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles cboCode2.KeyPress

        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles cboCode3.KeyPress

        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles cboCode4.KeyPress

        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles cboCode5.KeyPress

        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles cboCode6.KeyPress

        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboCode7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles cboCode7.KeyPress

        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Once m_flgLoaded is set, a text change only resumes polling after a click. Before that flag
    ''' is set, each non-empty text change calls ChangeGridAIUnit for channel 0, and an empty text
    ''' is skipped.
    ''' </summary>
    Private Sub cboCode0_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboCode0.TextChanged

        If m_flgLoaded Then
            If Not TimerSearch.Enabled AndAlso m_flgClick Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(0)
        End If
    End Sub

    ''' <summary>
    ''' Same as cboCode0_TextChanged, but ChangeGridAIUnit is called for channel 1.
    ''' </summary>
    Private Sub cboCode1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboCode1.TextChanged

        If m_flgLoaded Then
            If Not TimerSearch.Enabled AndAlso m_flgClick Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(1)
        End If
    End Sub

End Class
