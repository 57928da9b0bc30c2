' Polls a serial device for controller readings, shows them on the form, and prepares a record of
' them for the Analog database. Each read is a register request, sent by RTU or ASCII depending on
' f_sProtocol, and the reply string is cut into 4-character fields that are decoded as numbers.
' PollingController and DisplayOtherValues poll only while their tab is selected, except that
' PollingController also polls whenever m_flgWriteToDB is set. PollingController calls
' GetRealTrendValue to refresh the AQ/AI fields it places in the record. Once m_flgPollingErr is
' set, later requests in these methods are skipped and zero-filled fallback strings are used.
Imports System.Data.OleDb

Partial Public Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    'Analog Value

    'System Value

    Private Sub PollingController(ByVal sDate As String, ByVal sTime As String)
        Dim iCounter As Integer
        Dim sValue As String
        Dim sReg0, sReg1, sReg2, sReg3, sReg4, sReg5 As String
        Dim sSplit() As String
        Dim CurrentTime As Date
        Dim lngCurrentTime As Long

        ' When no database logging is active, the poll runs only while the Controller tab and its
        ' System Info sub-tab are both visible. With logging on, it runs regardless of which tab
        ' is shown.
        If m_flgWriteToDB = False Then
            If Not SSTabMain.SelectedTab.Name = "TabController" Then
                Exit Sub
            ElseIf Not SSTabController.SelectedTab.Name = "TabSystemInfo" Then
                Exit Sub
            End If
        End If

        sValue = ""
        ' The pause is twice Delay(f_iBaudRate), so the gap before each request depends on the
        ' baud rate.
        System.Threading.Thread.Sleep(Delay(f_iBaudRate) * 2)

        If m_flgPollingErr = True Then
        Else
            If f_sProtocol = "RTU" Then
                sValue = Modbus03H_RTU(f_iStation, 222, 3, False)
            ElseIf f_sProtocol = "ASCII" Then
                sValue = Modbus03H_ASCII(f_iStation, 222, 3, False)
            End If

            ' A disconnected port is detected by comparing the shared error text with "COM<port> "
            ' plus the disconnect message. The method then leaves at once, without zeroing the
            ' fields and without setting m_flgPollingErr.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                USBIsDisconnected()
                Me.Cursor = Cursors.Default
                Exit Sub
            ElseIf g_strErrMessage <> "OK" OrElse sValue = "" Then
            Else
                GoTo Next1
            End If
        End If

        ' Failure path. It marks the error, records the state as "Disconnected", and zeroes every
        ' numeric value the record carries. It also sets m_flgReadSerialNum so that the serial
        ' number is read again on the next successful poll.
        m_flgPollingErr = True

        m_sConnect = "Disconnected"
        m_iInterTemp = 0
        m_iHistMinTemp = 0
        m_iHistMaxTemp = 0

        'Analog Value
        m_iAQ0 = 0
        m_iAQ1 = 0

        m_iAI0 = 0
        m_iAI1 = 0
        m_iAI2 = 0
        m_iAI3 = 0
        m_iAI4 = 0
        m_iAI5 = 0
        m_iAI6 = 0
        m_iAI7 = 0
        m_flgReadSerialNum = True
        GoTo Next2

