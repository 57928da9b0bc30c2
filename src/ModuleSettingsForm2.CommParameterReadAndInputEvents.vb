' Reads a serial module's communication settings (station, protocol, baud rate, parity, stop bits,
' timeout and version) with a Modbus 03H query and fills this form's setting controls, falling
' back to cached module data and the port's own settings when the query cannot run or fails. The
' same partial form keeps the station and timeout boxes to numeric ranges and makes the settings
' combo boxes selection-only. It also blanks the input displays after a timeout or error, and
' pauses TimerSearch while a code combo box is clicked. State is shared through global g_ values
' (protocol, error message, module arrays, selected node) and through the form fields m_flgClick,
' m_flgPressDel, m_sPreCboText and m_iDisconnectedCount. Option Strict Off matters here, since
' numbers are assigned straight to Text properties and text goes through Val.
Option Strict Off
Option Explicit On

Partial Public Class ModuleSettingsForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the caption and station from sWholeModuleType, then fills the controls field by field.
    ''' Each field either decodes its 4-character slice of the reply or falls back to the cached
    ''' entry at g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex). On success the
    ''' station, timeout and version are written back to that cache, so the fallback shows the last
    ''' good read.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim i As Integer
        Dim intPosition As Integer
        Dim strDec As String
        Dim sModuleInfo As String = ""
        Dim sTemp As String

        If g_flgUpdate Then
            ' In update mode the first three characters are dropped and station 0 is used, so the
            ' query below goes to address 0.
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            Call SetComponents(True)
        Else
            'Find out ")" position
            intPosition = InStr(sWholeModuleType, ")")
            ' Outside update mode the text must start with a character, then the station number,
            ' then ")". For example "(12)XYZ" gives intPosition 4, caption "XYZ" and station
            ' Mid(s, 2, 2) = "12", which is 12. Without ")", intPosition is 0 and the Mid length
            ' is negative.
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - intPosition)
            g_iStation = Val(Microsoft.VisualBasic.Mid(sWholeModuleType, 2, intPosition - 2))
            Call SetComponents(False)
        End If

        'To fill the values into text boxes
        g_iModInfoIndex = g_SelectedNode.Index
        ' With this key set, only the station number is shown and the device is not queried, so
        ' every other control keeps its previous content.
        If g_sGartatiaKey = "GartatiaKey" Then
            txtDec.Text = g_iStation
            Exit Sub
        End If

        strDec = ""
        sTemp = ""

        'Querying from the device
        g_isInSearching = True	'Add the flag, before sending out the command
        g_sLog = Microsoft.VisualBasic.Mid(grpARModules.Text, 2, 4) & "ReadModule"

        ' The query is sent only when no earlier error is pending. Otherwise, and for any protocol
        ' other than RTU or ASCII, sModuleInfo stays "" and every field below takes its fallback
        ' branch.
        If g_sProtocol = "RTU" And g_strErrMessage = "OK" Then
            ' Reads 6 registers from address 299. The reply is parsed as 4 hex characters per
            ' register: positions 1, 5, 9, 13, 17 and 21 hold station, protocol, baud rate,
            ' parity, stop bits and timeout.
            sModuleInfo = Modbus03H_RTU(g_iStation, 299, 6, False)
        ElseIf g_sProtocol = "ASCII" And g_strErrMessage = "OK" Then
            sModuleInfo = Modbus03H_ASCII(g_iStation, 299, 6, False)
        End If

        'Clear the flag, after receiving the respond or error/exception occur 
        g_isInSearching = False

        'User press Cancel
        If g_flgStopQuerying Then
            ' A cancel exits after SetComponents and the caption have been applied but before any
            ' value control is updated.
            Exit Sub
        End If

        If g_strErrMessage = "OK" And sModuleInfo <> "" Then
            'For Setting--CommParam: Station and Protocol, baudrate, data bits, parity, stop bits and timeout---------------
            'For Setting--Station
            sTemp = Microsoft.VisualBasic.Mid(sModuleInfo, 1, 4)
            ' Register text "000A" becomes 10, and Hex$ gives "A", padded to "0A". The cache
            ' stores the hex text before any "*" is added.
            i = Val("&H" & sTemp)
            strDec = Hex$(i)
            txtHex.Text = IIf(Len(strDec) = 1, "0" & strDec, strDec)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = i
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text

            If g_flgUpdate Then
                ' The "*" is only a display marker for update mode. It is added after caching so
                ' sStationHex stays a plain hex pair.
                txtHex.Text = "*" & txtHex.Text
            End If

            txtDec.Text = i

        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub

        Else
            txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
            txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex

            If g_flgUpdate Then
                txtHex.Text = "*" & txtHex.Text
            End If
        End If

        'For Setting--Protocol
        If g_strErrMessage = "OK" And sModuleInfo <> "" Then
            sTemp = Microsoft.VisualBasic.Mid(sModuleInfo, 5, 4)
            ' Codes other than 0000 to 0002 leave the combo box showing whatever it held before.
            If sTemp = "0000" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf sTemp = "0001" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf sTemp = "0002" Then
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

        'For Setting--Baudrate
        If g_strErrMessage = "OK" And sModuleInfo <> "" Then
            ' Codes 0000 to 000F index 16 rates in ascending order, e.g. "0003" gives 9600 and
            ' "000F" gives 4500000. The match is an exact string compare, and an unlisted code
            ' leaves the text unchanged.
            sTemp = Microsoft.VisualBasic.Mid(sModuleInfo, 9, 4)

            If sTemp = "0000" Then
                cboBaudRate.Text = "1200"
            ElseIf sTemp = "0001" Then
                cboBaudRate.Text = "2400"
            ElseIf sTemp = "0002" Then
                cboBaudRate.Text = "4800"
            ElseIf sTemp = "0003" Then
                cboBaudRate.Text = "9600"
            ElseIf sTemp = "0004" Then
                cboBaudRate.Text = "14400"
            ElseIf sTemp = "0005" Then
                cboBaudRate.Text = "19200"
            ElseIf sTemp = "0006" Then
                cboBaudRate.Text = "28800"
            ElseIf sTemp = "0007" Then
                cboBaudRate.Text = "38400"
            ElseIf sTemp = "0008" Then
                cboBaudRate.Text = "57600"
            ElseIf sTemp = "0009" Then
                cboBaudRate.Text = "115200"
            ElseIf sTemp = "000A" Then
                cboBaudRate.Text = "230400"
            ElseIf sTemp = "000B" Then
                cboBaudRate.Text = "460800"
            ElseIf sTemp = "000C" Then
                cboBaudRate.Text = "921600"
            ElseIf sTemp = "000D" Then
                cboBaudRate.Text = "1843200"
            ElseIf sTemp = "000E" Then
                cboBaudRate.Text = "3686400"
            ElseIf sTemp = "000F" Then
                cboBaudRate.Text = "4500000"
            End If
        Else
            ' The fallback shows the rate the port itself is using, not a cached per-module value.
            cboBaudRate.Text = g_iBaudRate
        End If

        'For Setting--Parity
        If g_strErrMessage = "OK" And sModuleInfo <> "" Then
            sTemp = Microsoft.VisualBasic.Mid(sModuleInfo, 13, 4)

        Else
            ' The port's settings letter n, o or e is turned into the same code the device
            ' returns, so one mapping block below serves both paths. Settings shaped like "e,8,2"
            ' give parity Even here and stop bits 2 below.
            sTemp = Microsoft.VisualBasic.Mid(g_sSettings, 1, 1)
            If sTemp = "n" Then
                sTemp = "0000"
            ElseIf sTemp = "o" Then
                sTemp = "0001"
            ElseIf sTemp = "e" Then
                sTemp = "0002"
            End If
        End If

        If sTemp = "0000" Then
            cboParity.Text = "None"
        ElseIf sTemp = "0001" Then
            cboParity.Text = "Odd"
        ElseIf sTemp = "0002" Then
            cboParity.Text = "Even"
        End If

        'For Setting--Stopbits
        If g_strErrMessage = "OK" And sModuleInfo <> "" Then
            sTemp = Microsoft.VisualBasic.Mid(sModuleInfo, 17, 4)

        Else
            ' The fifth character is read as the stop-bit count, and "1" or "2" is mapped to the
            ' device codes 0000 and 0001.
            sTemp = Microsoft.VisualBasic.Mid(g_sSettings, 5, 1)
            If sTemp = "1" Then
                sTemp = "0000"
            ElseIf sTemp = "2" Then
                sTemp = "0001"
            End If
        End If

        If sTemp = "0000" Then
            cboStopBits.Text = "1"
        ElseIf sTemp = "0001" Then
            cboStopBits.Text = "2"
        End If

        'For Setting--Timeout
        If g_strErrMessage = "OK" And sModuleInfo <> "" Then
            ' The timeout register is converted by GetHexValue and cached as iWaitTime. Being 4
            ' hex digits, it stays within 0 to 65535, the same limit txtTimeout_Leave enforces.
            sTemp = Microsoft.VisualBasic.Mid(sModuleInfo, 21, 4)
            i = GetHexValue(sTemp)

            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = i

        Else
            i = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime
        End If
        txtTimeout.Text = i

        'For F/W and H/W versions
        If g_strErrMessage = "OK" And sModuleInfo <> "" Then
            ' The version is read only after a good reply. Otherwise the cached sVer text is
            ' shown.
            Call ReadVersion(txtVer)

        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If

    End Sub

    ''' <summary>
    ''' Puts the input displays into an empty state. Every DI and burn-out picture is set to image 1
    ''' of ImageBulb, value cells of the three AI grids and the code, CJC and offset boxes are
    ''' blanked, and the failure text goes to the main window's status bar.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        'Clear DI/DO without condition of can or cannot be accessed --when get timeout or response errors
        Dim i, j, k, l, m, n, o As Integer

        For i = 0 To UBound(picDI)
            picDI(i).Image = ImageBulb.Images(1)
        Next i

        For j = 0 To UBound(picBurnOut)
            picBurnOut(j).Image = ImageBulb.Images(1)
        Next j

        'For Grid/Analog Inputs------Begin-----------------------------------
        With GridAI1

            For l = 0 To .RowCount - 1
                For m = 0 To .ColumnCount - 1
                    ' Only even-numbered columns (0, 2, 4, …) are cleared, so text in odd columns
                    ' survives.
                    If m Mod 2 = 0 Then
                        .Rows(l).Cells(m).Value = ""
                    End If
                Next m
            Next l
        End With

        With GridAI2

            For l = 0 To .RowCount - 1
                For m = 0 To .ColumnCount - 1
                    If m Mod 2 = 0 Then
                        .Rows(l).Cells(m).Value = ""
                    End If
                Next m
            Next l
        End With

        With GridAI3

            For l = 0 To .RowCount - 1
                For m = 0 To .ColumnCount - 1
                    If m Mod 2 = 0 Then
                        .Rows(l).Cells(m).Value = ""
                    End If
                Next m
            Next l
        End With
        'For Analog Inputs----------End--------------------------------------

        'For Decoding types, CJC Readings and Offsets
        txtDI.Text = ""
        txtBurnOut.Text = ""
        ' The control arrays are walked to UBound, so every element, however many there are, is
        ' cleared.
        For n = 0 To UBound(cboInputCode)
            cboInputCode(n).Text = ""
        Next n
        txtCJC.Text = ""
        txtCJCOffset.Text = ""
        For o = 0 To UBound(txtAIOffset)
            txtAIOffset(o).Text = ""
        Next o

        ' Resetting the counter here means disconnection counting starts again from zero after
        ' each clear.
        m_iDisconnectedCount = 0

        'Show the fail search message in the status bar
        frmMainMDI.Status4.Text = sPassMsg
        ' Image 3 of Image16 marks the status text as a failed search.
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(3)
    End Sub

    ''' <summary>
    ''' Steps the station up within 1 to 255 and wraps 255 back to 1. Empty or non-numeric text has
    ''' Val 0 and becomes 1.
    ''' </summary>
    Private Sub cmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub

    Private Sub cmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        ' Steps down and wraps at the low end. Anything at or below 1, including empty text,
        ' becomes 255.
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub

    Private Sub txtDec_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDec.Leave
        ' Clamps a typed station on focus loss: "" or "0" becomes 1 and "300" becomes 255.
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub

    Private Sub txtDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        'To verify the input is between 0~9 or backspace
        If (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) = False Then
            ' Setting KeyChar to the null character discards the key, so only digits and backspace
            ' reach the box.
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtTimeout_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimeout.Leave
        ' Passing through Val normalises the text, so "007" becomes "7" and "" becomes "0", before
        ' the upper clamp to the 16-bit maximum.
        txtTimeout.Text = Val(txtTimeout.Text)

        If Val(txtTimeout.Text) > 65535 Then
            txtTimeout.Text = 65535
        End If
    End Sub

    Private Sub txtTimeout_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeout.KeyPress
        'To verify the input is between 0~9 or backspace
        If (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) = False Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

