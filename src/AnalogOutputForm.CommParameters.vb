' Fills the communication-settings part of the analog output form and keeps its inputs within
' range. ReadModuleCommParameters gets the station from the selected module's text and, when the
' link is OK, reads six registers with a Modbus 03H query. It decodes the reply into the station,
' protocol, baud rate, parity, stop bits, timeout and version controls, and caches some of those
' values in g_arrCOMModule. When there is no reply, it fills the same controls from that cache and
' from the global port settings. ClearFormForTimeout blanks the channel and output controls and
' posts a message in the main window's status bar, and the key handlers limit what the station,
' timeout and combo boxes accept.
Option Strict Off
Option Explicit On

Imports System.Math
Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

#Region "Standard Form Modules"
    ''' <summary>
    ''' Expects sWholeModuleType to carry the station in parentheses at the front unless g_flgUpdate
    ''' is set, in which case the first three characters are dropped and the station is 0. Each
    ''' reply field is decoded with the same pattern: use the reply when g_strErrMessage is "OK" and
    ''' sData is not empty, otherwise fall back to cached or global values.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim sData, sTmp, sMsg As String
        Dim intTmp, intAddr As Integer
        Dim iTemp As Integer

        If g_flgUpdate = True Then
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0

            SetComponents(True)
        Else
            ' Example: for "(12)ABC" InStr returns 4, Right keeps the last 7-4=3 characters "ABC"
            ' as the caption, and Mid from position 2 for 4-2=2 characters gives "12" as the
            ' station.
            iTemp = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - iTemp)
            g_iStation = Val(Mid(sWholeModuleType, 2, iTemp - 2))

            SetComponents(False)
        End If

        ' The selected node's index picks the module-info slot that every later read and write of
        ' arrModuleInfo uses in this method.
        g_iModInfoIndex = g_SelectedNode.Index
        ' When this key matches, only the parsed station is shown and no query is sent, so the
        ' other controls keep their previous contents.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
            Exit Sub
        End If

        sData = ""

        sTmp = ""

        ' The flag is raised only for the duration of the query call and is cleared right after
        ' it.
        g_isInSearching = True

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"

        If g_sProtocol = "RTU" And g_strErrMessage = "OK" Then
            ' The arguments are the station, 299, 6 and False; the code below reads six
            ' 4-hex-digit fields from the reply, at character offsets 1, 5, 9, 13, 17 and 21.
            sData = Modbus03H_RTU(CInt(g_iStation), 299, 6, False)
        ElseIf g_sProtocol = "ASCII" And g_strErrMessage = "OK" Then
            sData = Modbus03H_ASCII(CInt(g_iStation), 299, 6, False)
        End If

        g_isInSearching = False

        'the other side press F5 or choose menu item Stop to break the query, then discontinue this read operation
        If g_flgStopQuerying = True Then
            ' Returning here leaves every control untouched, even though a reply may already have
            ' arrived.
            Exit Sub
        End If
        If g_strErrMessage = "OK" And sData <> "" Then
            sTmp = Mid(sData, 1, 4)

            ' The first field is the station address in hex; for example "000C" gives 12, Hex
            ' gives "C", and the padding makes it "0C".
            intAddr = Val("&H" & sTmp)
            sMsg = Hex(intAddr)
            txtHex.Text = IIf(Len(sMsg) = 1, "0" & sMsg, sMsg)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = intAddr
            ' The hex text is cached before the "*" marker is added, so the stored value never
            ' carries the marker.
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
            'Mark unsaved modification
            If g_flgUpdate = True Then txtHex.Text = "*" & txtHex.Text

            txtDec.Text = intAddr
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ' On a disconnect the method stops here, so protocol, baud, parity, stop bits, timeout
            ' and version keep their old values.
            ComIsDisconnected()
            Exit Sub
        Else
            ' With no usable reply, the station is shown from the values cached by an earlier
            ' successful read.
            txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
            txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
            'Mark unsaved modification
            If g_flgUpdate = True Then txtHex.Text = "*" & txtHex.Text
        End If

        If g_strErrMessage = "OK" And sData <> "" Then
            sTmp = Mid(sData, 5, 4)

            ' Any code other than 0000 to 0002 leaves the protocol combo with its current text.
            If sTmp = "0000" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf sTmp = "0001" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf sTmp = "0002" Then
                cboProtocol.Text = "Modbus-Free"
            End If
        Else
            ' The fallback shows the protocol currently used by the port rather than the module's
            ' stored one.
            If g_sProtocol = "RTU" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf g_sProtocol = "ASCII" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf g_sProtocol = "Free" Then
                cboProtocol.Text = "Modbus-Free"
            End If
        End If

        If g_strErrMessage = "OK" And sData <> "" Then
            sTmp = Mid(sData, 9, 4)

            ' Codes 0000 to 000F select a baud rate in the order listed, for example "0003" gives
            ' 9600 and "000A" gives 230400; any other code leaves the combo unchanged.
            If sTmp = "0000" Then
                cboBaudRate.Text = "1200"
            ElseIf sTmp = "0001" Then
                cboBaudRate.Text = "2400"
            ElseIf sTmp = "0002" Then
                cboBaudRate.Text = "4800"
            ElseIf sTmp = "0003" Then
                cboBaudRate.Text = "9600"
            ElseIf sTmp = "0004" Then
                cboBaudRate.Text = "14400"
            ElseIf sTmp = "0005" Then
                cboBaudRate.Text = "19200"
            ElseIf sTmp = "0006" Then
                cboBaudRate.Text = "28800"
            ElseIf sTmp = "0007" Then
                cboBaudRate.Text = "38400"
            ElseIf sTmp = "0008" Then
                cboBaudRate.Text = "57600"
            ElseIf sTmp = "0009" Then
                cboBaudRate.Text = "115200"
            ElseIf sTmp = "000A" Then
                cboBaudRate.Text = "230400"
            ElseIf sTmp = "000B" Then
                cboBaudRate.Text = "460800"
            ElseIf sTmp = "000C" Then
                cboBaudRate.Text = "921600"
            ElseIf sTmp = "000D" Then
                cboBaudRate.Text = "1843200"
            ElseIf sTmp = "000E" Then
                cboBaudRate.Text = "3686400"
            ElseIf sTmp = "000F" Then
                cboBaudRate.Text = "4500000"
            End If
        Else
            cboBaudRate.Text = g_iBaudRate
        End If

        If g_strErrMessage = "OK" And sData <> "" Then
            sTmp = Mid(sData, 13, 4)
        Else
            ' The first character of the port settings is turned into the same code as the reply
            ' field, so one mapping below serves both paths. For a settings string such as
            ' "e,8,1", "e" becomes "0002", which is shown as Even.
            sTmp = Mid(g_sSettings, 1, 1)

            If sTmp = "n" Then
                sTmp = "0000"
            ElseIf sTmp = "o" Then
                sTmp = "0001"
            ElseIf sTmp = "e" Then
                sTmp = "0002"
            End If
        End If

        If sTmp = "0000" Then
            cboParity.Text = "None"
        ElseIf sTmp = "0001" Then
            cboParity.Text = "Odd"
        ElseIf sTmp = "0002" Then
            cboParity.Text = "Even"
        End If

        If g_strErrMessage = "OK" And sData <> "" Then
            sTmp = Mid(sData, 17, 4)
        Else
            ' The fifth character is read as the stop-bit count: "1" becomes "0000" and "2"
            ' becomes "0001". Any other character, or a reply code other than these two, leaves
            ' cboStopBits unchanged.
            sTmp = Mid(g_sSettings, 5, 1)

            If sTmp = "1" Then
                sTmp = "0000"
            ElseIf sTmp = "2" Then
                sTmp = "0001"
            End If
        End If

        If sTmp = "0000" Then
            cboStopBits.Text = "1"
        ElseIf sTmp = "0001" Then
            cboStopBits.Text = "2"
        End If

        If g_strErrMessage = "OK" And sData <> "" Then
            sTmp = Mid(sData, 21, 4)


            ' The sixth field is converted by GetHexValue and cached as iWaitTime, so the fallback
            ' branch shows the last value read.
            intTmp = CInt(GetHexValue(sTmp))
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = intTmp
        Else
            intTmp = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime
        End If

        txtTimeout.Text = intTmp

        If g_strErrMessage = "OK" And sData <> "" Then
            ' The version is queried separately only after a good read; otherwise the cached sVer
            ' is shown.
            ReadVersion(txtVer)
        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If
    End Sub

    ''' <summary>
    ''' Resets the visible per-channel data and then reports sPassMsg in the main window's fourth
    ''' status panel with image 3 of the shared image list.
    ''' </summary>
    Private Sub ClearFormForTimeout(ByVal sPassMsg As String)
        Dim iRows, iAllRow As Integer
        Dim iCols, iAllCol As Integer
        Dim iAIRows, iAIAllRow As Integer
        Dim iAICols, iAIAllCol As Integer
        Dim iPorts, iAllCommPort As Integer
        Dim iCMD As Integer
        With GridAQ1


            For iRows = 0 To .RowCount - 1
                For iCols = 0 To .ColumnCount - 1
                    ' Only even-numbered columns (0, 2, 4, ...) are blanked, so odd columns keep
                    ' their content.
                    If iCols Mod 2 = 0 Then
                        .Rows(iRows).Cells(iCols).Value = ""
                    End If
                Next
            Next
        End With

        With GridAQ2
            For iAIRows = 0 To .RowCount - 1
                For iAICols = 0 To .ColumnCount - 1
                    If iAICols Mod 2 = 0 Then
                        .Rows(iAIRows).Cells(iAICols).Value = ""
                    End If
                Next
            Next
        End With
        ''---------------------------- Clear Item ------------------------------------------------
        txtAQ0CFS.Text = ""
        txtAQ1CFS.Text = ""
        txtAQ2CFS.Text = ""
        txtAQ3CFS.Text = ""
        txtAQ4CFS.Text = ""
        txtAQ5CFS.Text = ""
        txtAQ6CFS.Text = ""
        txtAQ7CFS.Text = ""
        txtAQ0PACFS.Text = ""
        txtAQ1PACFS.Text = ""
        txtAQ2PACFS.Text = ""
        txtAQ3PACFS.Text = ""
        txtAQ4PACFS.Text = ""
        txtAQ5PACFS.Text = ""
        txtAQ6PACFS.Text = ""
        txtAQ7PACFS.Text = ""
        PfcfsInput0.Text = ""
        PfcfsInput1.Text = ""
        PfcfsInput2.Text = ""
        PfcfsInput3.Text = ""
        PfcfsInput4.Text = ""
        AqPfCfsTextBox5.Text = ""
        AqPfCfsTextBox6.Text = ""
        AqPfCfsTextBox7.Text = ""
        txtAQ0PRCFS.Text = ""
        txtAQ1PRCFS.Text = ""
        txtAQ2PRCFS.Text = ""
        txtAQ3PRCFS.Text = ""
        txtAQ4PRCFS.Text = ""
        txtAQ5PRCFS.Text = ""
        txtAQ6PRCFS.Text = ""
        txtAQ7PRCFS.Text = ""
        txtAQ0ABACFS.Text = ""
        txtAQ1ABACFS.Text = ""
        txtAQ2ABACFS.Text = ""
        txtAQ3ABACFS.Text = ""
        AbPhase0Box.Text = ""
        AbPhase1Box.Text = ""
        AbPhase2Box.Text = ""
        AbPhase3Box.Text = ""
        txtTimeoutCFS.Text = ""
        txtAQ0POAO.Text = ""
        txtAQ1POAO.Text = ""
        txtAQ2POAO.Text = ""
        txtAQ3POAO.Text = ""
        txtAQ4POAO.Text = ""
        txtAQ5POAO.Text = ""
        txtAQ6POAO.Text = ""
        txtAQ7POAO.Text = ""
        txtAQ0PAPOAO.Text = ""
        txtAQ1PAPOAO.Text = ""
        txtAQ2PAPOAO.Text = ""
        txtAQ3PAPOAO.Text = ""
        txtAQ4PAPOAO.Text = ""
        txtAQ5PAPOAO.Text = ""
        txtAQ6PAPOAO.Text = ""
        txtAQ7PAPOAO.Text = ""
        PfPoaoBox0.Text = ""
        PfPoaoBox1.Text = ""
        PfPoaoBox2.Text = ""
        PfPoaoBox3.Text = ""
        PfPoaoBox4.Text = ""
        PfPoaoBox5.Text = ""
        txtAQ6PFPOAO.Text = ""
        txtAQ7PFPOAO.Text = ""
        txtAQ0PRPOAO.Text = ""
        txtAQ1PRPOAO.Text = ""
        txtAQ2PRPOAO.Text = ""
        txtAQ3PRPOAO.Text = ""
        txtAQ4PRPOAO.Text = ""
        txtAQ5PRPOAO.Text = ""
        txtAQ6PRPOAO.Text = ""
        txtAQ7PRPOAO.Text = ""
        txtAQ0ABAPOAO.Text = ""
        txtAQ1ABAPOAO.Text = ""
        txtAQ2ABAPOAO.Text = ""
        txtAQ3ABAPOAO.Text = ""
        AbValueBox0.Text = ""
        AbValueBox1.Text = ""
        AbValueBox2.Text = ""
        AbValueBox3.Text = ""
        txtAQ0.Text = ""
        txtAQ1.Text = ""
        txtAQ2.Text = ""
        txtAQ3.Text = ""
        txtAQ4.Text = ""
        txtAQ5.Text = ""
        txtAQ6.Text = ""
        txtAQ7.Text = ""
        txtAQ0PA.Text = ""
        txtAQ1PA.Text = ""
        txtAQ2PA.Text = ""
        txtAQ3PA.Text = ""
        txtAQ4PA.Text = ""
        txtAQ5PA.Text = ""
        txtAQ6PA.Text = ""
        txtAQ7PA.Text = ""
        PfTextBox0.Text = ""
        PfTextBox1.Text = ""
        PfTextBox2.Text = ""
        PfTextBox3.Text = ""
        PfTextBox4.Text = ""
        PfTextBox5.Text = ""
        PfTextBox6.Text = ""
        PfTextBox7.Text = ""
        txtAQ0PR.Text = ""
        txtAQ1PR.Text = ""
        txtAQ2PR.Text = ""
        txtAQ3PR.Text = ""
        txtAQ4PR.Text = ""
        txtAQ5PR.Text = ""
        txtAQ6PR.Text = ""
        txtAQ7PR.Text = ""
        txtAQ0ABA.Text = ""
        txtAQ1ABA.Text = ""
        txtAQ2ABA.Text = ""
        txtAQ3ABA.Text = ""
        txtAQ0ABF.Text = ""
        txtAQ1ABF.Text = ""
        txtAQ2ABF.Text = ""
        txtAQ3ABF.Text = ""

        ' Resetting the first option button of each of the four channel groups.
        optAQ0ABDCFS.Checked = True
        optAQ1ABDCFS.Checked = True
        optAQ2ABDCFS.Checked = True
        optAQ3ABDCFS.Checked = True
        optAQ0ABDPOAO.Checked = True
        optAQ1ABDPOAO.Checked = True
        optAQ2ABDPOAO.Checked = True
        optAQ3ABDPOAO.Checked = True

        ' UBound makes these loops cover every element of the control arrays, whatever their size.
        For iPorts = 0 To UBound(_pmwCheckBoxes)
            _pmwCheckBoxes(iPorts).Checked = False
        Next

        chkABPhase(0).Checked = False
        chkABPhase(1).Checked = False
        chkABPhase(2).Checked = False
        chkABPhase(3).Checked = False

        For iAllCommPort = 0 To UBound(txtAQOffset)
            txtAQOffset(iAllCommPort).Text = ""
        Next
        ''-------------------------------------------------------------------------------------------------

        For iCMD = 0 To UBound(cmdDO)
            ' Each output button goes back to image 5 and the text "CW".
            cmdDO(iCMD).Image = frmMainMDI.Image16.Images(5)
            cmdDO(iCMD).Text = "CW"
        Next

        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)
    End Sub

    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        ' Steps the station up through 1 to 255, with 255 wrapping to 1. Only an exact 255 wraps;
        ' a larger typed value is clamped by txtDec_Leave when focus leaves.
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub

    Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
        ' An empty or zero box also counts as at or below 1, because Val returns 0, so it wraps to
        ' 255.
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub

    Private Sub txtDec_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDec.Leave
        ' Keeps the station within 1 to 255 once editing ends. Empty or non-numeric text gives 0
        ' from Val and becomes 1.
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub

    Private Sub txtDec_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Only backspace (8) and the digits 0 to 9 (48 to 57) pass; any other key is replaced by
        ' Chr(0) and dropped.
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then

        Else
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtTimeout_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTimeout.Leave
        ' Rewriting the box with Val normalises the text, so "007" becomes "7" and an empty box
        ' becomes "0".
        txtTimeout.Text = Val(txtTimeout.Text)
        ' 65535 is the largest value a four-hex-digit field holds, the same width as the timeout
        ' field that ReadModuleCommParameters reads back.
        If Val(txtTimeout.Text) > 65535 Then txtTimeout.Text = 65535
    End Sub


    Private Sub txtTimeout_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeout.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Same digit-and-backspace filter as the station box.
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then

        Else
            eventArgs.KeyChar = Chr(0)
        End If
    End Sub


    Private Sub cboBaudRate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        ' Delete is not cancelled by KeyPress, so the text is saved here and put back in KeyUp.
        ' Any other key clears the flag, so a later KeyUp does not restore stale text.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            ' m_sPreCboText and m_flgPressDel are shared by all four combo handlers; this works
            ' because each KeyDown sets them before the KeyUp of the same key reads them.
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboBaudRate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        If m_flgPressDel = True Then cboBaudRate.Text = m_sPreCboText
    End Sub

    Private Sub cboBaudRate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        ' Every typed character is dropped, so the baud rate can only be chosen from the list.
        eventArgs.KeyChar = Chr(0)
    End Sub

    '----------------------------
    Private Sub cboParity_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        ' Same Delete save-and-restore scheme as cboBaudRate, using the same shared fields.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboParity_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        If m_flgPressDel = True Then cboParity.Text = m_sPreCboText
    End Sub

    Private Sub cboParity_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        ' Typing is blocked, so parity can only be picked from the list.
        eventArgs.KeyChar = Chr(0)
    End Sub
    '----------------
    Private Sub cboStopBits_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        ' Same Delete save-and-restore scheme, using the same shared fields.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboStopBits_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
        If m_flgPressDel = True Then cboStopBits.Text = m_sPreCboText
    End Sub

    Private Sub cboStopBits_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        ' Typing is blocked, so the stop bits can only be picked from the list.
        eventArgs.KeyChar = Chr(0)
    End Sub
    '-------------
    Private Sub cboProtocol_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        ' Same Delete save-and-restore scheme, using the same shared fields.
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboProtocol_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp
        If m_flgPressDel = True Then cboProtocol.Text = m_sPreCboText
    End Sub

    Private Sub cboProtocol_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        ' Typing is blocked, so the protocol can only be picked from the list.
        eventArgs.KeyChar = Chr(0)
    End Sub

    Private Sub cboCodeOut0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        ' Drops every typed character for whichever control raises this handler.
        eventArgs.KeyChar = Chr(0)
    End Sub

    Private Sub cboCodeOut1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        ' Drops every typed character for whichever control raises this handler.
        eventArgs.KeyChar = Chr(0)
    End Sub

#End Region

End Class
