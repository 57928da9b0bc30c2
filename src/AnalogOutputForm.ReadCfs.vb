' Reads a module's stored analog-output settings over Modbus and shows them on the form, and
' handles one button that runs a read of this kind. ReadCFS issues seven requests in a fixed
' order. Six are function 03 register reads, covering eight-register blocks at &H30, &H620, &H630
' and &H640, four-register blocks at &H650 and &H660, and one register at 176. The seventh is a
' function 01 coil read at &H90, made before the 176 read. Each reply is hex text that is cut into
' fields and written to text boxes or option buttons. All requests share the same globals for
' protocol, station, log tag, error message and stop flag.
Option Strict Off
Option Explicit On
#Region "程式註解"
'=================================================================================================
'Program function:
'   - Set arming and disarming mode (Absolute Value/Difference Value)
'   - Set arming and disarming value
'=================================================================================================
#End Region

Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False on any failed request, and True on a stop request or after all seven reads.
    ''' When flgAlarm is True, a failure also clears the form and shows the error. A failure at any
    ''' step leaves the controls filled by earlier steps unchanged.
    ''' </summary>
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean

        ' Exit Function without an assignment returns the Boolean default, False.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        ' A failure left over from an earlier call blocks every request here.
        If g_strErrMessage <> "OK" Then ReadCFS = False : Exit Function

        Dim strReceived, strStatus As String

        strReceived = ""
        ' Characters 2 to 5 of the group box caption plus a step name form a log tag, which is set
        ' again before each later request.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS2"
        If g_sProtocol = "RTU" Then
            ' If g_sProtocol is neither "RTU" nor "ASCII", strReceived stays "", so the check
            ' below fails and the function returns False.
            strReceived = Modbus03H_RTU(g_iStation, &H30, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            strReceived = Modbus03H_ASCII(g_iStation, &H30, 8, False)
        End If

        ' The stop flag is tested before the reply, so a stop returns True even when the reply is
        ' empty or failed.
        If g_flgStopQuerying Then ReadCFS = True : Exit Function
        ' The Then branch is empty, so only the Else branch acts: it handles a failure and leaves
        ' the function.
        If g_strErrMessage = "OK" And strReceived <> "" Then
        Else
            ' This string is the same one cmdRestorePOAO_Click builds when a port flush fails, so
            ' both paths detect a lost COM port the same way.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If

            If flgAlarm Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ' The function ends before any text box is written, so the values from the last good
            ' read stay on screen.
            ReadCFS = False
            Exit Function
        End If

        ' Each register takes four hex characters, so register n starts at character 4n+1. For
        ' example, "01F4" gives Val("&H01F4") = 500.
        strStatus = Mid(strReceived, 1, 4)
        txtAQ0CFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 5, 4)
        txtAQ1CFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 9, 4)
        txtAQ2CFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 13, 4)
        txtAQ3CFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 17, 4)
        txtAQ4CFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 21, 4)
        txtAQ5CFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 25, 4)
        txtAQ6CFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 29, 4)
        txtAQ7CFS.Text = Val("&H" & strStatus)


        'Read Arming Value-Previous Valid ----------------------------------------------------------------
        '-------------------------------------------------------------------------------------------------
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPA CFS"
        If g_sProtocol = "RTU" Then
            ' This read follows the same steps as the &H30 read, but its eight values fill the PA
            ' text boxes.
            strReceived = Modbus03H_RTU(g_iStation, &H620, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            strReceived = Modbus03H_ASCII(g_iStation, &H620, 8, False)
        End If

        If g_flgStopQuerying Then ReadCFS = True : Exit Function
        If g_strErrMessage = "OK" And strReceived <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadCFS = False
            Exit Function
        End If

        strStatus = Mid(strReceived, 1, 4)
        txtAQ0PACFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 5, 4)
        txtAQ1PACFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 9, 4)
        txtAQ2PACFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 13, 4)
        txtAQ3PACFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 17, 4)
        txtAQ4PACFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 21, 4)
        txtAQ5PACFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 25, 4)
        txtAQ6PACFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 29, 4)
        txtAQ7PACFS.Text = Val("&H" & strStatus)

        'Read Disarming Value-Previous Valid ----------------------------------------------------------------
        '-------------------------------------------------------------------------------------------------
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPF CFS"
        If g_sProtocol = "RTU" Then
            ' The eight values from &H630 fill the PfcfsInput0-4 and AqPfCfsTextBox5-7 boxes in
            ' register order.
            strReceived = Modbus03H_RTU(g_iStation, &H630, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            strReceived = Modbus03H_ASCII(g_iStation, &H630, 8, False)
        End If

        If g_flgStopQuerying Then ReadCFS = True : Exit Function
        If g_strErrMessage = "OK" And strReceived <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadCFS = False
            Exit Function
        End If

        strStatus = Mid(strReceived, 1, 4)
        PfcfsInput0.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 5, 4)
        PfcfsInput1.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 9, 4)
        PfcfsInput2.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 13, 4)
        PfcfsInput3.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 17, 4)
        PfcfsInput4.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 21, 4)
        AqPfCfsTextBox5.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 25, 4)
        AqPfCfsTextBox6.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 29, 4)
        AqPfCfsTextBox7.Text = Val("&H" & strStatus)

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPR CFS"
        If g_sProtocol = "RTU" Then
            ' The block at &H640 fills the PR text boxes for channels 0 to 7.
            strReceived = Modbus03H_RTU(g_iStation, &H640, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            strReceived = Modbus03H_ASCII(g_iStation, &H640, 8, False)
        End If

        If g_flgStopQuerying Then ReadCFS = True : Exit Function
        If g_strErrMessage = "OK" And strReceived <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadCFS = False
            Exit Function
        End If

        strStatus = Mid(strReceived, 1, 4)
        txtAQ0PRCFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 5, 4)
        txtAQ1PRCFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 9, 4)
        txtAQ2PRCFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 13, 4)
        txtAQ3PRCFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 17, 4)
        txtAQ4PRCFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 21, 4)
        txtAQ5PRCFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 25, 4)
        txtAQ6PRCFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 29, 4)
        txtAQ7PRCFS.Text = Val("&H" & strStatus)


        'Read Active Arming Mode--------------------------------------------------------------------------
        '-------------------------------------------------------------------------------------------------
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadABA CFS"
        If g_sProtocol = "RTU" Then
            ' Only four registers are read here, which gives 16 hex characters and values for
            ' channels 0 to 3 only.
            strReceived = Modbus03H_RTU(g_iStation, &H650, 4, False)
        ElseIf g_sProtocol = "ASCII" Then
            strReceived = Modbus03H_ASCII(g_iStation, &H650, 4, False)
        End If

        If g_flgStopQuerying Then ReadCFS = True : Exit Function
        If g_strErrMessage = "OK" And strReceived <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadCFS = False
            Exit Function
        End If

        strStatus = Mid(strReceived, 1, 4)
        txtAQ0ABACFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 5, 4)
        txtAQ1ABACFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 9, 4)
        txtAQ2ABACFS.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 13, 4)
        txtAQ3ABACFS.Text = Val("&H" & strStatus)

        'Read Active Disarming Mode--------------------------------------------------------------------------
        '-------------------------------------------------------------------------------------------------
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadABF CFS"
        If g_sProtocol = "RTU" Then
            ' The four registers at &H660 fill AbPhase0Box to AbPhase3Box in the same
            ' four-character steps.
            strReceived = Modbus03H_RTU(g_iStation, &H660, 4, False)
        ElseIf g_sProtocol = "ASCII" Then
            strReceived = Modbus03H_ASCII(g_iStation, &H660, 4, False)
        End If

        If g_flgStopQuerying Then ReadCFS = True : Exit Function
        If g_strErrMessage = "OK" And strReceived <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadCFS = False
            Exit Function
        End If

        strStatus = Mid(strReceived, 1, 4)
        AbPhase0Box.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 5, 4)
        AbPhase1Box.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 9, 4)
        AbPhase2Box.Text = Val("&H" & strStatus)

        strStatus = Mid(strReceived, 13, 4)
        AbPhase3Box.Text = Val("&H" & strStatus)

        'Module DI 3:0--------------------------------------------------------------------------
        '-------------------------------------------------------------------------------------------------
        Dim strSignal() As String
        ' The array holds one character per coil, at indexes 0 to _coilCount - 1.
        ReDim strSignal(_coilCount - 1)
        Dim intCounter As Integer
        If g_sProtocol = "RTU" Then
            ' Function 01 reads _coilCount coils starting at &H90, and the reply comes back as hex
            ' text, not as registers.
            strReceived = Modbus01H_RTU(g_iStation, &H90, _coilCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            strReceived = Modbus01H_ASCII(g_iStation, &H90, _coilCount, False)
        End If

        If g_flgStopQuerying Then ReadCFS = True : Exit Function
        If g_strErrMessage = "OK" And strReceived <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadCFS = False
            Exit Function
        End If
        ' An empty reply would become "00", which selects the zero
        ' option for every channel.
        If strReceived = "" Then strReceived = "00"

        ' The hex reply goes through HexToBin and is then reversed. The loop below takes character
        ' intCounter + 1 of the result as the value for coil intCounter.
        strReceived = HexToBin(strReceived)
        strReceived = Reverse(strReceived)


        ' optAQnABDCFS and optAQn1ABDCFS must each hold at least _coilCount buttons, or
        ' indexing throws.
        For intCounter = 0 To _coilCount - 1
            ' If the bit string is shorter than _coilCount, Mid returns "" for the positions past
            ' its end.
            strSignal(intCounter) = Mid(strReceived, intCounter + 1, 1)
            ' A stop request at this point returns True, like the other stop checks.
            If g_flgStopQuerying Then ReadCFS = True : Exit Function
            ' A "0" checks the button in the first group and a "1" checks the button in the second
            ' group. Any other character, such as "" from a short reply, leaves both buttons as
            ' they were.
            If strSignal(intCounter) = "0" Then
                optAQnABDCFS(intCounter).Checked = True
            ElseIf strSignal(intCounter) = "1" Then
                optAQn1ABDCFS(intCounter).Checked = True
            End If
        Next

        ''========================================================================================
        ''  AQ Timeout value
        ''========================================================================================
        g_iSignalFrom = 2
        strReceived = "" : g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS3"
        If g_sProtocol = "RTU" Then
            ' The address 176 is decimal, which is &HB0, and one register is read there.
            strReceived = Modbus03H_RTU(g_iStation, 176, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            strReceived = Modbus03H_ASCII(g_iStation, 176, 1, False)
        End If

        If g_flgStopQuerying Then ReadCFS = True : Exit Function
        If g_strErrMessage = "OK" And strReceived <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadCFS = False
            Exit Function
        End If

        ' CInt turns the four hex characters into an Integer, and Option Strict Off then stores it
        ' back in the String. For example, "000A" becomes "10".
        strReceived = CInt("&H" & strReceived)
        txtTimeoutCFS.Text = strReceived

        ' This line is reached only after all seven reads have passed their checks.
        ReadCFS = True

    End Function

    ''' <summary>
    ''' A click starts a read through ReadPOAO and reports success in a message box.
    ''' </summary>
    Private Sub cmdRestorePOAO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestorePOAO.Click

        Dim flgSuccess As Boolean

        ' If CommandButtonPreHandle returns False, the read is skipped.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        ' With On Error Resume Next, a failed flush does not throw. The failure shows up only in
        ' Err.Number, which the check below reads.
        On Error Resume Next
        ' The serial buffers are cleared only when there is no Ethernet connection, so a fresh
        ' request does not read stale bytes.
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                ' The message matches the disconnect test in ReadCFS, so other code that compares
                ' g_strErrMessage sees a lost port.
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Passing True is the same flgAlarm setting that, in ReadCFS, clears the form and shows
        ' the error on failure.
        flgSuccess = ReadPOAO(True)
        'Enable button and reset timer
        SettingParams(TimerSearch)
        ' SettingParams has already run at this point, so the button and timer are reset even when
        ' the read failed.
        If flgSuccess = False Then Exit Sub

        ' The success text comes from LoadLangString("0512") with ten spaces appended, and it is
        ' shown only when ReadPOAO returned True.
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")

    End Sub

End Class