#Region "------------Comm Param Changed-----Begin"
    ''' <summary>
    ''' Delete raises KeyDown but not KeyPress, so it gets past the KeyPress block. KeyDown saves
    ''' the text and KeyUp puts it back, keeping the combo box from being emptied.
    ''' </summary>
    Private Sub cboBaudRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        'For preventing delete all characters
        If e.KeyCode = Keys.Delete Then
            ' m_sPreCboText and m_flgPressDel are shared by all four settings combo boxes. Each
            ' KeyDown overwrites them, so the KeyUp restores whatever the latest KeyDown saved.
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            ' Any other key clears the flag, so the following KeyUp leaves the text alone.
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboBaudRate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        If m_flgPressDel = True Then
            cboBaudRate.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboBaudRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        ' Typed characters are discarded, so the baud rate can change only by picking from the
        ' list.
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Same Delete-protection pattern as the baud rate box, using the same shared fields.
    ''' </summary>
    Private Sub cboParity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        If e.KeyCode = Keys.Delete Then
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
        ' Blocks typing so parity is chosen only from the list.
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Same Delete-protection pattern for the stop bits box.
    ''' </summary>
    Private Sub cboStopBits_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        If e.KeyCode = Keys.Delete Then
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
        ' Blocks typing so stop bits are chosen only from the list.
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Same Delete-protection pattern for the protocol box.
    ''' </summary>
    Private Sub cboProtocol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        If e.KeyCode = Keys.Delete Then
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
        ' Blocks typing so the protocol is chosen only from the list.
        e.KeyChar = ChrW(0)
    End Sub
#End Region

    ''' <summary>
    ''' Pairs with the cboCode Click handlers. Once a click has stopped TimerSearch and set
    ''' m_flgClick, the first mouse move here restarts the timer and clears the flag. Requiring the
    ''' flag means a timer stopped by other code is not restarted here.
    ''' </summary>
    Private Sub picModule_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picModule.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    ''' <summary>
    ''' Same restart rule, for moves over the type-code tab.
    ''' </summary>
    Private Sub TabTypeCode_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabTypeCode.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    ''' <summary>
    ''' Same restart rule, for moves over the burn-out group.
    ''' </summary>
    Private Sub grpBurnoutSignal_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grpBurnoutSignal.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    ''' <summary>
    ''' Same restart rule for each analog tab and its grid, so polling resumes wherever the pointer
    ''' goes after a click.
    ''' </summary>
    Private Sub TabAnalog1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabAnalog1.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub TabAnalog2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabAnalog2.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub TabAnalog3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabAnalog3.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    ''' <summary>
    ''' Grid moves restart the timer the same way as their tabs.
    ''' </summary>
    Private Sub GridAI1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridAI1.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub GridAI2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridAI2.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    Private Sub GridAI3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridAI3.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    ''' <summary>
    ''' Clicking any code combo box stops TimerSearch and sets m_flgClick, so polling stays paused
    ''' until the pointer moves over one of the watched controls.
    ''' </summary>
    Private Sub cboCode0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode0.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub
    ''' <summary>
    ''' Same pause as cboCode0, for each of the remaining code boxes.
    ''' </summary>
    Private Sub cboCode1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode1.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub
    Private Sub cboCode2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode2.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub
    Private Sub cboCode3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode3.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub
    Private Sub cboCode4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode4.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub
    Private Sub cboCode5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode5.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub
    Private Sub cboCode6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode6.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub
    Private Sub cboCode7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode7.Click
        TimerSearch.Enabled = False
        m_flgClick = True
    End Sub

    ''' <summary>
    ''' Moving over a code combo box also restarts polling, including the one that was just clicked.
    ''' </summary>
    Private Sub cboCode0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode0.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    ''' <summary>
    ''' Same restart rule as cboCode0_MouseMove.
    ''' </summary>
    Private Sub cboCode1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode1.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub cboCode2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode2.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub cboCode3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode3.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    ''' <summary>
    ''' Same restart rule as the other code boxes.
    ''' </summary>
    Private Sub cboCode4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode4.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub cboCode5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode5.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    Private Sub cboCode6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode6.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub
    ''' <summary>
    ''' Last of the eight code boxes, with the same restart rule.
    ''' </summary>
    Private Sub cboCode7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboCode7.MouseMove
        If TimerSearch.Enabled = False And m_flgClick Then
            TimerSearch.Enabled = True
            m_flgClick = False
        End If
    End Sub

    ''' <summary>
    ''' Typing is discarded in every code combo box, so codes change only through list selection.
    ''' </summary>
    Private Sub cboCode0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode0.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboCode1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode1.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboCode2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode2.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboCode3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode3.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboCode4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode4.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboCode5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode5.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboCode6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode6.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
    ''' <summary>
    ''' Same typing block as the other code boxes.
    ''' </summary>
    Private Sub cboCode7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCode7.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
End Class
