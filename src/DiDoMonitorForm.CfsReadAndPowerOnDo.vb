' Reads and edits a digital-output module's version, communication fail-safe (CFS) states and
' timeout, and power-on output states over Modbus. Each read chooses RTU or ASCII framing from
' g_sProtocol and stops early when the shared g_strErrMessage is not "OK". Read results are spread
' into per-output image buttons whose Tag holds "0" or "1". Power-on buttons only change their Tag
' on screen: cmdUpdatePODO_Click packs all those Tags into one multiple-coil write, and
' cmdRestorePODO_Click reads them back from the device.
Option Strict Off
Option Explicit On

Partial Public Class DiDoMonitorForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads holding register 212 and turns the first two and next two response characters into
    ''' "hh.tt", so "0105" is stored as "01.05". On failure sVer is left as it was, and the text box
    ''' shows the previously stored version.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As System.Windows.Forms.TextBox)
        Dim strSend As String
        Dim sHundred As String
        Dim sTensAndUnits As String

        sHundred = ""
        sTensAndUnits = ""
        If g_sProtocol = "RTU" Then
            strSend = Modbus03H_RTU(g_iStation, 212, 1, False)
        Else
            strSend = Modbus03H_ASCII(g_iStation, 212, 1, False)
        End If

        If g_strErrMessage = "OK" And strSend <> "" Then
            sHundred = Mid(strSend, 1, 2)
            sTensAndUnits = Mid(strSend, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = sHundred & "." & sTensAndUnits
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
            End If
        End If
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer

    End Sub

    ''' <summary>
    ''' Reads CFS coils from address 48 and then the CFS timeout from register 64. Returns True on
    ''' success or when a stop is requested, and False on any error. It also returns False without
    ''' any query when g_sGartatiaKey equals "GartatiaKey".
    ''' </summary>
    Private Function ReadCFS(flgAlarm As Boolean) As Boolean
        Dim arrCFS() As String
        Dim strValue As String
        Dim strCFSValue As String

        Dim sHundred As String
        Dim sTensAndUnits As String
        Dim iValue As Integer
        Dim i As Integer


        If g_sGartatiaKey = "GartatiaKey" Then
            'Do Nothing
        Else
            If g_strErrMessage <> "OK" Then
                ReadCFS = False
                Exit Function
            End If

            strValue = ""
            ReDim arrCFS(_digitalOutputCount - 1)
            strCFSValue = ""
            ' Tags the next query in g_sLog with four characters of the group box caption and the
            ' step name.
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS1"
            If g_sProtocol = "RTU" Then
                strCFSValue = Modbus01H_RTU(g_iStation, 48, _digitalOutputCount, False)
            ElseIf g_sProtocol = "ASCII" Then
                strCFSValue = Modbus01H_ASCII(g_iStation, 48, _digitalOutputCount, False)
            End If


            ' A stop request ends the read and reports success, leaving the buttons as they were.
            If g_flgStopQuerying Then
                ReadCFS = True
                Exit Function
            End If

            If g_strErrMessage <> "OK" Or strCFSValue = "" Then
                ' A disconnected port drops the module's tree nodes. flgAlarm decides whether the
                ' outputs are cleared and the error is shown.
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
                If flgAlarm Then
                    ClearDIDOForTimeout("Disconnected")
                    MsgBox(g_strErrMessage & Space(6), vbExclamation, "DRADETO")
                End If
                ReadCFS = False
                Exit Function
            Else
                ' Coils come packed with the lowest coil in the lowest bit, so the bits are
                ' reversed to make character i+1 stand for output i. For more than 8 outputs, the
                ' first byte gives outputs 0–7 and only four bits of the second byte are kept,
                ' giving outputs 8–11.
                If _digitalOutputCount <= 8 Then
                    strCFSValue = HexToBin(strCFSValue)
                    strCFSValue = Reverse(strCFSValue)
                Else
                    sHundred = Mid$(strCFSValue, 1, 2)
                    sTensAndUnits = Mid$(strCFSValue, 3, 2)
                    sHundred = HexToBin(sHundred)
                    sHundred = Reverse(sHundred)
                    sTensAndUnits = HexToBin(sTensAndUnits)
                    sTensAndUnits = Strings.Left(Reverse(sTensAndUnits), 4)
                    strCFSValue = sHundred & sTensAndUnits
                End If

                ' A character other than "0" or "1", including the empty result past the end of
                ' the string, leaves that button unchanged. Image 5 means off and image 4 means
                ' on, the same as the power-on buttons.
                For i = 0 To _digitalOutputCount - 1
                    arrCFS(i) = Mid(strCFSValue, i + 1, 1)
                    If arrCFS(i) = "0" Then
                        cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images.Item(5)
                        cmdCommFailSafe(i).Tag = "0"
                    ElseIf arrCFS(i) = "1" Then
                        cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images.Item(4)
                        cmdCommFailSafe(i).Tag = "1"
                    End If
                Next i
                g_iSignalFrom = 2
                strValue = ""
                g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS2"
                If g_sProtocol = "RTU" Then
                    strValue = Modbus03H_RTU(g_iStation, 64, 1, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strValue = Modbus03H_ASCII(g_iStation, 64, 1, False)
                End If


                If g_flgStopQuerying Then
                    ReadCFS = True
                    Exit Function
                End If

                If g_strErrMessage <> "OK" Or strValue = "" Then
                    If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
                    If flgAlarm Then
                        ClearDIDOForTimeout("Disconnected")
                        MsgBox(g_strErrMessage & Space(6), vbExclamation, "DRADETO")
                    End If
                    ReadCFS = False
                    Exit Function
                Else

                    ' Option Strict Off lets the hex value come back into strValue as decimal
                    ' text. The register holds tenths of a unit, so "01F3" becomes "499", iValue
                    ' becomes 49, and the box shows 49 plus the separator plus "9", i.e. 49.9.
                    strValue = CInt("&H" & strValue)

                    ' CFS Timeout Value is 0~99.9
                    iValue = CInt(strValue) \ 10
                    txtTimeoutCFS.Text = iValue & g_sDecimalSeparator & Strings.Right(strValue, 1)
                    ReadCFS = True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Toggles one power-on button between off and on locally; nothing is sent until
    ''' cmdUpdatePODO_Click. The click is ignored while the tree is busy or after a comm error. When
    ''' updating is not allowed, message 9031 is shown instead.
    ''' </summary>
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)
        If g_isTreeProcessing Then Exit Sub
        If Not g_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space(6), vbInformation, "DRADETO")
            Exit Sub
        End If

        If g_strErrMessage <> "OK" Then
            Exit Sub
        End If

        If cmdPowerOnDO(Index).Tag = "0" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images.Item(4)
            cmdPowerOnDO(Index).Tag = "1"
        ElseIf cmdPowerOnDO(Index).Tag = "1" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images.Item(5)
            cmdPowerOnDO(Index).Tag = "0"
        End If

    End Sub
    ''' <summary>
    ''' Each of the eight wired buttons forwards its fixed index 0–7 to the shared handler.
    ''' </summary>
    Private Sub cmdPowerOnDO0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO0.Click
        Call cmdPowerOnDO_Click(0)
    End Sub
    Private Sub cmdPowerOnDO1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO1.Click
        Call cmdPowerOnDO_Click(1)
    End Sub
    Private Sub cmdPowerOnDO2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO2.Click
        Call cmdPowerOnDO_Click(2)
    End Sub
    Private Sub cmdPowerOnDO3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO3.Click
        Call cmdPowerOnDO_Click(3)
    End Sub
    Private Sub cmdPowerOnDO4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO4.Click
        Call cmdPowerOnDO_Click(4)
    End Sub
    Private Sub cmdPowerOnDO5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO5.Click
        Call cmdPowerOnDO_Click(5)
    End Sub
    Private Sub cmdPowerOnDO6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO6.Click
        Call cmdPowerOnDO_Click(6)
    End Sub
    Private Sub cmdPowerOnDO7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO7.Click
        Call cmdPowerOnDO_Click(7)
    End Sub
    ''' <summary>
    ''' Reloads the power-on states from the device, replacing any local toggles that were not yet
    ''' written.
    ''' </summary>
    Private Sub cmdRestorePODO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestorePODO.Click
        Dim flgReadPODO As Boolean

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        ' Any error while flushing the serial buffers is treated as a lost COM port. The flush
        ' stops stale bytes from mixing into the reply.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
        flgReadPODO = ReadPODO(True)

        ' SettingParams runs whether or not the read worked; the success message appears only
        ' after a good read.
        SettingParams(TimerSearch)

        If Not flgReadPODO Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), vbInformation, "DRADETO")
    End Sub
    ''' <summary>
    ''' Writes every power-on output Tag to coils starting at 0x20, the block ReadPODO reads.
    ''' </summary>
    Private Sub cmdUpdatePODO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim barrBin() As String
        Dim strBinary As String
        Dim strAddress As String
        Dim strSend As String
        Dim strReceive As String
        Dim i As Integer
        Dim X As Integer
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        strReceive = ""
        strBinary = ""
        ' Slots 1–10 each hold one hex nibble of four outputs; slot 0 is never used.
        ReDim barrBin(10)

        On Error Resume Next
        X = 0
        ' Each Tag is put in front of the string, so in a nibble the highest output is the
        ' leftmost bit. A "1" on output 1 alone gives "0010".
        For i = 0 To _digitalOutputCount - 1
            If cmdPowerOnDO(i).Tag = "0" Then
                strBinary = "0" & strBinary
            Else
                If cmdPowerOnDO(i).Tag = "1" Then
                    strBinary = "1" & strBinary
                End If
            End If
            ' Every fourth output closes a nibble, and the last output closes a partial one. With
            ' 6 outputs, outputs 0–3 fill slot 1 and outputs 4–5 fill slot 2, so X ends at 2.
            If (i + 1) Mod 4 = 0 Then
                X = X + 1
                barrBin(X) = BinToHex(strBinary)
                strBinary = ""
            ElseIf i = _digitalOutputCount - 1 Then ' final DO
                X = X + 1
                barrBin(X) = BinToHex(strBinary)
            End If
        Next
        ' An odd nibble count is padded with "0" so the last byte has both nibbles.
        If X Mod 2 = 1 Then barrBin(X + 1) = "0"
        ' To fix the over byte's problem for XV3000
        strReceive = barrBin(2) & barrBin(1) & barrBin(4) & barrBin(3) & barrBin(6) & barrBin(5) & barrBin(8) & barrBin(7) & barrBin(10) & barrBin(9)

        ' Slot pairs were swapped so the higher-output nibble comes first in each byte. With 8
        ' outputs and only outputs 0 and 5 on, slot 1 is "1" and slot 2 is "2", giving data "21".
        ' The write always uses RTU framing and station 0.
        strSend = Modbus0FH_RTU(0, &H20, _digitalOutputCount, strReceive) ' 32
        ' The expected reply is the start address and quantity as four hex digits each, so 8
        ' outputs expect "00200008". Any other reply counts as a timeout.
        strAddress = Strings.Right("000" & Hex(&H20), 4) & Strings.Right("000" & Hex(_digitalOutputCount), 4) ' 32

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf strSend <> strAddress Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
            Exit Sub
        Else
            SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbInformation, TimerSearch, True)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors ReadCFS's coil step for power-on states at coil address 32, filling cmdPowerOnDO. It
    ''' returns the same results, also returning False without a query when g_sGartatiaKey equals
    ''' "GartatiaKey".
    ''' </summary>
    Private Function ReadPODO(flgAlarm As Boolean) As Boolean
        Dim strReceive As String
        Dim barrDO() As String
        Dim sHundred As String
        Dim sTensAndUnits As String
        Dim i As Integer

        If g_sGartatiaKey = "GartatiaKey" Then
            'Do Nothing
        Else
            If g_strErrMessage <> "OK" Then
                ReadPODO = False
                Exit Function
            End If


            strReceive = ""
            ReDim barrDO(_digitalOutputCount - 1)
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO1"
            If g_sProtocol = "RTU" Then
                strReceive = Modbus01H_RTU(g_iStation, 32, _digitalOutputCount, False)
            ElseIf g_sProtocol = "ASCII" Then
                strReceive = Modbus01H_ASCII(g_iStation, 32, _digitalOutputCount, False)
            End If


            If g_flgStopQuerying Then
                ReadPODO = True
                Exit Function
            End If

            If g_strErrMessage <> "OK" Or strReceive = "" Then
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
                If flgAlarm Then
                    ClearDIDOForTimeout("Disconnected")
                    MsgBox(g_strErrMessage & Space(6), vbExclamation, "DRADETO")
                End If
                ReadPODO = False
                Exit Function
            Else
                ' Same bit unpacking as in ReadCFS: up to 8 outputs use one reversed byte, and
                ' more use one full byte plus four bits of the next.
                If _digitalOutputCount <= 8 Then
                    strReceive = HexToBin(strReceive)
                    strReceive = Reverse(strReceive)
                Else
                    sHundred = Mid$(strReceive, 1, 2)
                    sTensAndUnits = Mid$(strReceive, 3, 2)
                    sHundred = HexToBin(sHundred)
                    sHundred = Reverse(sHundred)
                    sTensAndUnits = HexToBin(sTensAndUnits)
                    sTensAndUnits = Strings.Left(Reverse(sTensAndUnits), 4)
                    strReceive = sHundred & sTensAndUnits
                End If

                For i = 0 To _digitalOutputCount - 1
                    barrDO(i) = Mid(strReceive, i + 1, 1)
                    If barrDO(i) = "0" Then
                        cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images.Item(5)
                        cmdPowerOnDO(i).Tag = "0"
                    ElseIf barrDO(i) = "1" Then
                        cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images.Item(4)
                        cmdPowerOnDO(i).Tag = "1"
                    End If
                Next i
                ReadPODO = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Enables or disables all the communication-parameter controls together, so they are locked
    ''' and unlocked as one group.
    ''' </summary>
    Private Sub SetComponents(IsEnabled As Boolean)
        txtDec.Enabled = IsEnabled
        cmdUp.Enabled = IsEnabled
        cmdDown.Enabled = IsEnabled
        cboBaudRate.Enabled = IsEnabled
        cboParity.Enabled = IsEnabled
        cboStopBits.Enabled = IsEnabled
        cboProtocol.Enabled = IsEnabled
        cmdUpdateModuleCommParameter.Enabled = IsEnabled
    End Sub
End Class
