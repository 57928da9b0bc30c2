' Reads a device's CFS settings over Modbus into this form's text boxes and radio buttons, and
' handles the cmdRestorePOAO button. ReadCFS sends a fixed series of reads in order, each through
' the RTU or ASCII helper chosen by g_sProtocol. After each read it checks g_flgStopQuerying
' first, then g_strErrMessage and the reply text. Globals carry state between the calls: the
' station, the protocol, the last error and the log label. Each read depends on its helper to set
' g_strErrMessage. The click handler clears the serial port buffers, calls ReadPOAO, applies
' SettingParams and reports the result.
Option Strict Off
Option Explicit On
Partial Public Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------------
    'Test Flag
    '-------------------------------------------------------------------------------------
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        ' ReadCFS returns True when every read succeeds or when a stop request cuts it short, and
        ' False when a read fails. flgAlarm decides whether a failure also clears the form and
        ' shows the error.
        Dim strTemp As String
        Dim strSentData As String

        ' When the key global holds this literal, the function returns at once without sending
        ' anything, with the Boolean default False as its result.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        End If

        ' An error left over from an earlier call blocks every read until g_strErrMessage is "OK"
        ' again.
        If g_strErrMessage <> "OK" Then
            ReadCFS = False
            Exit Function
        End If
        '------------------------------------------------------------------------------------
        '讀取 CFS 接點狀態
        '------------------------------------------------------------------------------------
        Dim j As Integer

        strSentData = ""
        ' The log label is characters 2 to 5 of the group box caption plus a step tag. For
        ' example, the caption "[ABCD]" gives "ABCDReadCFS2".
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadCFS2"
        ' If g_sProtocol is neither "RTU" nor "ASCII", no request is sent and strSentData stays
        ' "". The reply test below then fails and the error branch runs, even while
        ' g_strErrMessage is "OK".
        If g_sProtocol = "RTU" Then
            strSentData = Modbus03H_RTU(g_iStation, 48, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            strSentData = Modbus03H_ASCII(g_iStation, 48, 6, False)
        End If
        ' The stop is checked before the reply, so a stop returns True. Boxes that later reads
        ' would have filled keep their old values.
        If g_flgStopQuerying Then
            ReadCFS = True
            Exit Function
        End If

        ' The reply is hex text, four characters per register, so six registers fill six boxes.
        ' For example, "01F4" becomes Val("&H01F4") = 500.
        If g_strErrMessage = "OK" And strSentData <> "" Then
            strTemp = Mid$(strSentData, 1, 4)
            txtAQ0CFS.Text = CStr(Val("&H" & strTemp))     'A/D 
            strTemp = Mid$(strSentData, 5, 4)
            txtAQ1CFS.Text = CStr(Val("&H" & strTemp))     'A/D
            strTemp = Mid$(strSentData, 9, 4)
            txtAQ2CFS.Text = CStr(Val("&H" & strTemp))     'A/D 
            strTemp = Mid$(strSentData, 13, 4)
            txtAQ3CFS.Text = CStr(Val("&H" & strTemp))     'A/D
            strTemp = Mid$(strSentData, 17, 4)
            txtAQ4CFS.Text = CStr(Val("&H" & strTemp))     'A/D 
            strTemp = Mid$(strSentData, 21, 4)
            txtAQ5CFS.Text = CStr(Val("&H" & strTemp))     'A/D

        Else
            ' Only the exact disconnect message removes the selected module's nodes. Other errors
            ' leave the tree as it is.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If

            ' With flgAlarm False a failure is silent, and only the False result reports it.
            If flgAlarm = True Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadCFS = False
            Exit Function
        End If

        '------------------------------------------------------------------------------------
        '讀取 CFS PA Warning
        '------------------------------------------------------------------------------------
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadPA CFS"
        ' This read has the same six-register layout and error handling as the first one, starting
        ' at register 1568.
        If g_sProtocol = "RTU" Then
            strSentData = Modbus03H_RTU(g_iStation, 1568, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            strSentData = Modbus03H_ASCII(g_iStation, 1568, 6, False)
        End If
        If g_flgStopQuerying Then
            ReadCFS = True
            Exit Function
        End If

        If g_strErrMessage = "OK" And strSentData <> "" Then
            strTemp = Mid$(strSentData, 1, 4)
            txtAQ0PACFS.Text = CStr(Val("&H" & strTemp))     'A/D 
            strTemp = Mid$(strSentData, 5, 4)
            txtAQ1PACFS.Text = CStr(Val("&H" & strTemp))     'A/D
            strTemp = Mid$(strSentData, 9, 4)
            txtAQ2PACFS.Text = CStr(Val("&H" & strTemp))     'A/D 
            strTemp = Mid$(strSentData, 13, 4)
            txtAQ3PACFS.Text = CStr(Val("&H" & strTemp))     'A/D
            strTemp = Mid$(strSentData, 17, 4)
            txtAQ4PACFS.Text = CStr(Val("&H" & strTemp))     'A/D 
            strTemp = Mid$(strSentData, 21, 4)
            txtAQ5PACFS.Text = CStr(Val("&H" & strTemp))     'A/D
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If

            If flgAlarm = True Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadCFS = False
            Exit Function
        End If

        '------------------------------------------------------------------------------------
        '讀取 CFS PF
        '------------------------------------------------------------------------------------
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadPF CFS"
        ' This read uses the same layout, starting at register 1584.
        If g_sProtocol = "RTU" Then
            strSentData = Modbus03H_RTU(g_iStation, 1584, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            strSentData = Modbus03H_ASCII(g_iStation, 1584, 6, False)
        End If
        If g_flgStopQuerying Then
            ReadCFS = True
            Exit Function
        End If

        If g_strErrMessage = "OK" And strSentData <> "" Then
            strTemp = Mid$(strSentData, 1, 4)
            txtAQ0PFCFS.Text = CStr(Val("&H" & strTemp))     'A/D 
            strTemp = Mid$(strSentData, 5, 4)
            txtAQ1PFCFS.Text = CStr(Val("&H" & strTemp))     'A/D
            strTemp = Mid$(strSentData, 9, 4)
            txtAQ2PFCFS.Text = CStr(Val("&H" & strTemp))     'A/D 
            strTemp = Mid$(strSentData, 13, 4)
            txtAQ3PFCFS.Text = CStr(Val("&H" & strTemp))     'A/D
            strTemp = Mid$(strSentData, 17, 4)
            txtAQ4PFCFS.Text = CStr(Val("&H" & strTemp))     'A/D 
            strTemp = Mid$(strSentData, 21, 4)
            txtAQ5PFCFS.Text = CStr(Val("&H" & strTemp))     'A/D
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If

            If flgAlarm = True Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadCFS = False
            Exit Function
        End If
        '------------------------------------------------------------------------------------
        '讀取 CFS PR
        '------------------------------------------------------------------------------------
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadPR CFS"
        ' This read uses the same layout, starting at register 1600.
        If g_sProtocol = "RTU" Then
            strSentData = Modbus03H_RTU(g_iStation, 1600, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            strSentData = Modbus03H_ASCII(g_iStation, 1600, 6, False)
        End If
        If g_flgStopQuerying Then
            ReadCFS = True
            Exit Function
        End If

        If g_strErrMessage = "OK" And strSentData <> "" Then
            strTemp = Mid$(strSentData, 1, 4)
            txtAQ0PRCFS.Text = CStr(Val("&H" & strTemp))     'A/D 
            strTemp = Mid$(strSentData, 5, 4)
            txtAQ1PRCFS.Text = CStr(Val("&H" & strTemp))     'A/D
            strTemp = Mid$(strSentData, 9, 4)
            txtAQ2PRCFS.Text = CStr(Val("&H" & strTemp))     'A/D 
            strTemp = Mid$(strSentData, 13, 4)
            txtAQ3PRCFS.Text = CStr(Val("&H" & strTemp))     'A/D
            strTemp = Mid$(strSentData, 17, 4)
            txtAQ4PRCFS.Text = CStr(Val("&H" & strTemp))     'A/D 
            strTemp = Mid$(strSentData, 21, 4)
            txtAQ5PRCFS.Text = CStr(Val("&H" & strTemp))     'A/D
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If

            If flgAlarm = True Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadCFS = False
            Exit Function
        End If

        '------------------------------------------------------------
        '讀取 CFS ABA
        '------------------------------------------------------------
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadABA CFS"
        If g_sProtocol = "RTU" Then
            ' Only three registers are read here, so the reply is 12 hex characters and three
            ' boxes are filled.
            strSentData = Modbus03H_RTU(g_iStation, 1616, 3, False)
        ElseIf g_sProtocol = "ASCII" Then
            strSentData = Modbus03H_ASCII(g_iStation, 1616, 3, False)
        End If
        If g_flgStopQuerying Then
            ReadCFS = True
            Exit Function
        End If

        If g_strErrMessage = "OK" And strSentData <> "" Then
            strTemp = Mid$(strSentData, 1, 4)
            txtAQ0ABACFS.Text = CStr(Val("&H" & strTemp))     'A/D 
            strTemp = Mid$(strSentData, 5, 4)
            txtAQ1ABACFS.Text = CStr(Val("&H" & strTemp))     'A/D
            strTemp = Mid$(strSentData, 9, 4)
            txtAQ2ABACFS.Text = CStr(Val("&H" & strTemp))     'A/D 
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If

            If flgAlarm = True Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadCFS = False
            Exit Function
        End If

        '------------------------------------------------------------
        '讀取 CFS ABF
        '------------------------------------------------------------
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadABF CFS"
        If g_sProtocol = "RTU" Then
            ' This read also takes three registers, starting at register 1632.
            strSentData = Modbus03H_RTU(g_iStation, 1632, 3, False)
        ElseIf g_sProtocol = "ASCII" Then
            strSentData = Modbus03H_ASCII(g_iStation, 1632, 3, False)
        End If
        If g_flgStopQuerying Then
            ReadCFS = True
            Exit Function
        End If

        If g_strErrMessage = "OK" And strSentData <> "" Then
            strTemp = Mid$(strSentData, 1, 4)
            txtAQ0ABFCFS.Text = CStr(Val("&H" & strTemp))     'A/D 
            strTemp = Mid$(strSentData, 5, 4)
            txtAQ1ABFCFS.Text = CStr(Val("&H" & strTemp))     'A/D
            strTemp = Mid$(strSentData, 9, 4)
            txtAQ2ABFCFS.Text = CStr(Val("&H" & strTemp))     'A/D 
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If

            If flgAlarm = True Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadCFS = False
            Exit Function
        End If

        '------------------------------------------------------------
        '讀取 CFS ABD
        '------------------------------------------------------------
        Dim str() As String
        ' The array holds one character per digital output. If _digitalOutputCount is 0, the array
        ' is empty and the loop below does not run.
        ReDim str(_digitalOutputCount - 1)
        If g_sProtocol = "RTU" Then
            ' Function 01H reads _digitalOutputCount bits starting at &H90. The reply packs them
            ' as hex text, so it is converted to binary before use.
            strSentData = Modbus01H_RTU(g_iStation, &H90, _digitalOutputCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            strSentData = Modbus01H_ASCII(g_iStation, &H90, _digitalOutputCount, False)
        End If
        ' A failed read takes the error branch below. An empty reply left by a stop is
        ' treated as "00", and the loop then returns at its stop check.
        If (g_strErrMessage <> "OK" Or strSentData = "") And Not g_flgStopQuerying Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If

            If flgAlarm = True Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadCFS = False
            Exit Function
        End If
        If strSentData = "" Then strSentData = "00"
        ' After conversion the binary string is reversed, and character j+1 then sets output j.
        ' For example, if HexToBin gives "00000101", the reversed string "10100000" turns on
        ' outputs 0 and 2.
        strSentData = HexToBin(strSentData)
        strSentData = Reverse(strSentData)
        For j = 0 To _digitalOutputCount - 1
            str(j) = Mid$(strSentData, j + 1, 1)
            ' As in the register reads, a stop here returns True.
            If g_flgStopQuerying Then
                ReadCFS = True
                Exit Function
            End If
            ' A character that is neither "0" nor "1" leaves that output's radios as they were.
            ' This includes the "" that Mid$ returns past the end of a short string.
            If str(j) = "0" Then
                ZeroStateRadios(j).Checked = True
            ElseIf str(j) = "1" Then
                optAQn1ABDCFS(j).Checked = True
            End If
        Next

        g_iSignalFrom = 2
        strSentData = ""
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadCFS3"
        If g_sProtocol = "RTU" Then
            ' A single register is read from 176. Its value goes to the timeout box.
            strSentData = Modbus03H_RTU(g_iStation, 176, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            strSentData = Modbus03H_ASCII(g_iStation, 176, 1, False)
        End If
        If g_flgStopQuerying Then
            ReadCFS = True
            Exit Function
        End If

        ' The Then branch is empty, so only the failure branch does any work here.
        If g_strErrMessage = "OK" And strSentData <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If

            If flgAlarm = True Then
                ClearFormForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadCFS = False
            Exit Function
        End If

        ' CInt turns the hex reply into decimal text. For example, "001E" becomes "30".
        strSentData = CStr(CInt("&H" & strSentData))
        txtTimeoutCFS.Text = strSentData         ' Time out set

        ' This line is reached only after all eight reads have succeeded without a stop request.
        ReadCFS = True
    End Function
    Private Sub cmdRestorePOAO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestorePOAO.Click
        ' Cancel holds ReadPOAO's result. A True result leads to the confirmation message.
        Dim Cancel As Boolean

        'Command Button Pre-Procedure
        '------------------------------
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        '------------------------------

        On Error Resume Next

        ' Discarding both buffers drops stale bytes before the new request is sent. Under On Error
        ' Resume Next, a failing discard sets Err instead of raising an exception.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        'Test Serial Port Cable
        '-------------------------------------------------------------
        If Err.Number > 0 Then
            ' Any error from the discards is treated as a lost port, using the same message text
            ' that ReadCFS compares against.
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' This handler passes True for ReadPOAO's alarm argument.
        Cancel = ReadPOAO(True)

        'Setting Parameters
        '-----------------------------------------------------------------------
        SettingParams(TimerSearch)

        ' SettingParams runs whether or not the read succeeded. Only the message depends on the
        ' result.
        If Not Cancel Then Exit Sub

        ' The text comes from language entry "0512" and is padded with ten spaces. The error boxes
        ' above use six.
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")
    End Sub
End Class
