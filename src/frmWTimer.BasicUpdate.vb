' Sends the basic timer settings on this form to a device over Modbus, using the RTU or ASCII
' module chosen by f_sProtocol and addressing station f_iStation. UpdateBasic writes, in order,
' the protection and manual-control registers, two weekday bitmasks, and then twenty 8-register
' schedule slots for each of two grids. After each write it checks g_strErrMessage and moves
' ProgressBar1 forward by one. Unless m_isAdvanced is set, ClearSchedules first fills the same 40
' slots with the all-F empty pattern. A failed write stops the sequence with False, and nothing
' already written is undone.
Option Explicit On



Partial Public Class frmWTimer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One-shot flag checked by UpdateBasic: when True, the schedule clear is skipped for that one
    ''' update and the flag is reset to False.
    ''' </summary>
    Dim m_isAdvanced As Boolean


#Region "Update from Basic"
    ''' <summary>
    ''' Returns True only if every write reports "OK"; on the first failure it resets the progress
    ''' bar and returns False, leaving earlier registers already changed on the device.
    ''' </summary>
    Private Function UpdateBasic() As Boolean
        Dim i As Integer
        Dim iOneComplete As Integer = 0
        Dim iAllProcedures As Integer = 45
        Dim strInput As String
        Dim iValue As Integer
        Dim strOnTime As String
        Dim strOffTime As String
        Dim strHour As String
        Dim strMinute As String
        Dim strOnHour As String
        Dim strOnMinute As String
        Dim strOffHour As String
        Dim strOffMinute As String
        Dim strReturn As String

        ' Each successful write advances the bar by one from zero, so the bar shows how many
        ' writes have gone through.
        Me.ProgressBar1.Maximum = iAllProcedures

        'Clear Manual Control/Protection appropriately
        strInput = "0000"
        ' Builds four 4-hex-digit registers: a leading 0000, protection (0000 off, 0001 on), then
        ' each manual control (0000 Auto, 0001 Off, 0002 On); e.g. protection on, control 1 On,
        ' control 2 Auto gives "0000000100020000".
        If Me.optProtectionOff.Checked = True Then
            strInput += "0000"
        ElseIf optProtectionOn.Checked = True Then
            strInput += "0001"
        End If

        If Me.cboManualControl1.Text = "Auto" Then
            strInput += "0000"
        ElseIf Me.cboManualControl1.Text = "Off" Then
            strInput += "0001"
        ElseIf Me.cboManualControl1.Text = "On" Then
            strInput += "0002"
        End If

        If Me.cboManualControl2.Text = "Auto" Then
            strInput += "0000"
        ElseIf Me.cboManualControl2.Text = "Off" Then
            strInput += "0001"
        ElseIf Me.cboManualControl2.Text = "On" Then
            strInput += "0002"
        End If

        If f_sProtocol = "RTU" Then
            ' Function 10H writes the 16 hex digits as four registers starting at 259.
            strReturn = modModbusRTU.Modbus10H_RTU(f_iStation, 259, 4, strInput)
        ElseIf f_sProtocol = "ASCII" Then
            strReturn = modModbusASCII.Modbus10H_ASCII(f_iStation, 259, 4, strInput)
        End If

        ' Success is judged only by the shared g_strErrMessage being "OK" after the call, the same
        ' check used after every write below.
        If g_strErrMessage = "OK" Then
            iOneComplete += 1
            Me.ProgressBar1.Value = iOneComplete
        Else
            Me.ProgressBar1.Value = 0
            Return False
        End If

        'Clear Zones appropriately
        iValue = 0
        ' Packs the first set of day checkboxes into a 7-bit mask, Saturday in bit 0 up to Sunday
        ' in bit 6; e.g. Mon, Wed and Fri checked gives 32 + 8 + 2 = 42.
        If chkSat1.Checked = True Then
            iValue = iValue + 1
        End If
        If chkFri1.Checked = True Then
            iValue = iValue + 2
        End If
        If chkThu1.Checked = True Then
            iValue = iValue + 4
        End If
        If chkWed1.Checked = True Then
            iValue = iValue + 8
        End If
        If chkTue1.Checked = True Then
            iValue = iValue + 16
        End If
        If chkMon1.Checked = True Then
            iValue = iValue + 32
        End If
        If chkSun1.Checked = True Then
            iValue = iValue + 64
        End If
        ' The mask goes out as a decimal string through the single-register function 06H to
        ' register 269.
        strInput = CStr(iValue)

        If f_sProtocol = "RTU" Then
            strReturn = modModbusRTU.Modbus06H_RTU(f_iStation, 269, strInput, False)
        ElseIf f_sProtocol = "ASCII" Then
            strReturn = modModbusASCII.Modbus06H_ASCII(f_iStation, 269, strInput, False)
        End If

        If g_strErrMessage = "OK" Then
            iOneComplete += 1
            Me.ProgressBar1.Value = iOneComplete
        Else
            Me.ProgressBar1.Value = 0
            Return False
        End If

        ' Same bit layout for the second set of day checkboxes, written to register 270.
        iValue = 0
        If chkSat2.Checked = True Then
            iValue = iValue + 1
        End If
        If chkFri2.Checked = True Then
            iValue = iValue + 2
        End If
        If chkThu2.Checked = True Then
            iValue = iValue + 4
        End If
        If chkWed2.Checked = True Then
            iValue = iValue + 8
        End If
        If chkTue2.Checked = True Then
            iValue = iValue + 16
        End If
        If chkMon2.Checked = True Then
            iValue = iValue + 32
        End If
        If chkSun2.Checked = True Then
            iValue = iValue + 64
        End If
        strInput = CStr(iValue)

        If f_sProtocol = "RTU" Then
            strReturn = modModbusRTU.Modbus06H_RTU(f_iStation, 270, strInput, False)
        ElseIf f_sProtocol = "ASCII" Then
            strReturn = modModbusASCII.Modbus06H_ASCII(f_iStation, 270, strInput, False)
        End If

        If g_strErrMessage = "OK" Then
            iOneComplete += 1
            Me.ProgressBar1.Value = iOneComplete
        Else
            Me.ProgressBar1.Value = 0
            Return False
        End If

        ' Without the flag, all schedule slots are blanked before the grids are written, so a
        ' failed clear aborts the update before any slot data is sent.
        If m_isAdvanced = True Then
            m_isAdvanced = False
        ElseIf ClearSchedules() = False Then
            Return False
        End If

