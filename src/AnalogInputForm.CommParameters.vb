' Reads a module's communication settings and its analog output type over Modbus function 03, in
' RTU or ASCII framing according to g_sProtocol, and shows them on the form. The reply comes back
' as a hex string, and each register takes four characters of sData. Every read is skipped while
' g_strErrMessage holds an earlier error. After a failed read, each field falls back to the cached
' entry in g_arrCOMModule or to the current port settings, and a lost COM port takes its own exit
' path. The key handlers keep the station and timeout boxes numeric and within range, and they
' stop the setting combos from being typed into or blanked.
Option Strict Off
Option Explicit On

Partial Public Class AnalogInputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads two registers starting at address 80, one per analog output channel, and sets the
    ''' output-type combo and code for each channel; flgAlarm only decides whether a failure also
    ''' pops up a message box.
    ''' </summary>
    Private Sub ReadAQType(ByVal flgAlarm As Boolean)
        ' No register is read when g_sGartatiaKey equals "GartatiaKey" or when an earlier error is
        ' still pending in g_strErrMessage.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If
        If g_strErrMessage <> "OK" Then
            Exit Sub
        End If

        Dim sData As String
        sData = ""
        Dim iStartingAddress As Integer = 80 '&H50
        Dim iQuantityOfRegisters As Integer = 2
        ' The log tag is set before the read and pairs characters 2 to 5 of the group box caption
        ' with the operation name.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadAQ"
        ' Any other protocol value leaves sData empty, so control falls into the failure branch
        ' below even when g_strErrMessage is still "OK".
        If g_sProtocol = "RTU" Then
            sData = Modbus03H_RTU(g_iStation, iStartingAddress, iQuantityOfRegisters, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, iStartingAddress, iQuantityOfRegisters, False)
        End If
        'COM is disconnected.
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        ' A timeout, any other error or an empty reply blanks every reading on the form, and the
        ' message box appears only when flgAlarm is True.
        If g_strErrMessage <> "OK" OrElse sData = "" Then
            Call ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If

            Exit Sub
        End If

        Dim sData01 As String
        sData01 = Mid(sData, 1, 4)
        ' Only "0000" selects 2~10 V with code 0, and any other text selects 0~10 V with code 1;
        ' for example, sData "00000001" gives channel 0 2~10 V/0 and channel 1 0~10 V/1.
        If sData01 = "0000" Then
            cboCodeOut0.Text = "2~10 V"
            m_iOutputTypeCode0 = 0
        Else
            cboCodeOut0.Text = "0~10 V"
            m_iOutputTypeCode0 = 1
        End If

        sData01 = Mid(sData, 5, 4)
        If sData01 = "0000" Then
            cboCodeOut1.Text = "2~10 V"
            m_iOutputTypeCode1 = 0
        Else
            cboCodeOut1.Text = "0~10 V"
            m_iOutputTypeCode1 = 1
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the editable communication controls and the update button together, so
    ''' none of them can be left active on its own.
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

    ''' <summary>
    ''' Works out the caption and station address from sWholeModuleType, reads six registers from
    ''' address 299, and then fills station, protocol, baud rate, parity, stop bits, timeout and
    ''' version in that register order.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iTimeOut As Integer
        Dim iID As Integer
        Dim sData As String
        Dim sData01 As String
        sData = ""
        sData01 = ""

        If g_flgUpdate = True Then
            ' In update mode the first three characters are dropped to form the caption, and
            ' station 0 is addressed with the edit controls enabled.
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            Call SetComponents(True)
        Else
            ' Otherwise the text is expected to look like "(12)Name": iID is 4, the station
            ' becomes Val("12") = 12, and the caption becomes "Name".
            iID = InStr(sWholeModuleType, ")")
            g_sCaption = Strings.Right(sWholeModuleType, Len(sWholeModuleType) - iID)
            g_iStation = CInt(Val(Mid(sWholeModuleType, 2, iID - 2)))
            Call SetComponents(False)
        End If
        ' The selected tree node's index chooses which cached module entry is read and updated
        ' below.
        g_iModInfoIndex = g_SelectedNode.Index

        ' With this key value no register is read, and only the station parsed above is shown.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = CStr(g_iStation)
        Else

            Dim iStartingAddress As Integer = 299 '&H12B
            Dim iQuantityOfRegisters As Integer = 6
            Dim sHexStation As String

            ' g_isInSearching is True only while the read runs and is cleared whether or not the
            ' read succeeded.
            g_isInSearching = True
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"
            ' A pending error skips the read, so sData stays empty and every field below takes its
            ' fallback value.
            If g_sProtocol = "RTU" AndAlso g_strErrMessage = "OK" Then
                sData = Modbus03H_RTU(g_iStation, iStartingAddress, iQuantityOfRegisters, False)
            ElseIf g_sProtocol = "ASCII" AndAlso g_strErrMessage = "OK" Then
                sData = Modbus03H_ASCII(g_iStation, iStartingAddress, iQuantityOfRegisters, False)
            End If
            g_isInSearching = False

            ' A stop request made during the read leaves all controls as they were.
            If g_flgStopQuerying = True Then
                Exit Sub
            End If
            ' The first register is the station address: "000C" gives 12, Hex gives "C", and
            ' padding makes "0C". Both forms are cached before the update-mode "*" is added, so
            ' the cache never holds the asterisk.
            If g_strErrMessage = "OK" AndAlso sData <> "" Then
                sData01 = Mid(sData, 1, 4)
                iTimeOut = CInt(Val("&H" & sData01))
                sHexStation = Hex(iTimeOut)
                txtHex.Text = IIf(Len(sHexStation) = 1, "0" & sHexStation, sHexStation)
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = CStr(iTimeOut)
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
                If g_flgUpdate = True Then
                    txtHex.Text = "*" & txtHex.Text
                End If
                txtDec.Text = CStr(iTimeOut)
            Else
                ' A lost port is handed to ComIsDisconnected and ends the method before any other
                ' field is filled.
                If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
                    Call ComIsDisconnected()
                    Exit Sub
                End If
                ' Otherwise the last cached station is shown again.
                txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
                txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
                If g_flgUpdate = True Then
                    txtHex.Text = "*" & txtHex.Text
                End If
            End If

            'Read Protocol
            If g_strErrMessage = "OK" AndAlso sData <> "" Then
                ' The second register holds codes 0 to 2; any other code leaves the combo text
                ' unchanged.
                sData01 = Mid(sData, 5, 4)
                If sData01 = "0000" Then
                    cboProtocol.Text = "Modbus-RTU"
                ElseIf sData01 = "0001" Then
                    cboProtocol.Text = "Modbus-ASCII"
                ElseIf sData01 = "0002" Then
                    cboProtocol.Text = "Modbus-Free"
                End If
            Else
                ' On failure the protocol shown follows the protocol the port is currently using.
                If g_sProtocol = "RTU" Then
                    cboProtocol.Text = "Modbus-RTU"
                ElseIf g_sProtocol = "ASCII" Then
                    cboProtocol.Text = "Modbus-ASCII"
                ElseIf g_sProtocol = "Free" Then
                    cboProtocol.Text = "Modbus-Free"
                End If
            End If

            'Read Baud Rate
            If g_strErrMessage = "OK" AndAlso sData <> "" Then
                ' The third register indexes the baud table, so "0003" gives 9600 and "000F" gives
                ' 4500000; an unlisted code leaves the combo text unchanged.
                sData01 = Mid(sData, 9, 4)
                If sData01 = "0000" Then
                    cboBaudRate.Text = "1200"
                ElseIf sData01 = "0001" Then
                    cboBaudRate.Text = "2400"
                ElseIf sData01 = "0002" Then
                    cboBaudRate.Text = "4800"
                ElseIf sData01 = "0003" Then
                    cboBaudRate.Text = "9600"
                ElseIf sData01 = "0004" Then
                    cboBaudRate.Text = "14400"
                ElseIf sData01 = "0005" Then
                    cboBaudRate.Text = "19200"
                ElseIf sData01 = "0006" Then
                    cboBaudRate.Text = "28800"
                ElseIf sData01 = "0007" Then
                    cboBaudRate.Text = "38400"
                ElseIf sData01 = "0008" Then
                    cboBaudRate.Text = "57600"
                ElseIf sData01 = "0009" Then
                    cboBaudRate.Text = "115200"
                ElseIf sData01 = "000A" Then
                    cboBaudRate.Text = "230400"
                ElseIf sData01 = "000B" Then
                    cboBaudRate.Text = "460800"
                ElseIf sData01 = "000C" Then
                    cboBaudRate.Text = "921600"
                ElseIf sData01 = "000D" Then
                    cboBaudRate.Text = "1843200"
                ElseIf sData01 = "000E" Then
                    cboBaudRate.Text = "3686400"
                ElseIf sData01 = "000F" Then
                    cboBaudRate.Text = "4500000"
                End If
            Else
                ' On failure the port's current baud rate is shown.
                cboBaudRate.Text = CStr(g_iBaudRate)
            End If

            'Read Parity
            If g_strErrMessage = "OK" AndAlso sData <> "" Then
                sData01 = Mid(sData, 13, 4)
            Else
                ' The fallback turns the first character of g_sSettings into the register code, so
                ' a single decode below serves both paths; for example, "e,8,2" gives "0002" and
                ' then Even.
                sData01 = Mid(g_sSettings, 1, 1)
                If sData01 = "n" Then
                    sData01 = "0000"
                ElseIf sData01 = "o" Then
                    sData01 = "0001"
                ElseIf sData01 = "e" Then
                    sData01 = "0002"
                End If
            End If
            ' If neither path produces a known code, cboParity keeps its previous text.
            If sData01 = "0000" Then
                cboParity.Text = "None"
            ElseIf sData01 = "0001" Then
                cboParity.Text = "Odd"
            ElseIf sData01 = "0002" Then
                cboParity.Text = "Even"
            End If

            'Read Stop bits
            If g_strErrMessage = "OK" AndAlso sData <> "" Then
                sData01 = Mid(sData, 17, 4)
            Else
                ' The stop-bit fallback reads character 5 of g_sSettings, so "e,8,2" gives "2",
                ' then "0001", and the combo shows 2.
                sData01 = Mid(g_sSettings, 5, 1)
                If sData01 = "1" Then
                    sData01 = "0000"
                ElseIf sData01 = "2" Then
                    sData01 = "0001"
                End If
            End If
            If sData01 = "0000" Then
                cboStopBits.Text = "1"
            ElseIf sData01 = "0001" Then
                cboStopBits.Text = "2"
            End If

            'Read Data Timeout
            If g_strErrMessage = "OK" AndAlso sData <> "" Then
                ' The sixth register, characters 21 to 24, is the data timeout, and it is written
                ' back to the cache so that later failed reads can show it.
                sData01 = Mid(sData, 21, 4)
                iTimeOut = CInt(GetHexValue(sData01))
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iTimeOut
            Else
                iTimeOut = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime
            End If
            txtTimeout.Text = CStr(iTimeOut)

            ' The version is read only after a good block read; otherwise the cached version is
            ' shown.
            If g_strErrMessage = "OK" AndAlso sData <> "" Then
                Call ReadVersion(txtVer)
            Else
                txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blanks every reading on the form: DO buttons and DI/burn-out bulbs go to their off images,
    ''' offsets, grids and text fields are emptied, and the status bar shows sPassMsg with an alert
    ''' image.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)

        Dim i As Integer
        Dim iRowIdx As Integer
        Dim iColIdx As Integer
        For i = 0 To UBound(cmdDO)
            cmdDO(i).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images(5)
        Next

        For i = 0 To UBound(picDI)
            picDI(i).Image = ImageBulb.Images(1)
        Next i

        For i = 0 To UBound(picBurnOut)
            picBurnOut(i).Image = ImageBulb.Images(1)
        Next i

        For i = 0 To UBound(txtAIOffset)
            txtAIOffset(i).Text = ""
        Next i

        With GridAI1
            For iRowIdx = 0 To .RowCount - 1
                For iColIdx = 0 To .ColumnCount - 1
                    ' Only the even-numbered columns are emptied, and the odd-numbered columns
                    ' keep their contents.
                    If iColIdx Mod 2 = 0 Then
                        .Rows(iRowIdx).Cells(iColIdx).Value = ""
                    End If
                Next iColIdx
            Next iRowIdx
        End With

        With GridAI2
            For iRowIdx = 0 To .RowCount - 1
                For iColIdx = 0 To .ColumnCount - 1
                    If iColIdx Mod 2 = 0 Then
                        .Rows(iRowIdx).Cells(iColIdx).Value = ""
                    End If
                Next iColIdx
            Next iRowIdx
        End With

        With GridAI3
            For iRowIdx = 0 To .RowCount - 1
                For iColIdx = 0 To .ColumnCount - 1
                    If iColIdx Mod 2 = 0 Then
                        .Rows(iRowIdx).Cells(iColIdx).Value = ""
                    End If
                Next iColIdx
            Next iRowIdx
        End With

        ' Resets the disconnect counter along with the display.
        m_iDisconnectedCount = 0


        txtAQ0CFS.Text = ""
        txtAQ1CFS.Text = ""
        txtAQ0POAO.Text = ""
        txtAQ1POAO.Text = ""

        txtTimeoutCFS.Text = ""
        txtDI.Text = ""
        txtDO.Text = ""
        txtBurnOut.Text = ""
        txtAQ0.Text = ""
        txtAQ1.Text = ""
        cboCode0.Text = ""
        cboCode1.Text = ""
        cboCode2.Text = ""
        cboCode3.Text = ""
        cboCodeOut0.Text = ""
        cboCodeOut1.Text = ""
        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)
    End Sub
    ''' <summary>
    ''' Steps the station up through 1 to 255 and wraps from 255 back to 1.
    ''' </summary>
    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = CStr(1)
        Else
            txtDec.Text = CStr(Val(txtDec.Text) + 1)
        End If
    End Sub
    Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
        ' At 1 or below, including an empty box where Val returns 0, the station wraps to 255.
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = CStr(255)
        Else
            txtDec.Text = CStr(Val(txtDec.Text) - 1)
        End If
    End Sub
    Private Sub txtDec_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDec.Leave
        ' Clamps the station on leaving the box: empty or "0" becomes 1, and "300" becomes 255.
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = CStr(1)
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = CStr(255)
        End If
    End Sub
    Private Sub txtDec_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        ' Only Backspace (8) and the digits 0 to 9 (48 to 57) get through; any other key is
        ' replaced with Chr(0) and so is discarded.
        If Asc(eventArgs.KeyChar) <> 8 Then
            If Asc(eventArgs.KeyChar) < 48 OrElse Asc(eventArgs.KeyChar) > 57 Then
                eventArgs.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtTimeout_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTimeout.Leave
        ' Val normalises the text, so "007" becomes "7" and an empty box becomes "0"; values are
        ' then capped at 65535, the largest 16-bit unsigned value.
        txtTimeout.Text = CStr(Val(txtTimeout.Text))
        If Val(txtTimeout.Text) > 65535 Then
            txtTimeout.Text = CStr(65535)
        End If
    End Sub
    Private Sub txtTimeout_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeout.KeyPress
        ' Same digit-only filter as the station box.
        If Asc(eventArgs.KeyChar) <> 8 Then
            If Asc(eventArgs.KeyChar) < 48 OrElse Asc(eventArgs.KeyChar) > 57 Then
                eventArgs.KeyChar = Chr(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Delete does not raise KeyPress, so KeyDown saves the current text and KeyUp puts it back,
    ''' and the combo can't be blanked. m_flgPressDel and m_sPreCboText are shared by the four
    ''' setting combos, and each KeyDown resets them.
    ''' </summary>
    Private Sub cboBaudRate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    ''' <summary>
    ''' Restores the saved text only when the last key pressed down was Delete.
    ''' </summary>
    Private Sub cboBaudRate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        If m_flgPressDel = True Then
            cboBaudRate.Text = m_sPreCboText
        End If
    End Sub
    Private Sub cboBaudRate_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        ' Every typed character is discarded, so the value can only be picked from the list.
        eventArgs.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' Same Delete guard as cboBaudRate, using the same shared flag and saved text.
    ''' </summary>
    Private Sub cboParity_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboParity_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        If m_flgPressDel = True Then
            cboParity.Text = m_sPreCboText
        End If
    End Sub
    Private Sub cboParity_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' Same Delete guard for the stop-bits combo.
    ''' </summary>
    Private Sub cboStopBits_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboStopBits_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
        If m_flgPressDel = True Then
            cboStopBits.Text = m_sPreCboText
        End If
    End Sub
    Private Sub cboStopBits_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' Same Delete guard for the protocol combo.
    ''' </summary>
    Private Sub cboProtocol_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Delete Then
            m_sPreCboText = cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub
    Private Sub cboProtocol_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp
        If m_flgPressDel = True Then
            cboProtocol.Text = m_sPreCboText
        End If
    End Sub
    Private Sub cboProtocol_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' The input and output code combos discard typed characters but have no Delete guard, unlike
    ''' the four setting combos.
    ''' </summary>
    Private Sub cboCode0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode0.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboCode1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode1.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboCode2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode2.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboCode3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCode3.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboCodeOut0_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCodeOut0.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
    Private Sub cboCodeOut1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cboCodeOut1.KeyPress
        eventArgs.KeyChar = Chr(0)
    End Sub
End Class
