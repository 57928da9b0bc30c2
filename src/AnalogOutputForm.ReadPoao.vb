' Reads a module's analog output settings over Modbus and shows them in the form's controls, and
' provides a helper that enables or disables the communication controls as one group. ReadPOAO
' runs seven reads in a fixed order: six register blocks through function 03H, then one coil block
' through 01H. For each read it picks the RTU or ASCII routine from g_sProtocol. Each register
' reply is cut into four-character hex fields, one per text box. The reads share global state:
' g_strErrMessage is checked after every request, g_flgStopQuerying ends the read early with True,
' and any failure returns False after optional disconnect handling.
Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

    Private Function ReadPOAO(ByVal flgAlarm As Boolean) As Boolean
        Dim sMsg As String
        Dim sError As String
        Dim i As Integer
        Dim arrDO() As String
        Dim sPOAO As String
        Const sFunctionName As String = "AnalogOutputForm -- ReadPOAO"

        ' Exit Function without an assignment returns False, the Boolean default, and no request
        ' is sent.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        ' An error already recorded in g_strErrMessage ends the whole read before any request is
        ' made.
        If g_strErrMessage <> "OK" Then
            ReadPOAO = False
            Exit Function
        End If

        sError = ""
        sPOAO = ""

        'Read POAO
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO2"
        ' With a protocol other than RTU or ASCII, sPOAO keeps the empty string set above, so the
        ' check below takes the failure path.
        If g_sProtocol = "RTU" Then
            ' Reads 8 registers from address 32 of station g_iStation; the slices below expect
            ' four hex characters per register, 32 in all.
            sPOAO = Modbus03H_RTU(g_iStation, 32, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sPOAO = Modbus03H_ASCII(g_iStation, 32, 8, False)
        End If
        ' A stop request returns True before any box is written, so the caller does not treat it
        ' as a failure; the same check follows each register read.
        If g_flgStopQuerying Then
            ReadPOAO = True
            Exit Function
        End If

        If g_strErrMessage = "OK" AndAlso sPOAO <> "" Then
            sMsg = Mid(sPOAO, 1, 4)
            ' Example: if the reply starts with "01F4", Val("&H01F4") gives 500, and that Double
            ' is assigned as the text "500".
            txtAQ0POAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 5, 4)
            txtAQ1POAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 9, 4)
            txtAQ2POAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 13, 4)
            txtAQ3POAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 17, 4)
            txtAQ4POAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 21, 4)
            txtAQ5POAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 25, 4)
            txtAQ6POAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 29, 4)
            txtAQ7POAO.Text = Val("&H" & sMsg)

        Else
            ' Failure path, taken for a reported error or an empty reply. Only the exact
            ' disconnect message for the current port removes the nodes of g_SelectedNode; other
            ' errors leave them in place.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            ' In a single-line If the colon puts both statements in the Then clause, so the form
            ' is cleared and the message box shown only when flgAlarm is True.
            If flgAlarm Then ClearFormForTimeout("Disconnected") : MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            ' Returning here leaves the boxes of earlier blocks updated and every later block
            ' unread.
            ReadPOAO = False
            Exit Function
        End If

        'Read POAO PA
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO PA"
        If g_sProtocol = "RTU" Then
            ' Same pattern as the first block, at address 1488, with the same eight-field layout.
            sPOAO = Modbus03H_RTU(g_iStation, 1488, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sPOAO = Modbus03H_ASCII(g_iStation, 1488, 8, False)
        End If
        If g_flgStopQuerying Then
            ReadPOAO = True
            Exit Function
        End If

        If g_strErrMessage = "OK" AndAlso sPOAO <> "" Then
            sMsg = Mid(sPOAO, 1, 4)
            txtAQ0PAPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 5, 4)
            txtAQ1PAPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 9, 4)
            txtAQ2PAPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 13, 4)
            txtAQ3PAPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 17, 4)
            txtAQ4PAPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 21, 4)
            txtAQ5PAPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 25, 4)
            txtAQ6PAPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 29, 4)
            txtAQ7PAPOAO.Text = Val("&H" & sMsg)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then ClearFormForTimeout("Disconnected") : MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            ReadPOAO = False
            Exit Function
        End If

        'Read POAO PF
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO PF"
        If g_sProtocol = "RTU" Then
            sPOAO = Modbus03H_RTU(g_iStation, 1504, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sPOAO = Modbus03H_ASCII(g_iStation, 1504, 8, False)
        End If
        If g_flgStopQuerying Then
            ReadPOAO = True
            Exit Function
        End If

        If g_strErrMessage = "OK" AndAlso sPOAO <> "" Then
            sMsg = Mid(sPOAO, 1, 4)
            ' The first six fields of this block go to PfPoaoBox0 through PfPoaoBox5 and the last
            ' two go to txtAQ6PFPOAO and txtAQ7PFPOAO, so renaming controls means updating both
            ' sets.
            PfPoaoBox0.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 5, 4)
            PfPoaoBox1.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 9, 4)
            PfPoaoBox2.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 13, 4)
            PfPoaoBox3.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 17, 4)
            PfPoaoBox4.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 21, 4)
            PfPoaoBox5.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 25, 4)
            txtAQ6PFPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 29, 4)
            txtAQ7PFPOAO.Text = Val("&H" & sMsg)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then ClearFormForTimeout("Disconnected") : MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            ReadPOAO = False
            Exit Function
        End If

        'Read POAO PR
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO PR"
        If g_sProtocol = "RTU" Then
            sPOAO = Modbus03H_RTU(g_iStation, 1520, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sPOAO = Modbus03H_ASCII(g_iStation, 1520, 8, False)
        End If
        If g_flgStopQuerying Then
            ReadPOAO = True
            Exit Function
        End If

        If g_strErrMessage = "OK" AndAlso sPOAO <> "" Then
            sMsg = Mid(sPOAO, 1, 4)
            txtAQ0PRPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 5, 4)
            txtAQ1PRPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 9, 4)
            txtAQ2PRPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 13, 4)
            txtAQ3PRPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 17, 4)
            txtAQ4PRPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 21, 4)
            txtAQ5PRPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 25, 4)
            txtAQ6PRPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 29, 4)
            txtAQ7PRPOAO.Text = Val("&H" & sMsg)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then ClearFormForTimeout("Disconnected") : MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            ReadPOAO = False
            Exit Function
        End If

        'Read POAO ABA
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO ABA"
        If g_sProtocol = "RTU" Then
            ' Only 4 registers are read here, so only characters 1 to 16 of the reply are parsed.
            sPOAO = Modbus03H_RTU(g_iStation, 1536, 4, False)
        ElseIf g_sProtocol = "ASCII" Then
            sPOAO = Modbus03H_ASCII(g_iStation, 1536, 4, False)
        End If
        If g_flgStopQuerying Then
            ReadPOAO = True
            Exit Function
        End If

        If g_strErrMessage = "OK" AndAlso sPOAO <> "" Then
            sMsg = Mid(sPOAO, 1, 4)
            txtAQ0ABAPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 5, 4)
            txtAQ1ABAPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 9, 4)
            txtAQ2ABAPOAO.Text = Val("&H" & sMsg)

            sMsg = Mid(sPOAO, 13, 4)
            txtAQ3ABAPOAO.Text = Val("&H" & sMsg)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then ClearFormForTimeout("Disconnected") : MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            ReadPOAO = False
            Exit Function
        End If

        'Read POAO ABF
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO ABF"
        If g_sProtocol = "RTU" Then
            sPOAO = Modbus03H_RTU(g_iStation, 1552, 4, False)
        ElseIf g_sProtocol = "ASCII" Then
            sPOAO = Modbus03H_ASCII(g_iStation, 1552, 4, False)
        End If
        If g_flgStopQuerying Then
            ReadPOAO = True
            Exit Function
        End If

        If g_strErrMessage = "OK" AndAlso sPOAO <> "" Then
            sMsg = Mid(sPOAO, 1, 4)
            ' Same four-field layout as the previous block, read from address 1552.
            AbValueBox0.Text = Val("&H" & sMsg)
            sMsg = Mid(sPOAO, 5, 4)
            AbValueBox1.Text = Val("&H" & sMsg)
            sMsg = Mid(sPOAO, 9, 4)
            AbValueBox2.Text = Val("&H" & sMsg)
            sMsg = Mid(sPOAO, 13, 4)
            AbValueBox3.Text = Val("&H" & sMsg)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then ClearFormForTimeout("Disconnected") : MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            ReadPOAO = False
            Exit Function
        End If

        'Read AQ ABD
        ReDim arrDO(_coilCount - 1)
        ' _coilCount sets both the number of coils requested from address 128 and the size of
        ' arrDO, which holds one character per coil.
        If g_sProtocol = "RTU" Then
            ' This coil read has no stop check before its reply is parsed.
            sPOAO = Modbus01H_RTU(g_iStation, 128, _coilCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sPOAO = Modbus01H_ASCII(g_iStation, 128, _coilCount, False)
        End If

        ' An error is handled only when no stop was requested; with a stop pending, parsing
        ' continues and the stop check inside the loop returns True.
        If Not g_flgStopQuerying AndAlso (g_strErrMessage <> "OK" OrElse sPOAO = "") Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then ClearFormForTimeout("Disconnected") : MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            ReadPOAO = False
            Exit Function
        End If

        ' An empty reply can get this far only while a stop is pending, because otherwise the
        ' check above exits; "00" gives HexToBin input so the loop can reach its stop check.
        If sPOAO = "" Then sPOAO = "00"
        ' The reply goes through HexToBin and then Reverse, and character i+1 of the result is
        ' read for option pair i.
        sPOAO = HexToBin(sPOAO)
        sPOAO = Reverse(sPOAO)

        ' Example: with _coilCount 3 and a result of "10", pair 0 uses the first character and
        ' pair 1 the second. Position 3 lies past the end of the string, so Mid yields no
        ' character and neither option of pair 2 changes.
        For i = 0 To _coilCount - 1
            arrDO(i) = Mid(sPOAO, i + 1, 1)

            ' A stop request here returns True, as in the register blocks.
            If g_flgStopQuerying Then ReadPOAO = True : Exit Function
            ' A "0" checks the CW option and a "1" checks the CCW option. Both arrays must hold at
            ' least _coilCount entries, or indexing them fails.
            If arrDO(i) = "0" Then
                optAQnABDPOAO(i).Checked = True
            ElseIf arrDO(i) = "1" Then
                optAQn1ABDPOAO(i).Checked = True
            End If
        Next
        ' Reached only after all seven reads succeed and every coil position has been applied.
        ReadPOAO = True

    End Function

    ''' <summary>
    ''' Sets Enabled to the same value on txtDec, cmdUp, cmdDown, the baud rate, parity, stop bits
    ''' and protocol selectors, txtTimeout and cmdUpdateModuleCommParameter, so these nine controls
    ''' are locked or unlocked together.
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
End Class
