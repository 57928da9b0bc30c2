' Reads blocks of holding registers and the digital output states from the selected module over
' Modbus into the form's text boxes and radio buttons, and writes the six analog output type codes
' back. ReadPOAO reads six register blocks in a fixed order and then the digital outputs, using
' RTU or ASCII framing according to g_sProtocol. Each reply is a hex string that the code cuts
' into 4-character registers. Success and failure travel through the shared g_strErrMessage ("OK"
' on success), and g_flgStopQuerying is checked after every read. The restore button re-reads the
' type codes through ReadAQType, and the update button packs the six type combo boxes into one
' multi-register write at address 80.
Partial Public Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when every read finishes or when g_flgStopQuerying cuts the run short, and
    ''' False when a register block read fails. With flgAlarm True, a failure also clears the form
    ''' and shows the error. Text boxes filled before a failure keep their new values.
    ''' </summary>
    Private Function ReadPOAO(ByVal flgAlarm As Boolean) As Boolean
        Dim strResponse As String
        Dim strTH As String
        Dim i As Integer

        ' When g_sGartatiaKey holds this literal, the function exits before any read without
        ' assigning its result, so it returns the Boolean default False.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        End If

        ' An earlier communication error blocks every read, so the form keeps its current values.
        If g_strErrMessage <> "OK" Then
            ReadPOAO = False
            Exit Function
        End If

        strTH = ""
        strResponse = ""

        'POAO, Address = 32
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO2"
        ' The log tag above takes characters 2 to 5 of the group box caption. Six registers from
        ' address 32 come back as 24 hex characters.
        If g_sProtocol = "RTU" Then
            strResponse = Modbus03H_RTU(g_iStation, 32, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            strResponse = Modbus03H_ASCII(g_iStation, 32, 6, False)
        End If

        ' The stop check comes before the error check, so a stop request returns True even when
        ' this read failed.
        If g_flgStopQuerying = True Then
            ReadPOAO = True
            Exit Function
        End If

        If g_strErrMessage = "OK" And strResponse <> "" Then
            ' Each register is four hex characters. For example, a reply starting "000A0014" puts
            ' Val("&H000A") = 10 in txtAQ0POAO and 20 in txtAQ1POAO.
            strTH = Mid(strResponse, 1, 4)
            txtAQ0POAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 5, 4)
            txtAQ1POAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 9, 4)
            txtAQ2POAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 13, 4)
            txtAQ3POAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 17, 4)
            txtAQ4POAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 21, 4)
            txtAQ5POAO.Text = Val("&H" & strTH)
        Else
            ' A lost COM port is detected by matching the exact message text built from
            ' g_iCOMPort. The module's tree nodes are then removed whether or not flgAlarm is set.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(g_SelectedNode)
            End If
            ' flgAlarm only controls the form clearing and the message box; False is returned
            ' either way.
            If flgAlarm = True Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            ReadPOAO = False
            Exit Function
        End If

        'PA, Address = 1488
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO PA"
        ' Same pattern for the PA block: six registers at 1488 fill the txtAQnPAPOAO boxes.
        If g_sProtocol = "RTU" Then
            strResponse = Modbus03H_RTU(g_iStation, 1488, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            strResponse = Modbus03H_ASCII(g_iStation, 1488, 6, False)
        End If

        If g_flgStopQuerying = True Then
            ReadPOAO = True
            Exit Function
        End If

        If g_strErrMessage = "OK" And strResponse <> "" Then
            strTH = Mid(strResponse, 1, 4)
            txtAQ0PAPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 5, 4)
            txtAQ1PAPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 9, 4)
            txtAQ2PAPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 13, 4)
            txtAQ3PAPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 17, 4)
            txtAQ4PAPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 21, 4)
            txtAQ5PAPOAO.Text = Val("&H" & strTH)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            ReadPOAO = False
            Exit Function
        End If

        'PF, Address = 1504
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO PF"
        ' PF block: six registers at 1504 fill the txtAQnPFPOAO boxes.
        If g_sProtocol = "RTU" Then
            strResponse = Modbus03H_RTU(g_iStation, 1504, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            strResponse = Modbus03H_ASCII(g_iStation, 1504, 6, False)
        End If

        If g_flgStopQuerying = True Then
            ReadPOAO = True
            Exit Function
        End If

        If g_strErrMessage = "OK" And strResponse <> "" Then
            strTH = Mid(strResponse, 1, 4)
            txtAQ0PFPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 5, 4)
            txtAQ1PFPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 9, 4)
            txtAQ2PFPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 13, 4)
            txtAQ3PFPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 17, 4)
            txtAQ4PFPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 21, 4)
            txtAQ5PFPOAO.Text = Val("&H" & strTH)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            ReadPOAO = False
            Exit Function
        End If

        'PR, Address = 1520
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO PR"
        ' PR block: six registers at 1520 fill the txtAQnPRPOAO boxes.
        If g_sProtocol = "RTU" Then
            strResponse = Modbus03H_RTU(g_iStation, 1520, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            strResponse = Modbus03H_ASCII(g_iStation, 1520, 6, False)
        End If

        If g_flgStopQuerying = True Then
            ReadPOAO = True
            Exit Function
        End If

        If g_strErrMessage = "OK" And strResponse <> "" Then
            strTH = Mid(strResponse, 1, 4)
            txtAQ0PRPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 5, 4)
            txtAQ1PRPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 9, 4)
            txtAQ2PRPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 13, 4)
            txtAQ3PRPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 17, 4)
            txtAQ4PRPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 21, 4)
            txtAQ5PRPOAO.Text = Val("&H" & strTH)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            ReadPOAO = False
            Exit Function
        End If

        'ABA, Address = 1536
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO ABA"
        ' Only three registers are read for ABA, so only AQ0 to AQ2 are filled.
        If g_sProtocol = "RTU" Then
            strResponse = Modbus03H_RTU(g_iStation, 1536, 3, False)
        ElseIf g_sProtocol = "ASCII" Then
            strResponse = Modbus03H_ASCII(g_iStation, 1536, 3, False)
        End If

        If g_flgStopQuerying = True Then
            ReadPOAO = True
            Exit Function
        End If

        If g_strErrMessage = "OK" And strResponse <> "" Then
            strTH = Mid(strResponse, 1, 4)
            txtAQ0ABAPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 5, 4)
            txtAQ1ABAPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 9, 4)
            txtAQ2ABAPOAO.Text = Val("&H" & strTH)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            ReadPOAO = False
            Exit Function
        End If

        'ABF, Address = 1552
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO ABF"
        ' ABF also reads three registers, at 1552, filling AQ0 to AQ2.
        If g_sProtocol = "RTU" Then
            strResponse = Modbus03H_RTU(g_iStation, 1552, 3, False)
        ElseIf g_sProtocol = "ASCII" Then
            strResponse = Modbus03H_ASCII(g_iStation, 1552, 3, False)
        End If

        If g_flgStopQuerying = True Then
            ReadPOAO = True
            Exit Function
        End If

        If g_strErrMessage = "OK" And strResponse <> "" Then
            strTH = Mid(strResponse, 1, 4)
            txtAQ0ABFPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 5, 4)
            txtAQ1ABFPOAO.Text = Val("&H" & strTH)
            strTH = Mid(strResponse, 9, 4)
            txtAQ2ABFPOAO.Text = Val("&H" & strTH)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            ReadPOAO = False
            Exit Function
        End If

        'Read DO AB A/B
        Dim IsON() As String
        ' One entry per digital output. With _digitalOutputCount at 0 the array is empty and the
        ' loop below does not run.
        ReDim IsON(_digitalOutputCount - 1)

        'Address = 128
        If g_sProtocol = "RTU" Then
            ' The coil reply is not compared with g_strErrMessage; only an empty reply is handled,
            ' on the next line.
            strResponse = Modbus01H_RTU(g_iStation, 128, _digitalOutputCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            strResponse = Modbus01H_ASCII(g_iStation, 128, _digitalOutputCount, False)
        End If

        ' An empty reply becomes "00" so HexToBin still gets a hex byte to convert.
        If strResponse = "" Then strResponse = "00"
        strResponse = HexToBin(strResponse)
        strResponse = Reverse(strResponse)

        ' Character i+1 of the converted string sets output i: "0" checks the
        ' _digitalOutputZeroOptions button and "1" checks the optAQn1ABDPOAO button. Any other
        ' character, including an empty one past the end of the string, leaves both unchanged.
        For i = 0 To _digitalOutputCount - 1
            IsON(i) = Mid(strResponse, i + 1, 1)

            ' Stopping here returns True, and outputs after i keep their old
            ' radio state.
            If g_flgStopQuerying = True Then ReadPOAO = True : Exit Function

            If IsON(i) = "0" Then
                _digitalOutputZeroOptions(i).Checked = True
            ElseIf IsON(i) = "1" Then
                optAQn1ABDPOAO(i).Checked = True
            End If
        Next i

        ' Reaching here means all six register blocks were read without error and the digital
        ' output loop ran to the end.
        ReadPOAO = True
    End Function

    Private Sub cmdRestoreCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCode.Click
        Dim flgResult As Boolean

        ' CommandButtonPreHandle decides whether the click proceeds; on False nothing is sent to
        ' the port.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' On Error Resume Next stays in force for the rest of the handler, and Err.Number is
        ' tested only after the buffer clearing. An error there is reported as a disconnected
        ' port.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If (Err.Number > 0) Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        flgResult = ReadAQType(True)

        ' SettingParams(TimerSearch) runs whether or not ReadAQType succeeded, but the 0512
        ' message appears only after a successful read.
        Call SettingParams(TimerSearch)

        If flgResult = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")
    End Sub

    Private Sub cmdUpdateCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCode.Click
        Dim iDelay As Integer
        Dim strResponse As String
        Dim strData As String
        Dim strTH As String
        Dim strValue(10) As String
        Dim strTH2 As String = ""

        strTH = ""
        strData = ""

        iDelay = Delay(g_iBaudRate)

        If iDelay < 10 Then iDelay = 10

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If (Err.Number > 0) Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' Each combo box adds one 4-hex-digit register: "0000" for 4~20 mA and "0001" for 0~20 mA.
        ' For example, out0 at 0~20 mA with the rest at 4~20 mA gives "0001" followed by five
        ' "0000", 24 characters for six registers. Any other text appends nothing, so the string
        ' then holds fewer than six registers.
        If cboCodeOut0.Text = "4~20 mA" Then
            strTH2 = "0000"
        ElseIf cboCodeOut0.Text = "0~20 mA" Then
            strTH2 = "0001"
        End If

        If cboCodeOut1.Text = "4~20 mA" Then
            strTH2 = strTH2 & "0000"
        ElseIf cboCodeOut1.Text = "0~20 mA" Then
            strTH2 = strTH2 & "0001"
        End If

        If cboCodeOut2.Text = "4~20 mA" Then
            strTH2 = strTH2 & "0000"
        ElseIf cboCodeOut2.Text = "0~20 mA" Then
            strTH2 = strTH2 & "0001"
        End If

        If cboCodeOut3.Text = "4~20 mA" Then
            strTH2 = strTH2 & "0000"
        ElseIf cboCodeOut3.Text = "0~20 mA" Then
            strTH2 = strTH2 & "0001"
        End If

        If cboCodeOut4.Text = "4~20 mA" Then
            strTH2 = strTH2 & "0000"
        ElseIf cboCodeOut4.Text = "0~20 mA" Then
            strTH2 = strTH2 & "0001"
        End If

        If cboCodeOut5.Text = "4~20 mA" Then
            strTH2 = strTH2 & "0000"
        ElseIf cboCodeOut5.Text = "0~20 mA" Then
            strTH2 = strTH2 & "0001"
        End If

        ' Unlike the reads, any protocol other than "ASCII" goes to RTU here. The write covers six
        ' registers starting at address 80.
        If g_sProtocol = "ASCII" Then
            strResponse = Modbus10H_ASCII(g_iStation, 80, 6, strTH2)
        Else
            strResponse = Modbus10H_RTU(g_iStation, 80, 6, strTH2)
        End If
        ' A lost port removes the module's nodes and exits with no message and no
        ' SettingForTimeout call.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If
        ' The empty Then branch lets success fall through to SettingForUpdateOK. Any other error,
        ' or an empty reply, clears the form and reports g_strErrMessage through SettingForTimeout
        ' with TimerSearch.
        If g_strErrMessage = "OK" And strResponse <> "" Then
        Else
            Call ClearFormForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        Call SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
    End Sub
End Class
