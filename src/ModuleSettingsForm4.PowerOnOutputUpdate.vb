' Handles one button that validates thirty numeric text boxes spread over six tabs, writes them to
' the connected module as six blocks of registers, and then sets three coils from paired option
' buttons. All validation finishes before any serial traffic, so an out-of-range entry sends
' nothing. The writes are sequential, and the shared g_strErrMessage is checked right after each
' call. A failure at a later block stops the handler but leaves the earlier blocks already
' written. Threading is imported only for the pause between coil writes.
Imports System.Threading

Partial Public Class ModuleSettingsForm4
    Inherits Form

    ''' <summary>
    ''' The handler runs in three phases: normalize and validate each field group in tab order,
    ''' clear the serial buffers, then write the registers and coils. Values are read back from the
    ''' text boxes after validation, so the normalized text is what gets encoded.
    ''' </summary>
    Private Sub cmdUpdatePOAO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatePOAO.Click
        Dim i As Integer
        Dim sBuf() As String
        Dim strData As String, strModBus As String
        Dim strCoil As String

        Dim sVal As String

        ' If the shared pre-handler refuses the click, the handler leaves at once, before touching
        ' any field or the port.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' Val keeps only the leading numeric part of the text, so "12abc" becomes 12 and an empty
        ' or non-numeric box becomes 0. Writing it back means the user sees, and the later
        ' encoding uses, exactly the value that was checked.
        txtAQ0POAO.Text = Val(txtAQ0POAO.Text)
        txtAQ1POAO.Text = Val(txtAQ1POAO.Text)
        txtAQ2POAO.Text = Val(txtAQ2POAO.Text)
        txtAQ3POAO.Text = Val(txtAQ3POAO.Text)
        txtAQ4POAO.Text = Val(txtAQ4POAO.Text)
        txtAQ5POAO.Text = Val(txtAQ5POAO.Text)
        ' Each check below follows the same pattern: switch to the tab holding the field, focus
        ' it, show the localized range message, reset the cursor and re-enable TimerSearch before
        ' leaving. Fields are checked in order, so only the first bad value is reported. This
        ' group accepts 0 to 4000 inclusive.
        If (Val(txtAQ0POAO.Text) < 0 Or Val(txtAQ0POAO.Text) > 4000) Then
            TabSubPOAO.SelectedTab = TabAQPOAO
            txtAQ0POAO.Focus()
            ' The message appends the accepted range and six spaces of padding to localized string
            ' 9034, and every range message below uses the same layout.
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ1POAO.Text) < 0 Or Val(txtAQ1POAO.Text) > 4000) Then
            TabSubPOAO.SelectedTab = TabAQPOAO
            txtAQ1POAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ2POAO.Text) < 0 Or Val(txtAQ2POAO.Text) > 4000) Then
            TabSubPOAO.SelectedTab = TabAQPOAO
            txtAQ2POAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ3POAO.Text) < 0 Or Val(txtAQ3POAO.Text) > 4000) Then
            TabSubPOAO.SelectedTab = TabAQPOAO
            txtAQ3POAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ4POAO.Text) < 0 Or Val(txtAQ4POAO.Text) > 4000) Then
            TabSubPOAO.SelectedTab = TabAQPOAO
            txtAQ4POAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ5POAO.Text) < 0 Or Val(txtAQ5POAO.Text) > 4000) Then
            TabSubPOAO.SelectedTab = TabAQPOAO
            txtAQ5POAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If


        ' This group uses the same 0 to 4000 range but sits on its own tab, so a failure here
        ' selects TabPAPOAO instead.
        txtAQ0PAPOAO.Text = Val(txtAQ0PAPOAO.Text)
        txtAQ1PAPOAO.Text = Val(txtAQ1PAPOAO.Text)
        txtAQ2PAPOAO.Text = Val(txtAQ2PAPOAO.Text)
        txtAQ3PAPOAO.Text = Val(txtAQ3PAPOAO.Text)
        txtAQ4PAPOAO.Text = Val(txtAQ4PAPOAO.Text)
        txtAQ5PAPOAO.Text = Val(txtAQ5PAPOAO.Text)
        If (Val(txtAQ0PAPOAO.Text) < 0 Or Val(txtAQ0PAPOAO.Text) > 4000) Then
            TabSubPOAO.SelectedTab = TabPAPOAO
            txtAQ0PAPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ1PAPOAO.Text) < 0 Or Val(txtAQ1PAPOAO.Text) > 4000) Then
            TabSubPOAO.SelectedTab = TabPAPOAO
            txtAQ1PAPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ2PAPOAO.Text) < 0 Or Val(txtAQ2PAPOAO.Text) > 4000) Then
            TabSubPOAO.SelectedTab = TabPAPOAO
            txtAQ2PAPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ3PAPOAO.Text) < 0 Or Val(txtAQ3PAPOAO.Text) > 4000) Then
            TabSubPOAO.SelectedTab = TabPAPOAO
            txtAQ3PAPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ4PAPOAO.Text) < 0 Or Val(txtAQ4PAPOAO.Text) > 4000) Then
            TabSubPOAO.SelectedTab = TabPAPOAO
            txtAQ4PAPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ5PAPOAO.Text) < 0 Or Val(txtAQ5PAPOAO.Text) > 4000) Then
            TabSubPOAO.SelectedTab = TabPAPOAO
            txtAQ5PAPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If


        ' This group has a lower bound of 10 rather than 0, so the 0 that Val gives an empty box
        ' is rejected here, unlike in the groups above.
        txtAQ0PFPOAO.Text = Val(txtAQ0PFPOAO.Text)
        txtAQ1PFPOAO.Text = Val(txtAQ1PFPOAO.Text)
        txtAQ2PFPOAO.Text = Val(txtAQ2PFPOAO.Text)
        txtAQ3PFPOAO.Text = Val(txtAQ3PFPOAO.Text)
        txtAQ4PFPOAO.Text = Val(txtAQ4PFPOAO.Text)
        txtAQ5PFPOAO.Text = Val(txtAQ5PFPOAO.Text)
        ' An entry of 9.5 or 5 fails this check, and so does 10000.5.
        If (Val(txtAQ0PFPOAO.Text) < 10 Or Val(txtAQ0PFPOAO.Text) > 10000) Then
            TabSubPOAO.SelectedTab = TabPFPOAO
            txtAQ0PFPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ1PFPOAO.Text) < 10 Or Val(txtAQ1PFPOAO.Text) > 10000) Then
            TabSubPOAO.SelectedTab = TabPFPOAO
            txtAQ1PFPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ2PFPOAO.Text) < 10 Or Val(txtAQ2PFPOAO.Text) > 10000) Then
            TabSubPOAO.SelectedTab = TabPFPOAO
            txtAQ2PFPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ3PFPOAO.Text) < 10 Or Val(txtAQ3PFPOAO.Text) > 10000) Then
            TabSubPOAO.SelectedTab = TabPFPOAO
            txtAQ3PFPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ4PFPOAO.Text) < 10 Or Val(txtAQ4PFPOAO.Text) > 10000) Then
            TabSubPOAO.SelectedTab = TabPFPOAO
            txtAQ4PFPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ5PFPOAO.Text) < 10 Or Val(txtAQ5PFPOAO.Text) > 10000) Then
            TabSubPOAO.SelectedTab = TabPFPOAO
            txtAQ5PFPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If


        ' The range here is 0 to 100, which later encodes as words from "0000" to "0064".
        txtAQ0PRPOAO.Text = Val(txtAQ0PRPOAO.Text)
        txtAQ1PRPOAO.Text = Val(txtAQ1PRPOAO.Text)
        txtAQ2PRPOAO.Text = Val(txtAQ2PRPOAO.Text)
        txtAQ3PRPOAO.Text = Val(txtAQ3PRPOAO.Text)
        txtAQ4PRPOAO.Text = Val(txtAQ4PRPOAO.Text)
        txtAQ5PRPOAO.Text = Val(txtAQ5PRPOAO.Text)
        If (Val(txtAQ0PRPOAO.Text) < 0 Or Val(txtAQ0PRPOAO.Text) > 100) Then
            TabSubPOAO.SelectedTab = TabPRPOAO
            txtAQ0PRPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 100" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ1PRPOAO.Text) < 0 Or Val(txtAQ1PRPOAO.Text) > 100) Then
            TabSubPOAO.SelectedTab = TabPRPOAO
            txtAQ1PRPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 100" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ2PRPOAO.Text) < 0 Or Val(txtAQ2PRPOAO.Text) > 100) Then
            TabSubPOAO.SelectedTab = TabPRPOAO
            txtAQ2PRPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 100" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ3PRPOAO.Text) < 0 Or Val(txtAQ3PRPOAO.Text) > 100) Then
            TabSubPOAO.SelectedTab = TabPRPOAO
            txtAQ3PRPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 100" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ4PRPOAO.Text) < 0 Or Val(txtAQ4PRPOAO.Text) > 100) Then
            TabSubPOAO.SelectedTab = TabPRPOAO
            txtAQ4PRPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 100" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ5PRPOAO.Text) < 0 Or Val(txtAQ5PRPOAO.Text) > 100) Then
            TabSubPOAO.SelectedTab = TabPRPOAO
            txtAQ5PRPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 100" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' This group and the next have only three channels, which matches the three-word writes
        ' and the three passes of the coil loop further down.
        txtAQ0ABAPOAO.Text = Val(txtAQ0ABAPOAO.Text)
        txtAQ1ABAPOAO.Text = Val(txtAQ1ABAPOAO.Text)
        txtAQ2ABAPOAO.Text = Val(txtAQ2ABAPOAO.Text)
        If (Val(txtAQ0ABAPOAO.Text) < 0 Or Val(txtAQ0ABAPOAO.Text) > 4000) Then
            TabSubPOAO.SelectedTab = TabABAPOAO
            txtAQ0ABAPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ1ABAPOAO.Text) < 0 Or Val(txtAQ1ABAPOAO.Text) > 4000) Then
            TabSubPOAO.SelectedTab = TabABAPOAO
            txtAQ1ABAPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ2ABAPOAO.Text) < 0 Or Val(txtAQ2ABAPOAO.Text) > 4000) Then
            TabSubPOAO.SelectedTab = TabABAPOAO
            txtAQ2ABAPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' This is the same 10 to 10000 range as the group on TabPFPOAO, for three channels only.
        txtAQ0ABFPOAO.Text = Val(txtAQ0ABFPOAO.Text)
        txtAQ1ABFPOAO.Text = Val(txtAQ1ABFPOAO.Text)
        txtAQ2ABFPOAO.Text = Val(txtAQ2ABFPOAO.Text)
        If (Val(txtAQ0ABFPOAO.Text) < 10 Or Val(txtAQ0ABFPOAO.Text) > 10000) Then
            TabSubPOAO.SelectedTab = TabABFPOAO
            txtAQ0ABFPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ1ABFPOAO.Text) < 10 Or Val(txtAQ1ABFPOAO.Text) > 10000) Then
            TabSubPOAO.SelectedTab = TabABFPOAO
            txtAQ1ABFPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If (Val(txtAQ2ABFPOAO.Text) < 10 Or Val(txtAQ2ABFPOAO.Text) > 10000) Then
            TabSubPOAO.SelectedTab = TabABFPOAO
            txtAQ2ABFPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), vbExclamation + vbOKOnly, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' strCoil starts empty and is assigned only inside the coil loop, and sVal is rebuilt from
        ' scratch at the start of each block.
        strCoil = ""
        sVal = ""
        ReDim sBuf(10)

        ' From here on, runtime errors do not throw, and the handler relies on Err.Number and
        ' g_strErrMessage instead of exceptions.
        On Error Resume Next

        ' Emptying both serial buffers drops stale bytes, so the replies the Modbus helpers read
        ' belong to the requests sent below.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        ' A failure while clearing the buffers is treated as a lost port: the message names the
        ' COM port number, and ComIsDisconnected handles the rest.
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        '-----AQ-----
        i = txtAQ0POAO.Text
        ' Assigning the text to the Integer i rounds any fractional entry, so 3.7 is sent as 4.
        ' Each value then becomes exactly four hex digits by padding with three zeros and keeping
        ' the rightmost four characters. For example, 4000 gives Hex "FA0", then "000FA0", then
        ' "0FA0", and 10 gives "000A". Every accepted range fits in four digits, the largest being
        ' 10000 as "2710".
        strData = CStr(i)
        sVal = Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ1POAO.Text
        strData = CStr(i)
        ' Appending the channels in order builds one string of six four-digit words, 24 hex
        ' characters, with channel 0 first.
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ2POAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ3POAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ4POAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ5POAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        ' The third argument matches the number of four-digit words packed into sVal: six here,
        ' and three for the last two register blocks. The second argument differs per block: 32
        ' here, then 1488, 1504, 1520, 1536 and 1552.
        strModBus = Modbus10H_RTU(0, 32, 6, sVal)

        ' The outcome is read from the shared g_strErrMessage right after the call. A lost port
        ' removes the nodes for g_SelectedNode and stops. Any other message, or "OK" with an empty
        ' reply, is handled as a timeout: the form is cleared and SettingForTimeout reports the
        ' message.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Or (g_strErrMessage = "OK" And strModBus = "") Then
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbOKOnly + vbExclamation, TimerSearch, True)

            Exit Sub
        End If

        '-----Parameter A-----
        i = txtAQ0PAPOAO.Text
        strData = CStr(i)
        ' Assigning sVal here instead of appending starts a fresh payload for this block, and the
        ' same reset opens each later block.
        sVal = Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ1PAPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ2PAPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ3PAPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ4PAPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ5PAPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        ' Reaching this write means the previous block was already accepted, so a failure from
        ' here on leaves the module holding only part of the new values.
        strModBus = Modbus10H_RTU(0, 1488, 6, sVal)

        ' This is the same three-way outcome check as after the first write, and it is repeated
        ' after every register block.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Or (g_strErrMessage = "OK" And strModBus = "") Then
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbOKOnly + vbExclamation, TimerSearch, True)
            Exit Sub
        End If

        '-----Parameter F-----
        i = txtAQ0PFPOAO.Text
        strData = CStr(i)
        sVal = Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ1PFPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ2PFPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ3PFPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ4PFPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ5PFPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        ' This write runs only after the two earlier blocks succeeded, and validation kept each
        ' value between 10 and 10000, so every word lies between "000A" and "2710".
        strModBus = Modbus10H_RTU(0, 1504, 6, sVal)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Or (g_strErrMessage = "OK" And strModBus = "") Then
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbOKOnly + vbExclamation, TimerSearch, True)
            Exit Sub
        End If

        '-----Parameter R-----
        i = txtAQ0PRPOAO.Text
        strData = CStr(i)
        sVal = Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ1PRPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ2PRPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ3PRPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ4PRPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ5PRPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        ' This block's words range from "0000" to "0064" because of the 0 to 100 limit checked
        ' above.
        strModBus = Modbus10H_RTU(0, 1520, 6, sVal)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Or (g_strErrMessage = "OK" And strModBus = "") Then
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbOKOnly + vbExclamation, TimerSearch, True)
            Exit Sub
        End If

        '-----Analog Value-----
        i = txtAQ0ABAPOAO.Text
        strData = CStr(i)
        sVal = Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ1ABAPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ2ABAPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        ' This block and the next send only three words, so the count argument drops to 3 and sVal
        ' holds 12 hex characters.
        strModBus = Modbus10H_RTU(0, 1536, 3, sVal)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Or (g_strErrMessage = "OK" And strModBus = "") Then
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbOKOnly + vbExclamation, TimerSearch, True)
            Exit Sub
        End If

        '-----Analog Cut Off Frequency-----
        i = txtAQ0ABFPOAO.Text
        strData = CStr(i)
        sVal = Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ1ABFPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        i = txtAQ2ABFPOAO.Text
        strData = CStr(i)
        sVal = sVal & Microsoft.VisualBasic.Right("000" & Hex(strData), 4)

        ' This is the last register block, and once it succeeds the handler moves on to the coil
        ' writes.
        strModBus = Modbus10H_RTU(0, 1552, 3, sVal)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Or (g_strErrMessage = "OK" And strModBus = "") Then
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbOKOnly + vbExclamation, TimerSearch, True)
            Exit Sub
        End If

        '-----AQ Auto/Default-----
        For i = 0 To 2
            ' The loop reuses i as the channel index 0 to 2 and reads the matching entries of the
            ' two option button arrays. "00" is chosen when the first option is checked and "FF"
            ' when the second is. If neither is checked, strCoil keeps its value from the previous
            ' pass, which is the empty string on the first pass.
            If _digitalOutputZeroOptions(i).Checked = True Then
                strCoil = "00"
            ElseIf optAQn1ABDPOAO(i).Checked = True Then
                strCoil = "FF"
            End If
            sVal = strCoil & "00"

            ' The coil write goes through the RTU or ASCII helper, depending on g_sProtocol, and
            ' addresses station g_iStation. The coil addresses are 128, 129 and 130 for i = 0, 1
            ' and 2.
            If g_sProtocol = "RTU" Then
                strModBus = Modbus05H_RTU(g_iStation, 128 + i, strCoil)
            ElseIf g_sProtocol = "ASCII" Then
                strModBus = Modbus05H_ASCII(g_iStation, 128 + i, strCoil)
            End If

            ' Unlike the register blocks, a lost port here calls ComIsDisconnected instead of
            ' RemoveModuleNodes, and a timeout passes False instead of True to SettingForTimeout.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            ElseIf g_strErrMessage = "OK" And strModBus <> "" Then
                ' A successful coil write is followed by a pause whose length Delay derives from
                ' g_iBaudRate, so the next request is not sent straight after the reply.
                Thread.Sleep(Delay(g_iBaudRate))
            Else
                ClearFormForTimeout("Disconnected")
                SettingForTimeout(g_strErrMessage, vbOKOnly + vbExclamation, TimerSearch, False)
                Exit Sub
            End If
        Next i


        ' This line is reached only when all six register blocks and all three coil writes
        ' succeeded, and the success text is padded with six spaces like the range messages above.
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbOKOnly + vbInformation, TimerSearch, True)

    End Sub

End Class