Next1:
        iCounter = -1

        ' The serial number is requested only when flagged: on first use, or after a failed poll.
        ' Each of the six 4-character fields is appended, giving a 24-character m_sSNum.
        If m_flgReadSerialNum = True Then
            System.Threading.Thread.Sleep(Delay(f_iBaudRate) * 2)
            If f_sProtocol = "RTU" Then
                sValue = Modbus03H_RTU(f_iStation, 216, 6, False)
            ElseIf f_sProtocol = "ASCII" Then
                sValue = Modbus03H_ASCII(f_iStation, 216, 6, False)
            End If

            sReg0 = Mid(sValue, 1, 4)
            sReg1 = Mid(sValue, 5, 4)
            sReg2 = Mid(sValue, 9, 4)
            sReg3 = Mid(sValue, 13, 4)
            sReg4 = Mid(sValue, 17, 4)
            sReg5 = Mid(sValue, 21, 4)
            m_sSNum = sReg0 & sReg1 & sReg2 & sReg3 & sReg4 & sReg5
            lblSerialNumber.Text = m_sSNum
            m_flgReadSerialNum = False
        End If

        ' The first three 4-character fields of the latest reply go through GetSignedNumber to
        ' become temperatures. For example, fields 1–4, 5–8 and 9–12 fill the internal, historic
        ' minimum and historic maximum values.
        sReg0 = Mid(sValue, 1, 4)
        lblInterTemp.Text = GetSignedNumber(sReg0) & " °C"
        m_iInterTemp = GetSignedNumber(sReg0)

        sReg0 = Mid(sValue, 5, 4)
        lblHistMinTemp.Text = GetSignedNumber(sReg0) & " °C"
        m_iHistMinTemp = GetSignedNumber(sReg0)

        sReg0 = Mid(sValue, 9, 4)
        lblHistMaxTemp.Text = GetSignedNumber(sReg0) & " °C"
        m_iHistMaxTemp = GetSignedNumber(sReg0)

Next2:
        ' Everything below builds a database record, so it is skipped when logging is off.
        If m_flgWriteToDB = False Then Exit Sub

        If m_flgResetWriting = False Then
            CurrentTime = Now
            ' Ticks divided by TicksPerMillisecond gives milliseconds, and dividing by 1000 gives
            ' seconds. Each result is stored back in a Long and so becomes a whole number; for
            ' example, 10,000,000 ticks becomes 1000 ms and then 1 s.
            lngCurrentTime = CurrentTime.Ticks / TimeSpan.TicksPerMillisecond
            lngCurrentTime = lngCurrentTime / 1000

            ' Throttles records to one per m_iIntervalSecond. For example, with the last write at
            ' 1000 s, now at 1004 s and an interval of 5, 4 < 5 and the method exits. Setting
            ' m_flgResetWriting bypasses this check.
            If lngCurrentTime - m_lngLastWrite < m_iIntervalSecond Then
                Exit Sub
            End If
        End If

        ' Refreshes m_iAQ0/1 and m_iAI0–7 before they are bound into the record.
        Call GetRealTrendValue()

        m_sSql = "Insert Into Main Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

        m_Command = New OleDbCommand(m_sSql, g_cnAnalog)
        ' OleDb binds "?" placeholders by position, so the 23 values must stay in the table's
        ' column order. Prefixing with "" turns a Nothing string into an empty string.
        For Each oValue As Object In New Object() {"" & sDate, "" & sTime, CStr(g_iCOMPort), _
            "" & m_sFirmware, "" & m_sSNum, CStr(f_iStation), "" & f_sModuleType, _
            "" & m_sConnect, f_iBaudRate & "," & f_sSettings, "" & f_sProtocol, _
            m_iInterTemp, m_iHistMinTemp, m_iHistMaxTemp, m_iAQ0, _
            m_iAQ1, m_iAI0, m_iAI1, m_iAI2, m_iAI3, m_iAI4, _
            m_iAI5, m_iAI6, m_iAI7}
            m_Command.Parameters.AddWithValue("?", oValue)
        Next

    End Sub

    ''' <summary>
    ''' Fills four grids from four consecutive register blocks. For each block, a failure
    ''' substitutes enough zero characters for 8 rows, so the row loops still parse "0000" fields.
    ''' </summary>
    Private Sub DisplayOtherValues()
        Dim Idx As Integer
        Dim iStartAddre As Integer
        Dim iDataLen As Integer
        Dim iNo As Integer
        Dim iRow As Integer
        Dim sValue As String
        Dim sReg0, sReg1, sReg2, sReg3 As String
        Dim dblVal As Double
        Dim ul64Value As UInt64

        If Not SSTabMain.SelectedTab.Name = "TabController" Then
            Exit Sub
        ElseIf Not SSTabController.SelectedTab.Name = "TabOtherValue" Then
            Exit Sub
        End If

        iStartAddre = &H198

        'DI 0~7 (DI0~7)
        sValue = ""
        ' Module type "1010" has 8 channels and every other type has 7. Idx sets both the register
        ' counts and the grid row counts below.
        If f_sModuleType = "1010" Then
            iDataLen = 8
            Idx = 8
        Else
            iDataLen = 7
            Idx = 7
        End If

        If m_flgPollingErr = True Then
        Else
            If f_sProtocol = "RTU" Then
                sValue = Modbus03H_RTU(f_iStation, iStartAddre, Idx, False)
            ElseIf f_sProtocol = "ASCII" Then
                sValue = Modbus03H_ASCII(f_iStation, iStartAddre, Idx, False)
            End If

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                USBIsDisconnected()
                Me.Cursor = Cursors.Default
                Exit Sub
            ElseIf g_strErrMessage <> "OK" OrElse sValue = "" Then
            Else
                GoTo Next1
            End If
        End If

        m_flgPollingErr = True
        ' 32 zeros make 8 fields of 4 characters, one per possible row.
        For iCounter As Integer = 1 To 32
            sValue = sValue & "0"
        Next iCounter

