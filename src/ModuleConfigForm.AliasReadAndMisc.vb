' Handles the alias, analog-offset and miscellaneous controls of the module configuration form,
' using Modbus over TCP or RTU depending on _useTcp. ReadData decodes register blocks into the DI,
' AI and AQ alias text boxes. ReadMisc fills the AI offset boxes from four registers at address
' 225 through GetReadValue. cmdUpdateMisc_Click writes them back through GetWriteValue and then
' calls ReadMisc again so the boxes show what the device holds. Read and write paths first check
' g_strErrMessage and rely on it to report link failures, and the button handlers pass TimerSearch
' through CommandButtonPreHandle and the Setting* helpers around each exchange.
Partial Public Class ModuleConfigForm
    Inherits System.Windows.Forms.Form

    Private Sub ReadData(ByVal iAddr As Integer, ByVal iCount As Integer, ByVal iText As Integer)


        Dim iCnt As Integer
        Dim sTemp As String
        Dim sData As String
        Dim iAsc As Integer
        Dim sAlias As String
        Dim strReadData As String
        Dim m As Integer

        ' Returns before any bus traffic when the key global holds this literal.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' A link error left from an earlier exchange stops the read, so old failures are not
        ' overwritten by new traffic.
        If g_strErrMessage <> "OK" Then
            Exit Sub
        End If

        ' Records a log tag built from four characters of the group caption and the target kind.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadData" & iText

        'It will return a string
        If _useTcp Then
            ' Each alias takes 10 registers, so iCount aliases need iCount * 10 registers. The
            ' reply is a hex string with 4 characters per register.
            strReadData = Modbus03H_TCP(g_iStation, iAddr, iCount * 10, False)
        Else
            strReadData = Modbus03H_RTU(g_iStation, iAddr, iCount * 10, False)
        End If

        For m = 0 To iCount - 1
            ' Slices out the 40 hex characters (10 registers) that belong to alias m.
            sData = Mid(strReadData, m * 40 + 1, 40)
            sTemp = ""
            sAlias = ""
            iCnt = 0
            ' Only the first 8 registers of each block are decoded, one character per register, so
            ' an alias holds at most 8 characters.
            For iCnt = 0 To 7
                sTemp = Mid(sData, iCnt * 4 + 1, 4)
                ' Example: "0041" gives 65, which becomes "A". Only space, digits and ASCII
                ' letters are kept. Any other code, including 0 padding, is dropped silently.
                iAsc = Val("&H" + sTemp)
                If iAsc = 32 Then
                    sAlias = sAlias & Chr(iAsc)
                ElseIf iAsc >= 48 And iAsc <= 57 Then
                    sAlias = sAlias & Chr(iAsc)
                ElseIf iAsc >= 65 And iAsc <= 90 Then
                    sAlias = sAlias & Chr(iAsc)
                ElseIf iAsc >= 97 And iAsc <= 122 Then
                    sAlias = sAlias & Chr(iAsc)
                End If

            Next

            ' iText picks the target array: 1 is DI, 3 is AI and 4 is AQ. Any other value decodes
            ' the data but writes nothing.
            If iText = 1 Then
                txtDIAlias(m).Text = Trim(sAlias)
            ElseIf iText = 3 Then
                txtAIAlias(m).Text = Trim(sAlias)
            ElseIf iText = 4 Then
                txtAQAlias(m).Text = Trim(sAlias)
            End If

        Next

    End Sub

    Private Sub cmdClearAlias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearAlias.Click
        Dim i As Integer
        ' Clears every alias box in all three arrays, whatever their lengths.
        For i = 0 To UBound(txtDIAlias)
            txtDIAlias(i).Text = ""
        Next
        For i = 0 To UBound(txtAQAlias)
            txtAQAlias(i).Text = ""
        Next
        For i = 0 To UBound(txtAIAlias)
            txtAIAlias(i).Text = ""
        Next
    End Sub

    Private Sub cmdDefaultAlias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefaultAlias.Click
        Dim i As Integer
        ' Default names are the kind prefix plus the zero-based index, such as "DI0" and "AQ3".
        For i = 0 To UBound(txtDIAlias)
            txtDIAlias(i).Text = "DI" & i
        Next
        For i = 0 To UBound(txtAQAlias)
            txtAQAlias(i).Text = "AQ" & i
        Next
        For i = 0 To UBound(txtAIAlias)
            txtAIAlias(i).Text = "AI" & i
        Next
    End Sub

    Private Sub txtAIOffset0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset0.KeyPress
        ' Accepts the locale decimal separator, minus, backspace (8) and digits 0 to 9. Any other
        ' key is cancelled by replacing it with Chr(0). The other three offset boxes use the same
        ' filter.
        If e.KeyChar = g_sDecimalSeparator Then
        ElseIf e.KeyChar = "-" Then
        Else
            If Asc(e.KeyChar) = 8 Then
            ElseIf Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAIOffset1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset1.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then
        ElseIf e.KeyChar = "-" Then
        Else
            If Asc(e.KeyChar) = 8 Then
            ElseIf Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAIOffset2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset2.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then
        ElseIf e.KeyChar = "-" Then
        Else
            If Asc(e.KeyChar) = 8 Then
            ElseIf Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAIOffset3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset3.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then
        ElseIf e.KeyChar = "-" Then
        Else
            If Asc(e.KeyChar) = 8 Then
            ElseIf Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub cmdRestoreMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreMisc.Click
        Dim flg As Boolean

        If Not CommandButtonPreHandle(TimerSearch) Then
            Exit Sub
        End If

        ' From here, runtime errors do not throw. Err.Number is checked after the buffer discards
        ' to detect a closed serial port.
        On Error Resume Next

        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' The read result is held so that SettingParams still runs when the read fails. Only a
        ' success shows the message box.
        flg = ReadMisc(False)

        SettingParams(TimerSearch)

        If Not flg Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Device Utility")

    End Sub

    ''' <summary>
    ''' Returns True only when all offset boxes were filled. flgAlarm decides whether a failure is
    ''' also shown to the user.
    ''' </summary>
    Private Function ReadMisc(ByVal flgAlarm As Boolean) As Boolean

        Dim strReadData As String
        Dim sData As String
        Dim i As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Return False

        If g_strErrMessage <> "OK" Then
            Return False
        End If

        'It will return a string
        strReadData = ""
        If _useTcp Then
            ' Reads 4 registers starting at 225, one per AI offset box, giving 16 hex characters.
            strReadData = Modbus03H_TCP(g_iStation, 225, 4, False)
        Else
            strReadData = Modbus03H_RTU(g_iStation, 225, 4, False)
        End If

        ' A lost serial port removes the selected module's nodes instead of clearing its values.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Return False
        End If

        ' An empty reply counts as a failure even when the status is "OK".
        If g_strErrMessage <> "OK" OrElse strReadData = "" Then
            ClearDIDOForTimeout(g_strErrMessage)

            If flgAlarm Then MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Device Utility")

            Return False
        End If

        ' Each box takes the 4 hex characters at offset i * 4. This assumes there are no more
        ' boxes than the 4 registers read.
        For i = 0 To UBound(txtAIOffset)
            sData = Mid(strReadData, i * 4 + 1, 4)
            txtAIOffset(i).Text = GetReadValue(sData)
        Next

        Return True

    End Function

    ''' <summary>
    ''' Turns a 16-bit register into a signed value in hundredths with two decimals. Values above
    ''' 32767 are treated as negative by subtracting them from 65536.
    ''' </summary>
    Private Function GetReadValue(ByVal sHex As String) As String
        Dim iVal As Integer
        Dim iLen As Integer
        Dim sReadValue As String

        iVal = GetHexValue(sHex)
        ' Example: 1234 gives "12" & separator & "34". 5 is padded to "0.05" and 42 to "0.42",
        ' shown here with a dot separator.
        If iVal <= 32767 Then
            sReadValue = iVal
            iLen = Len(CStr(iVal))
            If iLen = 1 Then
                sReadValue = "0" & g_sDecimalSeparator & "0" & sReadValue
            ElseIf iLen = 2 Then
                sReadValue = "0" & g_sDecimalSeparator & sReadValue
            Else
                sReadValue = iVal \ 100 & g_sDecimalSeparator & Microsoft.VisualBasic.Right(sReadValue, 2)
            End If
        Else
            ' Example: 65535 gives 1, which formats as "0.01" and then becomes "-0.01".
            iVal = 65536 - iVal
            sReadValue = iVal
            iLen = Len(CStr(iVal))
            If iLen = 1 Then
                sReadValue = "0" & g_sDecimalSeparator & "0" & sReadValue
            ElseIf iLen = 2 Then
                sReadValue = "0" & g_sDecimalSeparator & sReadValue
            Else
                sReadValue = iVal \ 100 & g_sDecimalSeparator & Microsoft.VisualBasic.Right(sReadValue, 2)
            End If
            sReadValue = "-" & sReadValue
        End If
        Return sReadValue
    End Function


    Private Sub cmdUpdateMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateMisc.Click
        Dim strReadData As String
        Dim strWriteData As String
        Dim i, j, k As Integer

        If Not CommandButtonPreHandle(TimerSearch) Then
            Exit Sub
        End If

        ' A device that reports normal mode refuses the update and shows a warning.
        If isInNormalMode() Then
            SettingForUpdateOK(LoadLangString("0922"), MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        For i = 0 To UBound(txtAIOffset)
            ' Each failed check moves focus to the bad box, restores the cursor and re-enables
            ' TimerSearch before leaving.
            If Not IsNumeric(txtAIOffset(i).Text) Then
                txtAIOffset(i).Focus()
                MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "Device Utility")
                Me.Cursor = Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next

        For j = 0 To UBound(txtAIOffset)
            ' ±327.67 is the largest magnitude that fits the signed hundredths encoding of
            ' GetWriteValue.
            If CDbl(txtAIOffset(j).Text) < -327.67 OrElse CDbl(txtAIOffset(j).Text) > 327.67 Then
                txtAIOffset(j).Focus()
                MsgBox(LoadLangString("9034") & " -327" & g_sDecimalSeparator & "67 ~ 327" & g_sDecimalSeparator & "67" & Space(6), MsgBoxStyle.Exclamation, "Device Utility")
                Me.Cursor = Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next

        strWriteData = ""

        On Error Resume Next

        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Joins 4 hex characters per box in index order, matching the register order read by
        ' ReadMisc.
        For k = 0 To UBound(txtAIOffset)
            strWriteData = strWriteData & GetWriteValue(txtAIOffset(k).Text)
        Next

        If _useTcp Then
            ' Writes 4 registers at address 225 with function 10H. Station 0 is passed here, while
            ' the reads use g_iStation.
            strReadData = Modbus10H_TCP(0, 225, 4, strWriteData)
        Else
            strReadData = Modbus10H_RTU(0, 225, 4, strWriteData)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If g_strErrMessage <> "OK" OrElse strReadData = "" Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        ' Waits 100 ms and reads back, so the boxes show the values the device now holds.
        System.Threading.Thread.Sleep(100)
        ReadMisc(False)

        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' The text argument is converted to Single on the call. The value is scaled by 100 and rounded
    ''' to an integer, and negatives are stored as 65536 minus their magnitude.
    ''' </summary>
    Private Function GetWriteValue(ByVal sngWrite As Single) As String
        Dim iVal As Integer
        Dim sWriteValue As String

        If sngWrite >= 0 AndAlso sngWrite <= 327.67 Then
            iVal = (sngWrite * 100)
        Else
            sngWrite = sngWrite * -1
            iVal = (sngWrite * 100)
            iVal = 65536 - iVal
        End If
        ' Pads to 4 hex digits. Example: 12.34 gives 1234, which is "04D2", and -1.5 gives 65536 -
        ' 150 = 65386, which is "FF6A".
        sWriteValue = Microsoft.VisualBasic.Right("000" & Hex(iVal), 4)
        Return sWriteValue
    End Function

    Private Function isInNormalMode() As Boolean
        Dim str As String

        If _useTcp Then
            ' Reads register 223. Only the reply "0001" counts as normal mode, so any other reply,
            ' including an empty one, counts as not normal.
            str = Modbus03H_TCP(g_iStation, 223, 1, False)
        Else
            str = Modbus03H_RTU(g_iStation, 223, 1, False)
        End If

        Return IIf(str = "0001", True, False)
    End Function

    Private Sub SSTabAnalog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTabAnalog.SelectedIndexChanged
        ' Keeps the selected analog tab index for use elsewhere in the form.
        m_iSelectedTabIndex = SSTabAnalog.SelectedIndex
    End Sub

    Private Sub lblSerialNumber_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        Dim s As String
        s = lblSerialNumber.Text
        ' Removes every dash before copying, and copies only when something remains.
        s = Replace(s, "-", "", 1)
        If s <> "" Then
            Clipboard.SetText(s)
        End If
    End Sub

    Private Sub chkAuto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAuto.Click
        ' When unchecked, the box shows a placeholder and is locked. When checked again, it gets
        ' back the value kept in m_sPreAuto.
        If chkAuto.Checked = False Then
            txtAuto.Text = "- - - -"
            txtAuto.Enabled = False
        Else
            txtAuto.Text = m_sPreAuto
            txtAuto.Enabled = True
        End If
    End Sub

End Class