#Region "Basic One"
        ' First grid fills 20 slots at 384, 392, … 536; each slot is 8 registers, i.e. 32 hex
        ' digits in strInput.
        Dim iSlotAddr As Integer = 384
        For i = 0 To 19
            If i > 0 Then
                iSlotAddr += 8
            End If
            strInput = ""
            ' Timer slot: type 0000, the first and last two characters of column 2, the first and
            ' last two characters of column 3, then 20 F digits to fill 32.
            If GridBasic1.Rows(i).Cells(1).Value = "Timer" Then
                strOnTime = Strings.Left(CStr(GridBasic1.Rows(i).Cells(2).Value), 2)
                strOffTime = Strings.Right(CStr(GridBasic1.Rows(i).Cells(2).Value), 2)
                ' Each two-character decimal field becomes exactly two hex digits; e.g. "1230"
                ' yields "12" → "0C" and "30" → "1E". Values above 255 would lose their high
                ' digits.
                strOnTime = Strings.Right("0" + Hex(strOnTime), 2)
                strOffTime = Strings.Right("0" + Hex(strOffTime), 2)
                strOnHour = Strings.Left(CStr(GridBasic1.Rows(i).Cells(3).Value), 2)
                strOnMinute = Strings.Right(CStr(GridBasic1.Rows(i).Cells(3).Value), 2)
                strOnHour = Strings.Right("0" + Hex(strOnHour), 2)
                strOnMinute = Strings.Right("0" + Hex(strOnMinute), 2)
                strInput = "0000" + strOnTime + strOffTime
                strInput = strInput + strOnHour + strOnMinute
                strInput = strInput + "FFFFFFFFFFFFFFFFFFFF"
            ElseIf GridBasic1.Rows(i).Cells(1).Value = "Cycle" Then
                strOnTime = Strings.Left(CStr(GridBasic1.Rows(i).Cells(4).Value), 2)
                strOffTime = Strings.Right(CStr(GridBasic1.Rows(i).Cells(4).Value), 2)
                strOnTime = Strings.Right("0" + Hex(strOnTime), 2)
                strOffTime = Strings.Right("0" + Hex(strOffTime), 2)
                strInput = "0001" + strOnTime + strOffTime
                strOnHour = Strings.Left(CStr(GridBasic1.Rows(i).Cells(5).Value), 2)
                strOnMinute = Strings.Right(CStr(GridBasic1.Rows(i).Cells(5).Value), 2)
                strOnHour = Strings.Right("0" + Hex(strOnHour), 2)
                strOnMinute = Strings.Right("0" + Hex(strOnMinute), 2)
                strInput = strInput + strOnHour + strOnMinute
                strOffHour = Strings.Left(CStr(GridBasic1.Rows(i).Cells(6).Value), 2)
                strOffMinute = Strings.Right(CStr(GridBasic1.Rows(i).Cells(6).Value), 2)
                strOffHour = Strings.Right("0" + Hex(strOffHour), 2)
                strOffMinute = Strings.Right("0" + Hex(strOffMinute), 2)
                strInput = strInput + strOffHour + strOffMinute
                strHour = Strings.Left(CStr(GridBasic1.Rows(i).Cells(7).Value), 2)
                strMinute = Strings.Right(CStr(GridBasic1.Rows(i).Cells(7).Value), 2)
                strHour = Strings.Right("0" + Hex(strHour), 2)
                strMinute = Strings.Right("0" + Hex(strMinute), 2)
                strInput = strInput + strHour + strMinute + "FFFFFFFFFFFF"
            Else
                ' Any other value in column 1 writes the all-F pattern, the same one
                ' ClearSchedules uses for an empty slot.
                strInput = "FFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFF"
            End If
            'Send the Schedule
            If f_sProtocol = "RTU" Then
                ' The whole slot goes out in one function 10H write of 8 registers at the slot's
                ' address.
                strReturn = modModbusRTU.Modbus10H_RTU(f_iStation, iSlotAddr, 8, strInput)
            ElseIf f_sProtocol = "ASCII" Then
                strReturn = modModbusASCII.Modbus10H_ASCII(f_iStation, iSlotAddr, 8, strInput)
            End If

            ' A failure here stops at the current row, so the rows before it are on the device and
            ' the rows after it are not.
            If g_strErrMessage = "OK" Then
                iOneComplete += 1
                Me.ProgressBar1.Value = iOneComplete
            Else
                Me.ProgressBar1.Value = 0
                Return False
            End If

        Next i
