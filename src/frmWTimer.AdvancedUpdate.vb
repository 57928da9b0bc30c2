' Sends the advanced timer settings on this form to a Modbus device, handles leaving the form, and
' fills one row of a basic schedule grid. UpdateAdvance makes a fixed sequence of register writes
' to station f_iStation, using RTU or ASCII framing as f_sProtocol selects. The order is: the
' protection flag, the block of mode words, the pulse widths when pulse mode is chosen, twenty
' 8-register entries per channel taken from two grids, and finally the two manual control codes.
' After each write it reads g_strErrMessage, advances ProgressBar1 on "OK", and returns False at
' the first other value, so any writes already sent stay on the device. ToolbarExit_Click takes a
' trailing "*" in the form title to mean unsaved changes, and SetBasicGrid fills a grid row from
' the f_s edit fields according to f_sEditAction.
Partial Public Class frmWTimer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every write leaves g_strErrMessage as "OK"; the counter j counts
    ''' successful writes and drives the progress bar. In each option pair (protection, timer/pulse,
    ''' 12/24 hr, DST, switch) one button must be checked, because each pair adds a 4-hex-digit
    ''' register to a string whose length must match the register count passed with the write.
    ''' </summary>
    Private Function UpdateAdvance() As Boolean
        Dim iResult As Integer
        Dim i As Integer
        Dim j As Integer = 0
        Dim sHour As String = ""
        Dim sMin As String = ""
        Dim stime As String
        Dim sTimerStarthr As String
        Dim sTimerStopthr As String
        Dim strValue As String
        Dim iTemp As Integer

        ' These locals shadow the form's grids, so pulse mode can swap in GridAdvPulse1 or
        ' GridAdvPulse2 for this call only, leaving the form's own fields as they were.
        Dim GridAdvTimer1 As DataGridView = Me.GridAdvTimer1
        Dim GridAdvTimer2 As DataGridView = Me.GridAdvTimer2
        Dim sRegisterValue As String

        Dim strModbusReturn As String

        '' Initialize ProgressBar
        ProgressBar1.Maximum = 47
        ' Two registers are written at 3*86+1 = 259: a fixed 0001, then the protection flag, 0000
        ' for off or 0001 for on.
        Dim strAdd As String = "0001"
        If optProtectionOff.Checked = True Then
            strAdd += "0000"
        ElseIf optProtectionOn.Checked = True Then
            strAdd += "0001"
        End If
        ' Both protocol modules take the station, start address, register count and hex data
        ' string in the same order, so the branches differ only in framing.
        If f_sProtocol = "RTU" Then
            strModbusReturn = modModbusRTU.Modbus10H_RTU(f_iStation, 3 * 86 + 1, 2, strAdd)
        ElseIf f_sProtocol = "ASCII" Then
            strModbusReturn = modModbusASCII.Modbus10H_ASCII(f_iStation, 3 * 86 + 1, 2, strAdd)
        End If
        ' g_strErrMessage is read as the outcome of the write just made; any text but "OK" empties
        ' the bar and skips every write that follows.
        If g_strErrMessage = "OK" Then
            j += 1
            ProgressBar1.Value = j
        Else
            ProgressBar1.Value = 0
            Return False
        End If

        '' RA25 - (Change to cycle time)
        If optTimer1.Checked = True Then
            ' Channel 1 mode word: 0000 for timer, 0001 for pulse. Pulse mode also makes the entry
            ' loop below read GridAdvPulse1 instead of GridAdvTimer1.
            strAdd = "0000"
        ElseIf optPulse1.Checked = True Then
            strAdd = "0001"
            GridAdvTimer1 = GridAdvPulse1
        End If
        ' Channel 2 mode word, chosen the same way; pulse mode swaps in GridAdvPulse2 for the
        ' second entry loop.
        If optTimer2.Checked = True Then
            strAdd += "0000"
        ElseIf optPulse2.Checked = True Then
            strAdd += "0001"
            GridAdvTimer2 = GridAdvPulse2
        End If

        If opt12hr.Checked = True Then
            strAdd += "0000"
        ElseIf opt24hr.Checked = True Then
            strAdd += "0001"
        End If

        If optDSTOff.Checked = True Then
            strAdd += "0000"
        ElseIf optDSTOn.Checked = True Then
            strAdd += "0001"
        End If

        ' Global day mask with Sat 1, Fri 2, Thu 4, Wed 8, Tue 16, Mon 32 and Sun 64, sent as four
        ' hex digits; for example Mon and Fri give 34, hex 22, sent as 0022.
        iTemp = 0
        If chkSat.Checked = True Then iTemp += 1
        If chkFri.Checked = True Then iTemp += 2
        If chkThu.Checked = True Then iTemp += 4
        If chkWed.Checked = True Then iTemp += 8
        If chkTue.Checked = True Then iTemp += 16
        If chkMon.Checked = True Then iTemp += 32
        If chkSun.Checked = True Then iTemp += 64
        strAdd += Microsoft.VisualBasic.Right("000" & Hex(iTemp), 4)
        If optSwitch1.Checked = True Then
            strAdd += "0000"
        ElseIf optSwitch2.Checked = True Then
            strAdd += "0001"
        End If

        ' Six registers at 3*93 = 279, making 24 hex digits in this order: channel 1 mode, channel
        ' 2 mode, 12/24 hr, DST, day mask, switch.
        If f_sProtocol = "RTU" Then
            strModbusReturn = modModbusRTU.Modbus10H_RTU(f_iStation, 3 * 93, 6, strAdd)
        ElseIf f_sProtocol = "ASCII" Then
            strModbusReturn = modModbusASCII.Modbus10H_ASCII(f_iStation, 3 * 93, 6, strAdd)
        End If
        If g_strErrMessage = "OK" Then
            j += 1
            ProgressBar1.Value = j
        Else
            ProgressBar1.Value = 0
            Return False
        End If

        ''* PW1 (module min)
        If optPulse1.Checked = True Then
            ' Pulse width for channel 1 at 3*90+1 = 271. The unit sets the high byte, 0 for
            ' seconds or 256 for minutes, and the text box value is added to it; for example 5
            ' minutes gives 256+5 = 261, hex 0105. The text is converted implicitly, so it must
            ' hold a number.
            If optSecond1.Checked = True Then
                iTemp = 0
            ElseIf optMinute1.Checked = True Then
                iTemp = 256
            End If
            iTemp += txtPulseWidth1.Text
            If f_sProtocol = "RTU" Then
                strModbusReturn = modModbusRTU.Modbus06H_RTU(f_iStation, 3 * 90 + 1, CStr(iTemp), False)
            ElseIf f_sProtocol = "ASCII" Then
                strModbusReturn = modModbusASCII.Modbus06H_ASCII(f_iStation, 3 * 90 + 1, CStr(iTemp), False)
            End If
            If g_strErrMessage = "OK" Then
                j += 1
                ProgressBar1.Value = j
            Else
                ProgressBar1.Value = 0
                Return False
            End If

        End If

        ''PW2 (module min)
        If optPulse2.Checked = True Then
            ' Channel 2 pulse width uses the same encoding, one register later at 272.
            If optSecond2.Checked = True Then
                iTemp = 0
            ElseIf optMinute2.Checked = True Then
                iTemp = 256
            End If
            iTemp += txtPulseWidth2.Text
            If f_sProtocol = "RTU" Then
                strModbusReturn = modModbusRTU.Modbus06H_RTU(f_iStation, 3 * 90 + 2, CStr(iTemp), False)
            ElseIf f_sProtocol = "ASCII" Then
                strModbusReturn = modModbusASCII.Modbus06H_ASCII(f_iStation, 3 * 90 + 2, CStr(iTemp), False)
            End If
            If g_strErrMessage = "OK" Then
                j += 1
                ProgressBar1.Value = j
            Else
                ProgressBar1.Value = 0
                Return False
            End If
        End If

        '' Cycle Time - Adress 384
        iResult = 3 * 128

        ' Channel 1 entries: 20 rows of 8 registers each, starting at 3*128 = 384 and stepping by
        ' 8. Row 19 starts at 536 and the block ends at 543, just below the channel 2 block at
        ' 544.
        For i = 0 To 19
            If i > 0 Then iResult += 8
            sRegisterValue = ""

            ' A row with an empty start-time cell is sent as 32 F digits, which sets all eight
            ' registers to FFFF.
            If GridAdvTimer1.Rows(i).Cells(1).Value <> "" Then

                '' (1-sHour.2-sMin,3-AP)
                stime = GridAdvTimer1.Rows(i).Cells(1).Value

                ' In 12-hour mode the text is read by position as hh:mm AM/PM, and PM hours below
                ' 12 get 12 added; for example "07:30 PM" gives hour 19 and minute 30. In 24-hour
                ' mode the first and last two characters are taken.
                If opt12hr.Checked = True Then
                    sHour = Mid(stime, 1, 2)
                    sMin = Mid(stime, 4, 2)
                    strValue = Mid(stime, 7, 2)
                    If strValue = "AM" And sHour = "00" Then
                        sHour = "00"
                    ElseIf strValue = "PM" And sHour = "00" Then
                        sHour = "12"
                    ElseIf strValue = "PM" And Val(sHour) < 12 Then
                        sHour = Val(sHour) + 12
                    End If
                ElseIf opt24hr.Checked = True Then
                    sHour = Microsoft.VisualBasic.Left(stime, 2)
                    sMin = Microsoft.VisualBasic.Right(stime, 2)
                End If
                ' Hex converts the numeric text, and Right("0" & ..., 2) pads each value to one
                ' byte; hour 19 becomes 13 and minute 30 becomes 1E.
                sHour = Microsoft.VisualBasic.Right("0" & Hex(sHour), 2)
                sMin = Microsoft.VisualBasic.Right("0" & Hex(sMin), 2)

                ' Start day mask from cells 2 to 8, weighted 64 down to 1 in the same order as the
                ' global day checkboxes. A row with no day ticked is sent as FF00 rather than
                ' 0000.
                iTemp = 0
                If GridAdvTimer1.Rows(i).Cells(8).Value = True Then
                    iTemp += 1
                End If
                If GridAdvTimer1.Rows(i).Cells(7).Value = True Then
                    iTemp += 2
                End If
                If GridAdvTimer1.Rows(i).Cells(6).Value = True Then
                    iTemp += 4
                End If
                If GridAdvTimer1.Rows(i).Cells(5).Value = True Then
                    iTemp += 8
                End If
                If GridAdvTimer1.Rows(i).Cells(4).Value = True Then
                    iTemp += 16
                End If
                If GridAdvTimer1.Rows(i).Cells(3).Value = True Then
                    iTemp += 32
                End If
                If GridAdvTimer1.Rows(i).Cells(2).Value = True Then
                    iTemp += 64
                End If

                If iTemp = 0 Then
                    sTimerStarthr = "FF00"
                Else
                    sTimerStarthr = Microsoft.VisualBasic.Right("000" & Hex(iTemp), 4)
                End If


                ''** RA25 -- Change to Cycle time
                If optTimer1.Checked = True Then
                    '' Timer option
                    sRegisterValue = "0000" & sHour & sMin & sTimerStarthr
                    ' In timer mode one entry carries both start and stop: 0000, start hh mm,
                    ' start days, then the stop time from cell 9 and the stop days from cells 10
                    ' to 16, encoded the same way.
                    stime = GridAdvTimer1.Rows(i).Cells(9).Value
                    If opt12hr.Checked = True Then
                        sHour = Mid(stime, 1, 2)
                        sMin = Mid(stime, 4, 2)
                        strValue = Mid(stime, 7, 2)
                        If strValue = "AM" And sHour = "00" Then
                            sHour = "00"
                        ElseIf strValue = "PM" And sHour = "00" Then
                            sHour = "12"
                        ElseIf strValue = "PM" And Val(sHour) < 12 Then
                            sHour = Val(sHour) + 12
                        End If
                    ElseIf opt24hr.Checked = True Then
                        sHour = Microsoft.VisualBasic.Left(stime, 2)
                        sMin = Microsoft.VisualBasic.Right(stime, 2)
                    End If

                    ' The stop time converts exactly as the start time does; this overwrites sHour
                    ' and sMin, which is fine because the start values are already in
                    ' sRegisterValue.
                    sHour = Microsoft.VisualBasic.Right("0" & Hex(sHour), 2)
                    sMin = Microsoft.VisualBasic.Right("0" & Hex(sMin), 2)

                    iTemp = 0
                    If GridAdvTimer1.Rows(i).Cells(16).Value = True Then
                        iTemp += 1
                    End If
                    If GridAdvTimer1.Rows(i).Cells(15).Value = True Then
                        iTemp += 2
                    End If
                    If GridAdvTimer1.Rows(i).Cells(14).Value = True Then
                        iTemp += 4
                    End If
                    If GridAdvTimer1.Rows(i).Cells(13).Value = True Then
                        iTemp += 8
                    End If
                    If GridAdvTimer1.Rows(i).Cells(12).Value = True Then
                        iTemp += 16
                    End If
                    If GridAdvTimer1.Rows(i).Cells(11).Value = True Then
                        iTemp += 32
                    End If
                    If GridAdvTimer1.Rows(i).Cells(10).Value = True Then
                        iTemp += 64
                    End If

                    If iTemp = 0 Then
                        sTimerStopthr = "FF00"
                    Else
                        sTimerStopthr = Microsoft.VisualBasic.Right("000" & Hex(iTemp), 4)
                    End If

                    sRegisterValue = sRegisterValue & sHour & sMin & sTimerStopthr

                    ' At this point the entry holds 12 + 8 = 20 hex digits; twelve F digits pad it
                    ' to the 32 digits that the 8-register write needs.
                    sRegisterValue += "FFFFFFFFFFFF"

                ElseIf optPulse1.Checked = True Then
                    '' Pulse mode
                    sRegisterValue = "0001" & sHour & sMin & sTimerStarthr
                    ' Pulse mode sends 0001 with only the start time and start days, and twenty F
                    ' digits pad those 12 digits out to 32.
                    sRegisterValue += "FFFFFFFFFFFFFFFFFFFF"
                End If

            Else
                sRegisterValue = "FFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFF"
            End If

            ' The entry is written even when the row is empty, so a cleared row overwrites
            ' whatever the device held at that address.
            If f_sProtocol = "RTU" Then
                strModbusReturn = modModbusRTU.Modbus10H_RTU(f_iStation, iResult, 8, sRegisterValue)
            ElseIf f_sProtocol = "ASCII" Then
                strModbusReturn = modModbusASCII.Modbus10H_ASCII(f_iStation, iResult, 8, sRegisterValue)
            End If
            If g_strErrMessage = "OK" Then
                j += 1
                ProgressBar1.Value = j
            Else
                ProgressBar1.Value = 0
                Return False
            End If
        Next

        '' AP1
        iResult = 3 * 181 + 1
        ' Channel 2 entries run from 3*181+1 = 544 in 20 rows of 8 registers, ending at 703. Each
        ' entry is built exactly as for channel 1, but from GridAdvTimer2 or GridAdvPulse2 and the
        ' optTimer2/optPulse2 choice.
        For i = 0 To 19
            If i > 0 Then iResult += 8
            sRegisterValue = ""
            ' An empty start-time cell again means the whole entry is sent as FFFF registers.
            If GridAdvTimer2.Rows(i).Cells(1).Value <> "" Then
                stime = GridAdvTimer2.Rows(i).Cells(1).Value
                If opt12hr.Checked = True Then
                    sHour = Mid(stime, 1, 2)
                    sMin = Mid(stime, 4, 2)
                    strValue = Mid(stime, 7, 2)
                    If strValue = "AM" And sHour = "00" Then
                        sHour = "00"
                    ElseIf strValue = "PM" And sHour = "00" Then
                        sHour = "12"
                    ElseIf strValue = "PM" And Val(sHour) < 12 Then
                        sHour = Val(sHour) + 12
                    End If
                ElseIf opt24hr.Checked = True Then
                    sHour = Microsoft.VisualBasic.Left(stime, 2)
                    sMin = Microsoft.VisualBasic.Right(stime, 2)
                End If

                sHour = Microsoft.VisualBasic.Right("0" & Hex(sHour), 2)
                sMin = Microsoft.VisualBasic.Right("0" & Hex(sMin), 2)

                iTemp = 0
                If GridAdvTimer2.Rows(i).Cells(8).Value = True Then
                    iTemp += 1
                End If
                If GridAdvTimer2.Rows(i).Cells(7).Value = True Then
                    iTemp += 2
                End If
                If GridAdvTimer2.Rows(i).Cells(6).Value = True Then
                    iTemp += 4
                End If
                If GridAdvTimer2.Rows(i).Cells(5).Value = True Then
                    iTemp += 8
                End If
                If GridAdvTimer2.Rows(i).Cells(4).Value = True Then
                    iTemp += 16
                End If
                If GridAdvTimer2.Rows(i).Cells(3).Value = True Then
                    iTemp += 32
                End If
                If GridAdvTimer2.Rows(i).Cells(2).Value = True Then
                    iTemp += 64
                End If

                If iTemp = 0 Then
                    sTimerStarthr = "FF00"
                Else
                    sTimerStarthr = Microsoft.VisualBasic.Right("000" & Hex(iTemp), 4)
                End If

                ' As on channel 1, a timer entry also carries the stop time from cell 9 and the
                ' stop days from cells 10 to 16.
                If optTimer2.Checked = True Then
                    '' Timer option
                    sRegisterValue = "0000" & sHour & sMin & sTimerStarthr

                    stime = GridAdvTimer2.Rows(i).Cells(9).Value
                    If opt12hr.Checked = True Then
                        sHour = Mid(stime, 1, 2)
                        sMin = Mid(stime, 4, 2)
                        strValue = Mid(stime, 7, 2)
                        If strValue = "AM" And sHour = "00" Then
                            sHour = "00"
                        ElseIf strValue = "PM" And sHour = "00" Then
                            sHour = "12"
                        ElseIf strValue = "PM" And Val(sHour) < 12 Then
                            sHour = Val(sHour) + 12
                        End If
                    ElseIf opt24hr.Checked = True Then
                        sHour = Microsoft.VisualBasic.Left(stime, 2)
                        sMin = Microsoft.VisualBasic.Right(stime, 2)
                    End If

                    sHour = Microsoft.VisualBasic.Right("0" & Hex(sHour), 2)
                    sMin = Microsoft.VisualBasic.Right("0" & Hex(sMin), 2)

                    iTemp = 0
                    If GridAdvTimer2.Rows(i).Cells(16).Value = True Then
                        iTemp += 1
                    End If
                    If GridAdvTimer2.Rows(i).Cells(15).Value = True Then
                        iTemp += 2
                    End If
                    If GridAdvTimer2.Rows(i).Cells(14).Value = True Then
                        iTemp += 4
                    End If
                    If GridAdvTimer2.Rows(i).Cells(13).Value = True Then
                        iTemp += 8
                    End If
                    If GridAdvTimer2.Rows(i).Cells(12).Value = True Then
                        iTemp += 16
                    End If
                    If GridAdvTimer2.Rows(i).Cells(11).Value = True Then
                        iTemp += 32
                    End If
                    If GridAdvTimer2.Rows(i).Cells(10).Value = True Then
                        iTemp += 64
                    End If

                    If iTemp = 0 Then
                        sTimerStopthr = "FF00"
                    Else
                        sTimerStopthr = Microsoft.VisualBasic.Right("000" & Hex(iTemp), 4)
                    End If

                    sRegisterValue = sRegisterValue & sHour & sMin & sTimerStopthr

                    sRegisterValue += "FFFFFFFFFFFF"

                ElseIf optPulse2.Checked = True Then
                    '' Pulse mode
                    sRegisterValue = "0001" & sHour & sMin & sTimerStarthr
                    ' Pulse entries are padded to 32 digits in the same way as on channel 1.
                    sRegisterValue += "FFFFFFFFFFFFFFFFFFFF"
                End If
            Else
                sRegisterValue = "FFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFF"
            End If

            If f_sProtocol = "RTU" Then
                strModbusReturn = modModbusRTU.Modbus10H_RTU(f_iStation, iResult, 8, sRegisterValue)
            ElseIf f_sProtocol = "ASCII" Then
                strModbusReturn = modModbusASCII.Modbus10H_ASCII(f_iStation, iResult, 8, sRegisterValue)
            End If
            If g_strErrMessage = "OK" Then
                j += 1
                ProgressBar1.Value = j
            Else
                ProgressBar1.Value = 0
                Return False
            End If
        Next

        '' L1
        If cboManualControl1.Text = "Auto" Then
            ' Manual control codes are Auto 0, Off 1, On 2, Off_Return 3 and On_Return 4. Channel
            ' 1 fills the first register and channel 2 is appended as the second; both go to 3*87
            ' = 261. The combo text must match one of these exactly for its register to be added.
            sRegisterValue = "0000"
        ElseIf cboManualControl1.Text = "Off" Then
            sRegisterValue = "0001"
        ElseIf cboManualControl1.Text = "On" Then
            sRegisterValue = "0002"
        ElseIf cboManualControl1.Text = "Off_Return" Then
            sRegisterValue = "0003"
        ElseIf cboManualControl1.Text = "On_Return" Then
            sRegisterValue = "0004"
        End If

        If cboManualControl2.Text = "Auto" Then
            sRegisterValue = sRegisterValue & "0000"
        ElseIf cboManualControl2.Text = "Off" Then
            sRegisterValue = sRegisterValue & "0001"
        ElseIf cboManualControl2.Text = "On" Then
            sRegisterValue = sRegisterValue & "0002"
        ElseIf cboManualControl2.Text = "Off_Return" Then
            sRegisterValue = sRegisterValue & "0003"
        ElseIf cboManualControl2.Text = "On_Return" Then
            sRegisterValue = sRegisterValue & "0004"
        End If

        If f_sProtocol = "RTU" Then
            strModbusReturn = modModbusRTU.Modbus10H_RTU(f_iStation, 3 * 87, 2, sRegisterValue)
        ElseIf f_sProtocol = "ASCII" Then
            strModbusReturn = modModbusASCII.Modbus10H_ASCII(f_iStation, 3 * 87, 2, sRegisterValue)
        End If
        ' This is the last write; success here means every step above has succeeded.
        If g_strErrMessage = "OK" Then
            j += 1
            ProgressBar1.Value = j
        Else
            ProgressBar1.Value = 0
            Return False
        End If

        ' After a full run the bar is reset, so it shows empty until the next update.
        ProgressBar1.Value = 0
        Return True
    End Function


    ''' <summary>
    ''' Closes straight away when the title has no trailing "*"; otherwise it asks for confirmation
    ''' first.
    ''' </summary>
    Private Sub ToolbarExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarExit.Click
        'Unload the form...
        Dim iResponse As Integer

        If Microsoft.VisualBasic.Right(Me.Text, 1) <> "*" Then
            Me.Close()
            Me.Dispose()
        Else
            'Something has changed...prompt the user
            iResponse = MsgBox("The changes you made will be discarded." & Space(6) & vbCrLf & "Are you sure to exit?" & Space(6), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATC")
            ' No leaves the form open with its edits; Yes falls through to the same Close and
            ' Dispose as the unchanged case.
            If iResponse = vbNo Then Exit Sub
            '' User chose Yes.
            Me.Close()
            Me.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Writes the edited schedule into row iSelectedIndex of GridPass and colours cells 0 to 7 with
    ''' the back colour of txtTimer or txtCycle. "Timer" stores the on and off times in cells 2 and
    ''' 3 and blanks cells 4 to 7. "Cycle" blanks cells 2 and 3 and stores start, stop, on-duration
    ''' and off-duration in cells 4 to 7, each as hour:minute from the f_s fields. Any other
    ''' f_sEditAction leaves the row unchanged.
    ''' </summary>
    Private Sub SetBasicGrid(ByRef GridPass As System.Windows.Forms.DataGridView, ByVal iSelectedIndex As Integer, ByRef txtTimer As System.Windows.Forms.TextBox, ByRef txtCycle As System.Windows.Forms.TextBox)
        ' These locals shadow the form's grid fields, so both branches edit only GridPass, and
        ' setting them to Nothing just drops the local reference.
        Dim GridAdvTimer1 As DataGridView
        Dim GridAdvTimer2 As DataGridView

        If f_sEditAction = "Timer" Then
            GridAdvTimer1 = GridPass
            GridAdvTimer1.Rows(iSelectedIndex).Cells(0).Style.BackColor = txtTimer.BackColor
            GridAdvTimer1.Rows(iSelectedIndex).Cells(1).Style.BackColor = txtTimer.BackColor
            ' Cell 1 holds the row type text, which tells which columns of the row are meaningful.
            GridAdvTimer1.Rows(iSelectedIndex).Cells(1).Value = "Timer"
            GridAdvTimer1.Rows(iSelectedIndex).Cells(2).Style.BackColor = txtTimer.BackColor
            GridAdvTimer1.Rows(iSelectedIndex).Cells(2).Value = f_sHourOn & ":" & f_sMinOn
            GridAdvTimer1.Rows(iSelectedIndex).Cells(3).Style.BackColor = txtTimer.BackColor
            GridAdvTimer1.Rows(iSelectedIndex).Cells(3).Value = f_sHourOff & ":" & f_sMinOff
            GridAdvTimer1.Rows(iSelectedIndex).Cells(4).Style.BackColor = txtTimer.BackColor
            GridAdvTimer1.Rows(iSelectedIndex).Cells(4).Value = ""
            GridAdvTimer1.Rows(iSelectedIndex).Cells(5).Style.BackColor = txtTimer.BackColor
            GridAdvTimer1.Rows(iSelectedIndex).Cells(5).Value = ""
            GridAdvTimer1.Rows(iSelectedIndex).Cells(6).Style.BackColor = txtTimer.BackColor
            GridAdvTimer1.Rows(iSelectedIndex).Cells(6).Value = ""
            GridAdvTimer1.Rows(iSelectedIndex).Cells(7).Style.BackColor = txtTimer.BackColor
            GridAdvTimer1.Rows(iSelectedIndex).Cells(7).Value = ""
            GridAdvTimer1 = Nothing
        ElseIf f_sEditAction = "Cycle" Then
            GridAdvTimer2 = GridPass
            GridAdvTimer2.Rows(iSelectedIndex).Cells(0).Style.BackColor = txtCycle.BackColor
            GridAdvTimer2.Rows(iSelectedIndex).Cells(1).Style.BackColor = txtCycle.BackColor
            ' A cycle row blanks the timer columns so that only the cycle values remain in the
            ' row.
            GridAdvTimer2.Rows(iSelectedIndex).Cells(1).Value = "Cycle"
            GridAdvTimer2.Rows(iSelectedIndex).Cells(2).Style.BackColor = txtCycle.BackColor
            GridAdvTimer2.Rows(iSelectedIndex).Cells(2).Value = ""
            GridAdvTimer2.Rows(iSelectedIndex).Cells(3).Style.BackColor = txtCycle.BackColor
            GridAdvTimer2.Rows(iSelectedIndex).Cells(3).Value = ""
            GridAdvTimer2.Rows(iSelectedIndex).Cells(4).Style.BackColor = txtCycle.BackColor
            GridAdvTimer2.Rows(iSelectedIndex).Cells(4).Value = f_sHourStart & ":" & f_sMinStart
            GridAdvTimer2.Rows(iSelectedIndex).Cells(5).Style.BackColor = txtCycle.BackColor
            GridAdvTimer2.Rows(iSelectedIndex).Cells(5).Value = f_sHourStop & ":" & f_sMinStop
            GridAdvTimer2.Rows(iSelectedIndex).Cells(6).Style.BackColor = txtCycle.BackColor
            GridAdvTimer2.Rows(iSelectedIndex).Cells(6).Value = f_sDurationHourOn & ":" & f_sDurationMinOn
            GridAdvTimer2.Rows(iSelectedIndex).Cells(7).Style.BackColor = txtCycle.BackColor
            GridAdvTimer2.Rows(iSelectedIndex).Cells(7).Value = f_sDurationHourOff & ":" & f_sDurationMinOff
            GridAdvTimer2 = Nothing
        End If

    End Sub


End Class
