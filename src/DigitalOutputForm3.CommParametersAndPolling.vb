' Reads a serial module's communication settings with a Modbus 03H request for six registers
' starting at 299, and shows them on the form. When the read fails or returns nothing, it shows
' cached per-module info or the global port settings instead. TimerSearch_Tick drives polling: it
' reloads the form when flagged and refreshes DI/DO each round. While the status text is not
' "Polling" it also reads the parameters, version, power-on DO and comm fail-safe, and on errors
' it blanks the output indicators. The four combo boxes share m_sPreCboText and m_flgPressDel to
' block typing and undo Delete, and IsModuleMatched checks a reply against g_sModuleType.
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class DigitalOutputForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caption and station come from the node text. For "(3)DO-16", ")" is at position 3, so
    ''' the caption is "DO-16" and the station is Val(Mid(s, 2, 1)) = 3.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim sRet As String = ""
        Dim iCommaPosition As Integer
        If g_flgUpdate = True Then
            ' In update mode the station is forced to 0 and the caption simply drops the first
            ' three characters.
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            g_iStation = 0
            SetComponents(True)
        Else
            ' Despite its name, iCommaPosition holds the position of ")", not of a comma.
            iCommaPosition = InStr(sWholeModuleType, ")")
            g_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - iCommaPosition)
            g_iStation = Val(Mid(sWholeModuleType, 2, iCommaPosition - 2))
            SetComponents(False)
        End If

        Dim iDec As Integer
        Dim sStationValue As String
        Dim sTmp As String
        ' The selected node's index picks the cached module-info entry that later fallbacks read
        ' from and successful reads write to.
        g_iModInfoIndex = g_SelectedNode.Index

        '----- For 1080
        If g_sGartatiaKey = "GartatiaKey" Then
            ' When this key matches, only the station number is shown and no bus request is made.
            txtDec.Text = g_iStation
            Exit Sub
        End If

        sStationValue = ""
        sTmp = ""

        ' g_isInSearching is True only while the Modbus request runs.
        g_isInSearching = True

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadModule"

        ' Only RTU or ASCII with an OK status sends a request. Otherwise sRet stays "", so every
        ' block below takes its fallback branch.
        If g_sProtocol = "RTU" AndAlso g_strErrMessage = "OK" Then
            sRet = Modbus03H_RTU(g_iStation, 299, 6, False)
        ElseIf g_sProtocol = "ASCII" AndAlso g_strErrMessage = "OK" Then
            sRet = Modbus03H_ASCII(g_iStation, 299, 6, False)
        End If

        g_isInSearching = False

        ' A stop request ends the method before any control is changed.
        If g_flgStopQuerying = True Then Exit Sub

        ' The reply is parsed as consecutive 4-hex-digit registers: 1-4 station, 5-8 protocol,
        ' 9-12 baud code, 13-16 parity, 17-20 stop bits, 21-24 wait time. For "0003", iDec is 3,
        ' Hex gives "3", and the text box shows "03".
        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            sTmp = Mid(sRet, 1, 4)
            iDec = Val("&H" & sTmp)
            sStationValue = Hex(iDec)
            txtHex.Text = IIf(Len(sStationValue) = 1, "0" & sStationValue, sStationValue)

            ' The station is cached before the "*" prefix is added, so the cache holds the bare
            ' hex text.
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec = iDec
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex = txtHex.Text
            If g_iStation = 0 Then
                txtHex.Text = "*" & txtHex.Text
            End If
            txtDec.Text = iDec
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        Else
            ' The fallback shows the cached station values, with "*" in update mode as in the
            ' success branch.
            txtDec.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationDec
            txtHex.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sStationHex
            If g_flgUpdate = True Then txtHex.Text = "*" & txtHex.Text
        End If

        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            sTmp = Mid(sRet, 5, 4)

            ' Only codes 0000-0002 are mapped; any other code leaves the combo text unchanged.
            If sTmp = "0000" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf sTmp = "0001" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf sTmp = "0002" Then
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

        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            sTmp = Mid(sRet, 9, 4)

            ' The baud register is an index into fixed rates, e.g. "0003" gives 9600 and "000F"
            ' gives 4500000. Unknown codes leave the text as it was.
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
            cboBaudRate.Text = CStr(g_iBaudRate)
        End If

        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            sTmp = Mid(sRet, 13, 4)
        Else
            ' The fallback turns the first letter of g_sSettings into the same register code, so
            ' one mapping below serves both paths. For example "n" becomes "0000", which shows
            ' "None".
            sTmp = Mid(g_sSettings, 1, 1)
            If sTmp = "n" Then
                sTmp = "0000"
            ElseIf sTmp = "o" Then
                sTmp = "0001"
            ElseIf sTmp = "e" Then
                sTmp = "0002"
            End If
        End If

        ' This single-line If/Else If chain leaves the combo unchanged for any unmapped code.
        If sTmp = "0000" Then cboParity.Text = "None" Else If sTmp = "0001" Then cboParity.Text = "Odd" Else If sTmp = "0002" Then cboParity.Text = "Even"

        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            sTmp = Mid(sRet, 17, 4)
        Else
            ' The fifth character of g_sSettings gives the stop bits: "1" maps to "0000" and "2"
            ' to "0001".
            sTmp = Mid(g_sSettings, 5, 1)
            If sTmp = "1" Then
                sTmp = "0000"
            ElseIf sTmp = "2" Then
                sTmp = "0001"
            End If
        End If

        If sTmp = "0000" Then cboStopBits.Text = "1" Else If sTmp = "0001" Then cboStopBits.Text = "2"

        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            sTmp = Mid(sRet, 21, 4)

            ' The wait-time register is converted by GetHexValue and stored in the module's cached
            ' info.
            iDec = GetHexValue(sTmp)

            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iWaitTime = iDec
        Else
            iDec = g_iWaitTime
        End If

        If g_strErrMessage = "OK" AndAlso sRet <> "" Then
            ' The version is read from the module only after a successful parameter read. The CS
            ' fields below always come from the cache.
            ReadVersion(txtVer)
        Else
            txtVer.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
        End If
        txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
        txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
    End Sub

    ''' <summary>
    ''' Blanks the output display after a failed poll. Each of the _doCount outputs gets image 5 on
    ''' its three buttons, the text boxes are cleared, and the main status shows sPassMsg with image
    ''' 3.
    ''' </summary>
    Private Sub ClearDIDOForTimeout(ByVal sPassMsg As String)
        Dim k As Integer

        For k = 0 To _doCount - 1 Step 1
            cmdDO(k).Image = frmMainMDI.Image16.Images.Item(5)
            cmdCommFailSafe(k).Image = frmMainMDI.Image16.Images.Item(5)
            cmdPowerOnDO(k).Image = frmMainMDI.Image16.Images.Item(5)
        Next k
        txtTimeoutCFS.Text = ""
        txtDO.Text = ""

        frmMainMDI.Status4.Text = sPassMsg
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(3)
    End Sub

    Private Sub cmdUp_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        ' Stepping up wraps 255 back to 1.
        If Val(txtDec.Text) = 255 Then
            txtDec.Text = 1
        Else
            txtDec.Text = Val(txtDec.Text) + 1
        End If
    End Sub

    Private Sub cmdDown_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        ' Stepping down from 1, or from 0 or an empty box (Val gives 0), wraps to 255.
        If Val(txtDec.Text) <= 1 Then
            txtDec.Text = 255
        Else
            txtDec.Text = Val(txtDec.Text) - 1
        End If
    End Sub

    Private Sub txtDec_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles txtDec.Leave
        ' An empty or non-numeric entry gives Val = 0 and becomes 1. Anything above 255 is clamped
        ' to 255.
        If Val(txtDec.Text) = 0 Then
            txtDec.Text = 1
        ElseIf Val(txtDec.Text) > 255 Then
            txtDec.Text = 255
        End If
    End Sub

    Private Sub txtDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDec.KeyPress
        ' Backspace passes. Keys.D0-D9 equal the character codes of '0'-'9', so any other
        ' character is dropped by blanking KeyChar.
        If Asc(e.KeyChar) = Keys.Back Then
        ElseIf Asc(e.KeyChar) < Keys.D0 OrElse Asc(e.KeyChar) > Keys.D9 Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' The combos accept no typing, since KeyPress blanks every character. Delete is undone:
    ''' KeyDown saves the text and KeyUp puts it back. Any other key clears the flag, so its KeyUp
    ''' restores nothing.
    ''' </summary>
    Private Sub cboBaudRate_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboBaudRate.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboBaudRate_KeyUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBaudRate.KeyUp
        If m_flgPressDel = True Then
            cboBaudRate.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboBaudRate_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBaudRate.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Same Delete-undo pattern as cboBaudRate, sharing the same two fields.
    ''' </summary>
    Private Sub cboParity_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboParity.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboParity_KeyUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboParity.KeyUp
        If m_flgPressDel = True Then
            cboParity.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboParity_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboParity.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Same Delete-undo pattern as cboBaudRate.
    ''' </summary>
    Private Sub cboStopBits_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboStopBits.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboStopBits_KeyUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStopBits.KeyUp
        If m_flgPressDel = True Then
            cboStopBits.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboStopBits_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStopBits.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Same Delete-undo pattern as cboBaudRate.
    ''' </summary>
    Private Sub cboProtocol_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboProtocol_KeyUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp
        If m_flgPressDel = True Then
            cboProtocol.Text = m_sPreCboText
        End If
    End Sub

    Private Sub cboProtocol_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub TimerSearch_Tick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        Dim lElapsedTime As Long
        Dim lPreTime As Long

        ' Polling is skipped entirely when this key matches, as ReadModuleCommParameters also
        ' skips its read.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        '-----  May remove disconnected module from the screen
        If g_flgReloadFrom = True Then
            ' The form is reloaded once per flag. If the reload leaves a non-OK status, the
            ' indicators are cleared and the tick ends.
            frm1068_Load(Sender, e)
            g_flgReloadFrom = False

            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ' A disconnected port disables the timer, so polling stops rather than retrying each
            ' tick.
            TimerSearch.Enabled = False
            Exit Sub
        End If

        ' DateTime ticks are 100 ns, so dividing by 10000 gives milliseconds for timing this
        ' round.
        lPreTime = Now.Ticks / 10000

        If g_flgQueryDIDO = True Then
            DisplayDIDO()
        End If

        ' This is checked again after DisplayDIDO, so a timer disabled during that call ends the
        ' tick here.
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If

        ' A g_str0921 status is reset to OK and this round does nothing more; the next tick polls
        ' normally.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        If g_strErrMessage = "OK" Then
            ' The full parameter, version, PODO and CFS read runs only while the status is not
            ' "Polling". Setting it to "Polling" afterwards keeps later ticks to DI/DO refreshes.
            If frmMainMDI.Status4.Text <> "Polling" Then
                ReadModuleCommParameters(g_SelectedNode.Text)
                If g_flgUpdate = True Then
                Else
                    ReadVersion(txtVer)
                End If
                '----- For 1080, do not read DI/DO and CFS
                If Not _is1080Module Then
                    ' The 1080 module has no power-on DO or comm fail-safe to read.
                    ReadPODO(False)
                End If

                If Not _is1080Module Then
                    ReadCFS(False)
                End If
            End If

            frmMainMDI.Status4.Text = "Polling"
        Else
            ' A mismatch shows its own message; every other error shows "Disconnected".
            If g_strErrMessage = "Mismatched module" Then
                ClearDIDOForTimeout(g_strErrMessage)
            Else
                ClearDIDOForTimeout("Disconnected")
            End If
        End If
        '----- Adjust timer.interval to make the time space for every search round equal
        On Error Resume Next
        ' The interval is adapted so each round gets equal spacing. If a tick took 400 ms,
        ' lElapsedTime is 450; against an interval of 100 the gap is 350 > 50, so the interval
        ' becomes 550. A later 480 ms tick gives 530, which is within 50, so the interval is left
        ' alone.
        lElapsedTime = CLng(Now.Ticks / 10000) - lPreTime + 50
        If Math.Abs(TimerSearch.Interval - lElapsedTime) > 50 Then
            TimerSearch.Interval = lElapsedTime + 100
        End If
    End Sub

    ''' <summary>
    ''' Builds a type string from the reply and compares it with g_sModuleType. The first four
    ''' characters are kept as text. Characters 5-6 and 7-8 are hex byte codes turned into
    ''' characters, and zero bytes are dropped. For example "12344100" gives "1234" &amp; "A" =
    ''' "1234A".
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim iDec1 As Integer
        Dim iDec2 As Integer
        Dim sTmp As String
        Dim sTemp As String

        sTemp = Mid(sRet, 1, 4)
        sTmp = Mid(sRet, 7, 2)
        ' The sRet parameter is reused to hold the third field.
        sRet = Mid(sRet, 5, 2)

        iDec1 = Val("&H" & sRet)
        iDec2 = Val("&H" & sTmp)

        If iDec1 = 0 Then
            sRet = ""
        Else
            sRet = Chr(iDec1)
        End If

        If iDec2 = 0 Then
            sTmp = ""
        Else
            sTmp = Chr(iDec2)
        End If

        sTemp = sTemp & sRet & sTmp

        If g_sModuleType = sTemp Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
