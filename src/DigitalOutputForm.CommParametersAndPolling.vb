' Shows and edits the serial settings of the selected module, reads its power-on output states,
' and polls it on a timer. TimerSearch_Tick drives the work: while the status text is not
' "Polling", it calls ReadModuleCommParameters, ReadVersion, ReadPODO and ReadCFS once, then sets
' the status to "Polling". ClearDIDOForTimeout sets the status to something else, so the next good
' tick reads everything again. All of these methods share the global error text g_strErrMessage
' and the protocol in g_sProtocol. Cached per-module values in g_arrCOMModule fill the fields
' whenever a read fails.
Partial Public Class DigitalOutputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the output coils with function 01H and stores each bit on a cmdPowerOnDO button as an
    ''' image and a "0"/"1" Tag. It returns True on success, and also when querying is stopped after
    ''' the read. When flgAlarm is set, a failure also clears the display and shows a message box.
    ''' </summary>
    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        Dim sEven As String
        Dim sOdd As String
        Dim sRet As String
        Dim sPODO() As String
        Dim i As Integer

        ' When the key equals this literal, no read is made and the function returns its default
        ' value, False.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        If Not g_strErrMessage = "OK" Then
            ReadPODO = False
            Exit Function
        End If

        sRet = ""

        ' There is one character slot per output, so indexes run from 0 to _digitalOutputCount -
        ' 1.
        ReDim sPODO(_digitalOutputCount - 1)

        ' The log tag is characters 2 to 5 of the group box caption, followed by the step name.
        g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadPODO1"

        ' Any protocol other than RTU or ASCII leaves sRet empty, and the check below treats that
        ' as a failed read.
        If g_sProtocol = "RTU" Then
            sRet = Modbus01H_RTU(g_iStation, 32, _digitalOutputCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRet = Modbus01H_ASCII(g_iStation, 32, _digitalOutputCount, False)
        End If

        ' Stopping is checked only after the read returns, so a stop request leaves the buttons
        ' unchanged but still reports success.
        If g_flgStopQuerying = True Then
            ReadPODO = True
            Exit Function
        End If

        If g_strErrMessage = "OK" AndAlso Not (sRet = "") Then
        Else
            ' Only the exact "COMn disconnected" text removes the module nodes from the tree.
            ' Other errors, such as a timeout, keep them.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            ReadPODO = False
            Exit Function
        End If

        ' Up to eight outputs fit in one reply byte, which becomes a bit string through HexToBin
        ' and Reverse.
        If _digitalOutputCount <= 8 Then
            sRet = HexToBin(sRet)
            sRet = Reverse(sRet)
        Else
            ' With more than eight outputs, the reply holds two bytes as four hex characters. The
            ' first byte gives the first group of bits. Only the first four characters of the
            ' second byte, after Reverse, are kept, so at most 12 states are produced.
            sEven = Mid(sRet, 1, 2)
            sOdd = Mid(sRet, 3, 2)
            sEven = HexToBin(sEven)
            sEven = Reverse(sEven)
            sOdd = HexToBin(sOdd)
            sOdd = Microsoft.VisualBasic.Left(Reverse(sOdd), 4)
            sRet = sEven + sOdd
        End If

        For i = 0 To _digitalOutputCount - 1
            sPODO(i) = Mid(sRet, i + 1, 1)
            ' Image 4 marks an output that is on and image 5 one that is off. Any other character
            ' leaves that button as it was.
            If sPODO(i) = "0" Then
                cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images(5)
                cmdPowerOnDO(i).Tag = "0"
            ElseIf sPODO(i) = "1" Then
                cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images(4)
                cmdPowerOnDO(i).Tag = "1"
            End If
        Next
        ReadPODO = True
    End Function

    ''' <summary>
    ''' Station, protocol and serial fields can be edited only when this is passed True.
    ''' ReadModuleCommParameters passes True in update mode and False otherwise.
    ''' </summary>
    Private Sub SetComponents(ByVal IsEnabled As Boolean)

        txtDec.Enabled = IsEnabled
        cmdUp.Enabled = IsEnabled
        cmdDown.Enabled = IsEnabled
        cboBaudRate.Enabled = IsEnabled
        cboParity.Enabled = IsEnabled
        cboStopBits.Enabled = IsEnabled
        cboProtocol.Enabled = IsEnabled

        cmdUpdateModuleCommParameter.Enabled = IsEnabled

    End Sub

    ''' <summary>
    ''' Reads station, protocol, baud rate, parity, stop bits and wait time with one 03H request for
    ''' six registers from 299. Each register is four hex characters of the reply. If the read
    ''' fails, each field falls back to the cached module info or the global settings.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)

        Dim sTemp As Integer
        Dim sModuleType As String
        Dim i As Integer
        Dim sRet As String
        Dim sStationDec As String

        sRet = ""

        ' In update mode the first three characters are dropped and station 0 is used. Otherwise
        ' the station sits in brackets: for "(12)Name", InStr gives 4, the caption becomes "Name",
        ' and Val("12") gives station 12.
        If g_flgUpdate Then
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            SetComponents(True)
        Else
            sTemp = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - sTemp)
            g_iStation = Val(Mid(sWholeModuleType, 2, sTemp - 2))
            SetComponents(False)
        End If
        ' The tree node index selects the cache entry in arrModuleInfo that is read and written
        ' below.
        g_iModInfoIndex = g_SelectedNode.Index

        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
        Else
            sStationDec = ""
            sModuleType = ""

            ' The flag stays set only while the request is in progress.
            g_isInSearching = True

            g_sLog = Mid(grpARModules.Text, 2, 4) + "ReadModule"

            ' A read is attempted only when no error is pending. Otherwise sRet stays empty and
            ' every field below uses its fallback.
            If g_sProtocol = "RTU" AndAlso g_strErrMessage = "OK" Then
                sRet = Modbus03H_RTU(g_iStation, 299, 6, False)
            ElseIf g_sProtocol = "ASCII" AndAlso g_strErrMessage = "OK" Then
                sRet = Modbus03H_ASCII(g_iStation, 299, 6, False)
            End If

            g_isInSearching = False

            ' A stop request ends the method here, leaving the fields as they were.
            If g_flgStopQuerying Then Exit Sub

            ' Register 1 holds the station. A value of "000C" gives 12, Hex gives "C", and padding
            ' shows "0C".
            If g_strErrMessage = "OK" AndAlso Not (sRet = "") Then
                sModuleType = Mid(sRet, 1, 4)
                i = Val("&H" & sModuleType)
                sStationDec = Hex(i)
                txtHex.Text = IIf(Len(sStationDec) = 1, "0" & sStationDec, sStationDec)

                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = i
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
                ' The star marks an address read through station 0 in update mode. It is added
                ' after the cache is written, so the cache keeps the plain hex.
                If g_iStation = 0 Then txtHex.Text = "*" & txtHex.Text
                txtDec.Text = i
            ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            Else
                txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
                txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
                If g_flgUpdate Then txtHex.Text = "*" & txtHex.Text
            End If

            ' Register 2 holds the protocol code, 0 to 2. An unknown code leaves the combo text
            ' unchanged.
            If g_strErrMessage = "OK" AndAlso Not (sRet = "") Then
                sModuleType = Mid(sRet, 5, 4)
                If sModuleType = "0000" Then
                    cboProtocol.Text = "Modbus-RTU"
                ElseIf sModuleType = "0001" Then
                    cboProtocol.Text = "Modbus-ASCII"
                ElseIf sModuleType = "0002" Then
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

            ' Register 3 is a baud index from "0000" to "000F". For example, "0003" shows 9600,
            ' and unmatched codes leave the combo as it was.
            If g_strErrMessage = "OK" AndAlso Not (sRet = "") Then
                sModuleType = Mid(sRet, 9, 4)
                If sModuleType = "0000" Then
                    cboBaudRate.Text = "1200"
                ElseIf sModuleType = "0001" Then
                    cboBaudRate.Text = "2400"
                ElseIf sModuleType = "0002" Then
                    cboBaudRate.Text = "4800"
                ElseIf sModuleType = "0003" Then
                    cboBaudRate.Text = "9600"
                ElseIf sModuleType = "0004" Then
                    cboBaudRate.Text = "14400"
                ElseIf sModuleType = "0005" Then
                    cboBaudRate.Text = "19200"
                ElseIf sModuleType = "0006" Then
                    cboBaudRate.Text = "28800"
                ElseIf sModuleType = "0007" Then
                    cboBaudRate.Text = "38400"
                ElseIf sModuleType = "0008" Then
                    cboBaudRate.Text = "57600"
                ElseIf sModuleType = "0009" Then
                    cboBaudRate.Text = "115200"
                ElseIf sModuleType = "000A" Then
                    cboBaudRate.Text = "230400"
                ElseIf sModuleType = "000B" Then
                    cboBaudRate.Text = "460800"
                ElseIf sModuleType = "000C" Then
                    cboBaudRate.Text = "921600"
                ElseIf sModuleType = "000D" Then
                    cboBaudRate.Text = "1843200"
                ElseIf sModuleType = "000E" Then
                    cboBaudRate.Text = "3686400"
                ElseIf sModuleType = "000F" Then
                    cboBaudRate.Text = "4500000"
                End If
            Else
                cboBaudRate.Text = g_iBaudRate
            End If

            ' Register 4 is the parity code. On failure the first character of g_sSettings, n, o
            ' or e, is turned into the same code. For example, "e" gives "0002", which shows Even.
            If g_strErrMessage = "OK" AndAlso Not (sRet = "") Then
                sModuleType = Mid(sRet, 13, 4)
            Else
                sModuleType = Mid(g_sSettings, 1, 1)
                If sModuleType = "n" Then
                    sModuleType = "0000"
                ElseIf sModuleType = "o" Then
                    sModuleType = "0001"
                ElseIf sModuleType = "e" Then
                    sModuleType = "0002"
                End If
            End If
            If sModuleType = "0000" Then
                cboParity.Text = "None"
            ElseIf sModuleType = "0001" Then
                cboParity.Text = "Odd"
            ElseIf sModuleType = "0002" Then
                cboParity.Text = "Even"
            End If

            ' Register 5 is the stop-bit code. On failure the fifth character of g_sSettings, "1"
            ' or "2", is turned into "0000" or "0001".
            If g_strErrMessage = "OK" AndAlso Not (sRet = "") Then
                sModuleType = Mid(sRet, 17, 4)
            Else
                sModuleType = Mid(g_sSettings, 5, 1)
                If sModuleType = "1" Then
                    sModuleType = "0000"
                ElseIf sModuleType = "2" Then
                    sModuleType = "0001"
                End If
            End If
            If sModuleType = "0000" Then
                cboStopBits.Text = "1"
            ElseIf sModuleType = "0001" Then
                cboStopBits.Text = "2"
            End If

            ' Register 6 is the wait time. A good read is saved into the cache.
            If g_strErrMessage = "OK" AndAlso Not (sRet = "") Then
                sModuleType = Mid(sRet, 21, 4)
                i = GetHexValue(sModuleType)
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = i
            Else
                i = g_iWaitTime
            End If

            If g_strErrMessage = "OK" AndAlso Not (sRet = "") Then
                ReadVersion(txtVer)
            Else
                txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
            End If

            ' The CS fields are never read from the module here. They always come from the cache.
            txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
            txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
        End If

    End Sub

    ''' <summary>
    ''' Grays every output, fail-safe and power-on button with image 5 and blanks both text boxes.
    ''' Writing sPassMsg to the status bar also means the next good tick reads the parameters again.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim i As Integer

        For i = 0 To _digitalOutputCount - 1
            cmdDO(i).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images(5)
        Next i
        txtTimeoutCFS.Text = ""
        txtDO.Text = ""

        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)

    End Sub

    ''' <summary>
    ''' The station steps up and wraps from 255 back to 1. Text that reads as 0 steps to 1.
    ''' </summary>
    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub

    ''' <summary>
    ''' The station steps down and wraps from 1, or anything lower, to 255.
    ''' </summary>
    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub

    ''' <summary>
    ''' Empty or zero text becomes 1, because Val("") is 0. Values above 255 are clamped to 255.
    ''' </summary>
    Private Sub txtDec_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDec.Leave
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub

    ''' <summary>
    ''' Only digits (codes 48 to 57) and Backspace (code 8) pass. Any other key is replaced by a
    ''' null character, so it is not typed.
    ''' </summary>
    Private Sub txtDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        If (Not (Asc(e.KeyChar) = 8) AndAlso ((Asc(e.KeyChar) < 48) OrElse (Asc(e.KeyChar) > 57))) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Delete raises no KeyPress, so the text is saved here and put back in KeyUp. Together with
    ''' the KeyPress handler, this keeps the combo text from being edited by keyboard. The same
    ''' pattern is used for parity, stop bits and protocol, and all four share m_sPreCboText and
    ''' m_flgPressDel.
    ''' </summary>
    Private Sub cboBaudRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    ''' <summary>
    ''' This restores the text only if the matching KeyDown was Delete.
    ''' </summary>
    Private Sub cboBaudRate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        If m_flgPressDel = True Then
            cboBaudRate.Text = m_sPreCboText
        End If

    End Sub

    ''' <summary>
    ''' Every typed character is swallowed, so a value can only be picked from the list.
    ''' </summary>
    Private Sub cboBaudRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboParity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If

    End Sub

    Private Sub cboParity_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        If m_flgPressDel = True Then
            cboParity.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboParity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboStopBits_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboStopBits_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
        If m_flgPressDel = True Then
            cboStopBits.Text = m_sPreCboText
        End If
    End Sub
    Private Sub cboStopBits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboProtocol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If

    End Sub

    Private Sub cboProtocol_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp
        If m_flgPressDel = True Then
            cboProtocol.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboProtocol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' The timer tick handles any pending reload, refreshes outputs when asked, reads the module
    ''' once per entry into polling, and then retunes its own interval to the time the tick took.
    ''' </summary>
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        Dim sModule As String
        Dim mDiff As Long
        Dim mNow As Long
        Dim nDiff As Long
        Dim nNow As Long

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' A failed reload clears the display and skips the rest of this tick.
        If g_flgReloadFrom Then
            frm1057_Load(sender, e)
            g_flgReloadFrom = False
            If Not g_strErrMessage = "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' A lost port stops the timer for good. Only code elsewhere can enable it again.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        ' Ticks are 100 ns units, so dividing by 10000 gives milliseconds.
        nNow = Now.Ticks / 10000
        If g_flgQueryDIDO Then
            Application.DoEvents()
            DisplayDIDO()
        End If

        ' DisplayDIDO can disable the timer, which is checked again here.
        If Not TimerSearch.Enabled Then Exit Sub
        ' This error text is cleared back to "OK" and the rest of this tick is skipped, so polling
        ' goes on at the next tick.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then Exit Sub

        If g_strErrMessage = "OK" Then
            ' The status text acts as a once-only guard, so the parameter and state reads run only
            ' on the first good tick after a reset.
            If frmMainMDI.Status4.Text <> "Polling" Then
                sModule = g_SelectedNode.Text
                ReadModuleCommParameters(sModule)
                If g_flgUpdate Then
                Else
                    ReadVersion(txtVer)
                End If
                ReadPODO(False)
                ReadCFS(False)
            End If
            frmMainMDI.Status4.Text = "Polling"

        ElseIf g_strErrMessage = "Mismatched module" Then
            ClearDIDOForTimeout(g_strErrMessage)
        Else
            ClearDIDOForTimeout("Disconnected")
        End If

        ' Errors from here on are ignored, so a failed interval update does not interrupt polling.
        On Error Resume Next

        nDiff = Now.Ticks / 10000
        mDiff = nDiff - nNow + 50 '多50 是保險, 怕兩次抓的值都有數字剛好被砍掉
        ' The interval changes only when it differs from the measured time by more than 50 ms. For
        ' example, a 180 ms tick gives mDiff 230, and an interval of 100 becomes 330.
        If Math.Abs(TimerSearch.Interval - mDiff) > 50 Then TimerSearch.Interval = mDiff + 100

    End Sub

    ''' <summary>
    ''' The module name is rebuilt from a reply: the first four characters are kept as text, and the
    ''' next two bytes are hex character codes. For "1234", "41", "00" this gives "1234A", which
    ''' must equal g_sModuleType.
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim sAscii As String
        Dim sLetter01 As String
        Dim sLetter02 As String
        Dim i As Integer
        Dim j As Integer

        sAscii = Mid(sRet, 1, 4)
        sLetter01 = Mid(sRet, 5, 2)
        sLetter02 = Mid(sRet, 7, 2)

        i = Val("&H" + sLetter01)
        j = Val("&H" + sLetter02)
        ' A zero byte adds nothing, which allows names with fewer than two suffix letters.
        If i = 0 Then
            sLetter01 = ""
        Else
            sLetter01 = Chr(i)
        End If
        If j = 0 Then
            sLetter02 = ""
        Else
            sLetter02 = Chr(j)
        End If
        sAscii = sAscii & sLetter01 & sLetter02

        If g_sModuleType = sAscii Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