#End Region

#Region "Basic Two"
        ' Second grid uses the 20 slots directly after the first block, from 544 to 696, with the
        ' same row layout.
        iSlotAddr = 544
        For i = 0 To 19
            If i > 0 Then
                iSlotAddr += 8
            End If
            strInput = ""
            ' Same columns and encoding as the first grid, so any layout change must be made in
            ' both loops.
            If GridBasic2.Rows(i).Cells(1).Value = "Timer" Then
                strOnTime = Strings.Left(CStr(GridBasic2.Rows(i).Cells(2).Value), 2)
                strOffTime = Strings.Right(CStr(GridBasic2.Rows(i).Cells(2).Value), 2)
                strOnTime = Strings.Right("0" + Hex(strOnTime), 2)
                strOffTime = Strings.Right("0" + Hex(strOffTime), 2)
                strOnHour = Strings.Left(CStr(GridBasic2.Rows(i).Cells(3).Value), 2)
                strOnMinute = Strings.Right(CStr(GridBasic2.Rows(i).Cells(3).Value), 2)
                strOnHour = Strings.Right("0" + Hex(strOnHour), 2)
                strOnMinute = Strings.Right("0" + Hex(strOnMinute), 2)
                strInput = "0000" + strOnTime + strOffTime
                strInput = strInput + strOnHour + strOnMinute
                strInput = strInput + "FFFFFFFFFFFFFFFFFFFF"
            ElseIf GridBasic2.Rows(i).Cells(1).Value = "Cycle" Then
                strOnTime = Strings.Left(CStr(GridBasic2.Rows(i).Cells(4).Value), 2)
                strOffTime = Strings.Right(CStr(GridBasic2.Rows(i).Cells(4).Value), 2)
                strOnTime = Strings.Right("0" + Hex(strOnTime), 2)
                strOffTime = Strings.Right("0" + Hex(strOffTime), 2)
                strInput = "0001" + strOnTime + strOffTime
                strOnHour = Strings.Left(CStr(GridBasic2.Rows(i).Cells(5).Value), 2)
                strOnMinute = Strings.Right(CStr(GridBasic2.Rows(i).Cells(5).Value), 2)
                strOnHour = Strings.Right("0" + Hex(strOnHour), 2)
                strOnMinute = Strings.Right("0" + Hex(strOnMinute), 2)
                strInput = strInput + strOnHour + strOnMinute
                strOffHour = Strings.Left(CStr(GridBasic2.Rows(i).Cells(6).Value), 2)
                strOffMinute = Strings.Right(CStr(GridBasic2.Rows(i).Cells(6).Value), 2)
                strOffHour = Strings.Right("0" + Hex(strOffHour), 2)
                strOffMinute = Strings.Right("0" + Hex(strOffMinute), 2)
                strInput = strInput + strOffHour + strOffMinute
                strHour = Strings.Left(CStr(GridBasic2.Rows(i).Cells(7).Value), 2)
                strMinute = Strings.Right(CStr(GridBasic2.Rows(i).Cells(7).Value), 2)
                strHour = Strings.Right("0" + Hex(strHour), 2)
                strMinute = Strings.Right("0" + Hex(strMinute), 2)
                ' Four header fields plus four time pairs take 20 digits; the 12 F digits bring
                ' the slot to 32.
                strInput = strInput + strHour + strMinute + "FFFFFFFFFFFF"
            Else
                strInput = "FFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFF"
            End If
            'Send the Schedule
            If f_sProtocol = "RTU" Then
                strReturn = modModbusRTU.Modbus10H_RTU(f_iStation, iSlotAddr, 8, strInput)
            ElseIf f_sProtocol = "ASCII" Then
                strReturn = modModbusASCII.Modbus10H_ASCII(f_iStation, iSlotAddr, 8, strInput)
            End If

            ' Same abort rule as the first grid; rows already sent stay written.
            If g_strErrMessage = "OK" Then
                iOneComplete += 1
                Me.ProgressBar1.Value = iOneComplete
            Else
                Me.ProgressBar1.Value = 0
                Return False
            End If

        Next i