Next1:
        DataGridView1.RowCount = Idx
        iRow = -1
        For iCounter As Integer = 1 To Idx
            ' Row n takes characters (n-1)*4+1 to (n-1)*4+4. For example, row 3 reads characters
            ' 9–12.
            sReg0 = Mid(sValue, (iCounter - 1) * 4 + 1, 4)
            iRow = iRow + 1
            With DataGridView1
                iNo = iCounter - 1
                .Rows(iRow).Cells(0).Value = "DI" & iNo
                .Rows(iRow).Cells(1).Value = GetHexValue(sReg0)
                .Rows(iRow).Cells(1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
        Next

        'DI 0~7 (CI0~7)
        iStartAddre = &H1A8
        ' Each value in this block spans two registers, so twice as many are requested.
        iDataLen = Idx * 2
        sValue = ""

        If m_flgPollingErr = True Then
        Else
            If f_sProtocol = "RTU" Then
                sValue = Modbus03H_RTU(f_iStation, iStartAddre, iDataLen, False)
            ElseIf f_sProtocol = "ASCII" Then
                sValue = Modbus03H_ASCII(f_iStation, iStartAddre, iDataLen, False)
            End If

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                USBIsDisconnected()
                Me.Cursor = Cursors.Default
                Exit Sub
            ElseIf g_strErrMessage <> "OK" OrElse sValue = "" Then
            Else
                GoTo Next2
            End If
        End If
        m_flgPollingErr = True
        For iCounter As Integer = 1 To 64
            sValue = sValue & "0"
        Next
Next2:
        DataGridView2.RowCount = Idx
        iRow = -1
        For iCounter As Integer = 1 To Idx
            sReg0 = Mid(sValue, (iCounter - 1) * 8 + 1, 8)
            sReg1 = Mid(sReg0, 1, 4)
            sReg2 = Mid(sReg0, 5, 4)

            ' The first register is the low word. For example, "0001" and "0002" give 1 + 2*65536
            ' = 131073.
            dblVal = GetHexValue(sReg1) + GetHexValue(sReg2) * &H10000

            iRow = iRow + 1
            With DataGridView2
                iNo = iCounter - 1
                .Rows(iRow).Cells(0).Value = "DI" & iNo
                .Rows(iRow).Cells(1).Value = dblVal
                .Rows(iRow).Cells(1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
        Next

        'CIX
        iStartAddre = &H1C8
        ' Four registers per channel form a 64-bit count, and 128 zeros cover 8 channels of 16
        ' characters each.
        iDataLen = Idx * 4
        sValue = ""

        If m_flgPollingErr = True Then
        Else
            If f_sProtocol = "RTU" Then
                sValue = Modbus03H_RTU(f_iStation, iStartAddre, iDataLen, False)
            ElseIf f_sProtocol = "ASCII" Then
                sValue = Modbus03H_ASCII(f_iStation, iStartAddre, iDataLen, False)
            End If

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                USBIsDisconnected()
                Me.Cursor = Cursors.Default
                Exit Sub
            ElseIf g_strErrMessage <> "OK" OrElse sValue = "" Then
            Else
                GoTo Next3
            End If
        End If
        m_flgPollingErr = True
        For iCounter As Integer = 1 To 128
            sValue = sValue & "0"
        Next


Next3:
        DataGridView3.RowCount = Idx
        iRow = -1
        For iCounter As Integer = 1 To Idx
            sReg0 = Mid(sValue, (iCounter - 1) * 16 + 1, 16)
            sReg1 = Mid(sReg0, 1, 4)
            sReg2 = Mid(sReg0, 5, 4)
            sReg3 = Mid(sReg0, 9, 4)
            Dim sReg4 As String = Mid(sReg0, 13, 4)

            ' Words are combined low first, with each word weighted by a further 65536. For
            ' example, 0001,0000,0000,0001 gives 1 + 2^48 = 281474976710657.
            ul64Value = GetHexValue(sReg1)
            ul64Value = ul64Value + GetHexValue(sReg2) * &H10000
            ul64Value = ul64Value + GetHexValue(sReg3) * &H100000000
            ul64Value = ul64Value + GetHexValue(sReg4) * &H1000000000000

            iRow = iRow + 1
            With DataGridView3
                iNo = iCounter - 1
                .Rows(iRow).Cells(0).Value = "DI" & iNo
                .Rows(iRow).Cells(1).Value = ul64Value
                .Rows(iRow).Cells(1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
        Next

        iStartAddre = &H208
        sValue = ""
        If m_flgPollingErr = True Then
        Else
            If f_sProtocol = "RTU" Then
                sValue = Modbus03H_RTU(f_iStation, iStartAddre, Idx, False)
            ElseIf f_sProtocol = "ASCII" Then
                sValue = Modbus03H_ASCII(f_iStation, iStartAddre, Idx, False)
            End If

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                USBIsDisconnected()
                Me.Cursor = Cursors.Default
                Exit Sub
            ElseIf g_strErrMessage <> "OK" OrElse sValue = "" Then
            Else
                GoTo Next4
            End If
        End If
        m_flgPollingErr = True
        For iCounter As Integer = 1 To 32
            sValue = sValue & "0"
        Next
Next4:

        DataGridView4.RowCount = Idx
        iRow = -1
        For iCounter As Integer = 1 To Idx
            sReg0 = Mid(sValue, (iCounter - 1) * 4 + 1, 4)
            iRow = iRow + 1
            With DataGridView4
                iNo = iCounter - 1
                .Rows(iRow).Cells(0).Value = "AI" & iNo
                .Rows(iRow).Cells(1).Value = GetHexValue(sReg0)
                .Rows(iRow).Cells(1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
        Next iCounter

    End Sub

    ''' <summary>
    ''' Reads the two AQ values and eight AI values. It writes them to the lblValRight labels when
    ''' m_flgMainSwitchOnOff is set, and to the m_i fields when m_flgWriteToDB is set. Unlike the
    ''' other pollers, it has no disconnect check: any failure simply falls back to zeros.
    ''' </summary>
    Private Sub GetRealTrendValue()
        Dim sTmp, sValue As String
        Dim iCount As Integer

        ' With neither display nor logging active, the values would have nowhere to go.
        If m_flgWriteToDB = False AndAlso m_flgMainSwitchOnOff = False Then Exit Sub

        sValue = ""
        If m_flgPollingErr = True Then
        Else
            If f_sProtocol = "RTU" Then
                sValue = Modbus03H_RTU(f_iStation, 16, 2, False)
            ElseIf f_sProtocol = "ASCII" Then
                sValue = Modbus03H_ASCII(f_iStation, 16, 2, False)
            End If

            If g_strErrMessage = "OK" AndAlso sValue <> "" Then
                GoTo Next1
            End If

        End If
        m_flgPollingErr = True
        ' Eight zeros supply the two 4-character AQ fields.
        sValue = "00000000"

Next1:
        sTmp = Mid(sValue, 1, 4)
        ' Fields are parsed as hexadecimal through Val with an "&H" prefix. The AQ values go to
        ' labels 1 and 2, and the AI values to labels 3 through 10.
        If m_flgMainSwitchOnOff = True Then lblValRight(1).Text = Val("&H" & sTmp)
        If m_flgWriteToDB = True Then m_iAQ0 = Val("&H" & sTmp)

        sTmp = Mid(sValue, 5, 4)
        If m_flgMainSwitchOnOff = True Then lblValRight(2).Text = Val("&H" & sTmp)
        If m_flgWriteToDB = True Then m_iAQ1 = Val("&H" & sTmp)

        If m_flgPollingErr = True Then
        Else
            If f_sProtocol = "RTU" Then
                sValue = Modbus03H_RTU(f_iStation, 0, 8, False)
            ElseIf f_sProtocol = "ASCII" Then
                sValue = Modbus03H_ASCII(f_iStation, 0, 8, False)
            End If

            If g_strErrMessage = "OK" AndAlso sValue <> "" Then
                GoTo Next2
            End If
        End If
        m_flgPollingErr = True

        sValue = ""
        ' 64 zeros are more than the 32 characters read below, so every Mid call finds a "0000"
        ' field.
        For iCount = 1 To 8
            sValue = sValue & "00000000"
        Next

Next2:

        sTmp = Mid(sValue, 1, 4)
        If m_flgMainSwitchOnOff = True Then lblValRight(3).Text = Val("&H" & sTmp)
        If m_flgWriteToDB = True Then m_iAI0 = Val("&H" & sTmp)

        sTmp = Mid(sValue, 5, 4)
        If m_flgMainSwitchOnOff = True Then lblValRight(4).Text = Val("&H" & sTmp)
        If m_flgWriteToDB = True Then m_iAI1 = Val("&H" & sTmp)

        sTmp = Mid(sValue, 9, 4)
        If m_flgMainSwitchOnOff = True Then lblValRight(5).Text = Val("&H" & sTmp)
        If m_flgWriteToDB = True Then m_iAI2 = Val("&H" & sTmp)

        sTmp = Mid(sValue, 13, 4)
        If m_flgMainSwitchOnOff = True Then lblValRight(6).Text = Val("&H" & sTmp)
        If m_flgWriteToDB = True Then m_iAI3 = Val("&H" & sTmp)

        sTmp = Mid(sValue, 17, 4)
        If m_flgMainSwitchOnOff = True Then lblValRight(7).Text = Val("&H" & sTmp)
        If m_flgWriteToDB = True Then m_iAI4 = Val("&H" & sTmp)

        sTmp = Mid(sValue, 21, 4)
        If m_flgMainSwitchOnOff = True Then lblValRight(8).Text = Val("&H" & sTmp)
        If m_flgWriteToDB = True Then m_iAI5 = Val("&H" & sTmp)

        sTmp = Mid(sValue, 25, 4)
        If m_flgMainSwitchOnOff = True Then lblValRight(9).Text = Val("&H" & sTmp)
        If m_flgWriteToDB = True Then m_iAI6 = Val("&H" & sTmp)

        sTmp = Mid(sValue, 29, 4)
        ' The eighth AI field is shown for both "1010" and "1011". Only "1010" stores it, while
        ' "1011" records 0. Any other module type leaves both the label and m_iAI7 unchanged.
        If f_sModuleType = "1010" Then
            If m_flgMainSwitchOnOff = True Then lblValRight(10).Text = Val("&H" & sTmp)
            If m_flgWriteToDB = True Then m_iAI7 = Val("&H" & sTmp)
        ElseIf f_sModuleType = "1011" Then
            If m_flgMainSwitchOnOff = True Then lblValRight(10).Text = Val("&H" & sTmp)
            If m_flgWriteToDB = True Then m_iAI7 = 0
        End If
    End Sub

End Class