#End Region

        ' On success the bar goes back to zero rather than staying full.
        Me.ProgressBar1.Value = 0
        Return True
    End Function
#End Region

#Region "Clear All Schedules"

    ''' <summary>
    ''' Overwrites all 40 slots (384–536 and 544–696) with the empty pattern, stopping at the first
    ''' write whose g_strErrMessage is not "OK"; it does not touch the progress bar.
    ''' </summary>
    Private Function ClearSchedules() As Boolean
        Dim iSlotAddr As Integer = 384
        Dim iValue As Integer = 0
        Dim strInput As String
        Dim strReturn As String
        'First, clear out all schedules
        strInput = "FFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFF"
        ' iValue is only the loop counter here; the address moves by 8 from the second pass
        ' onward.
        For iValue = 0 To 19
            If iValue > 0 Then
                iSlotAddr += 8
            End If

            If f_sProtocol = "RTU" Then
                strReturn = modModbusRTU.Modbus10H_RTU(f_iStation, iSlotAddr, 8, strInput)
            ElseIf f_sProtocol = "ASCII" Then
                strReturn = modModbusASCII.Modbus10H_ASCII(f_iStation, iSlotAddr, 8, strInput)
            End If

            ' Only the failure branch acts; on failure the remaining slots keep their old
            ' contents.
            If g_strErrMessage = "OK" Then
            Else
                Return False
            End If

        Next iValue


        ' Second block restarts at 544 and follows the same rules as the first.
        iSlotAddr = 544
        For iValue = 0 To 19
            If iValue > 0 Then
                iSlotAddr += 8
            End If

            If f_sProtocol = "RTU" Then
                strReturn = modModbusRTU.Modbus10H_RTU(f_iStation, iSlotAddr, 8, strInput)
            ElseIf f_sProtocol = "ASCII" Then
                strReturn = modModbusASCII.Modbus10H_ASCII(f_iStation, iSlotAddr, 8, strInput)
            End If

            If g_strErrMessage = "OK" Then
            Else
                Return False
            End If

        Next iValue
        ' Reached only after all 40 writes report "OK".
        Return True
    End Function
#End Region


End Class
