''' <summary>
''' Lets the user view and edit a device's WiFi settings over Modbus. On load it reads one block of
''' 119 registers starting at 9160. The reply is a hex string with four characters per register, and
''' each field is cut out at a fixed offset and shown in a control. cmdOK_Click checks the inputs,
''' then writes each field back to its register in turn. It jumps to CheckResult at the first error,
''' and on full success it sends an F9H frame and then an E9H frame built from the F9H reply.
''' SetLayout and SetIP show or enable controls according to the mode, the DHCP choice and
''' g_flgUpdate, and m_flgLoaded stops SetLayout from resetting the ID while the form is still
''' loading. Key handlers limit what can be typed into each box.
''' </summary>
Public Class frmWiFi
    ''' <summary>
    ''' Station address passed to every Modbus call on this form; Load reads from it at once, so it
    ''' must be set before the form is shown.
    ''' </summary>
    Public f_iStation As Integer
    ''' <summary>
    ''' Stays False for all of Load, so the cboMode.Text assignments there neither trigger a layout
    ''' change through cboMode_TextChanged nor let SetLayout overwrite the ID just read; it is set
    ''' True only at the end of a successful load.
    ''' </summary>
    Private m_flgLoaded As Boolean
    ''' <summary>
    ''' Sized 0 to 4 with index 0 unused; slots 1 to 4 are filled near the end of Load, and the
    ''' clamp loop in cmdOK_Click indexes them 1 to 4.
    ''' </summary>
    Private textIP(4) As TextBox
    ''' <summary>
    ''' Same layout as textIP, holding the four mask boxes.
    ''' </summary>
    Private textMask(4) As TextBox

    '** Set object text and form labelling **
    Private Sub frmWiFi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim sTemp, sData, sHex, sStr1, sStr2, sStr3 As String
        Dim sTX_Power, sMode, sEncyrption, sSSID, sPWD, sChannel, sIP, sMask, sNetID, sLoc_Port, sRem_Port, sDHCP, sMAC As String
        Dim sByte1, sByte2, sByte3, sByte4, sByte5, sByte6 As String
        Dim nRst As Integer
        Dim iLoop, iLen As Integer

        sTemp = ""

        Me.Text = LoadLangString("0511") '  Set form Title

        '' Get WiFi settings
        sTemp = Modbus03H_RTU(f_iStation, 9160, 119, False)
        ' An empty reply also counts as a failure. The early exit leaves OK disabled, textIP and
        ' textMask unfilled and m_flgLoaded False, so nothing can be written from a failed read
        ' and later mode changes do not run SetLayout.
        If (g_strErrMessage <> "OK") Or (sTemp = "") Then
            cboMode.Text = ""
            cboPower.Text = ""
            cboChannel.Text = ""
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            cmdOK.Enabled = False
            Exit Sub
        Else
            ' Codes 0 to 4 map to the five mode names that cmdOK_Click maps back to the same
            ' codes; any other code leaves cboMode's text unchanged.
            sMode = Mid(sTemp, 1, 4)
            Select Case sMode
                Case "0000"
                    cboMode.Text = "Server"
                Case "0001"
                    cboMode.Text = "Station"
                Case "0002"
                    cboMode.Text = "Groups"
                Case "0003"
                    cboMode.Text = "Remote"
                Case "0004"
                    cboMode.Text = "Slave"
            End Select

            '" Retrieve Encryption
            sEncyrption = Mid(sTemp, 5, 4)
            Select Case sEncyrption
                Case "0000"
                    chkEncryption.Checked = False
                    ToolTip1.SetToolTip(chkEncryption, "")
                Case "0001"
                    chkEncryption.Checked = True
                    ToolTip1.SetToolTip(chkEncryption, "Enter 8 numerics or characters at least")
            End Select

            '" Retrieve SSID
            sData = Mid(sTemp, 9, 128)
            sStr1 = ""
            For iLoop = 0 To 31
                sHex = Mid(sData, iLoop * 4 + 1, 4)
                If sHex = "0000" Then Exit For
                sStr1 = sStr1 & Chr(Val("&H" & sHex))
            Next iLoop
            txtSSID.Text = sStr1

            '" Retrieve Password
            sData = Mid(sTemp, 137, 256)
            sStr1 = ""
            For iLoop = 0 To 63
                sHex = Mid(sData, iLoop * 4 + 1, 4)
                If sHex = "0000" Then Exit For
                sStr1 = sStr1 & Chr(Val("&H" & sHex))
            Next iLoop
            txtPassword.Text = sStr1

            '" Retrieve Channel
            sChannel = Mid(sTemp, 393, 4)
            If sChannel = "0000" Then
                cboChannel.Text = "Auto"
            Else
                cboChannel.Text = Val("&H" & sChannel)
            End If

            '" Retrieve IP
            sData = Mid(sTemp, 397, 16)
            sIP = Mid(sData, 1, 4)
            sMask = Mid(sData, 5, 4)
            sNetID = Mid(sData, 9, 4)
            sData = Mid(sData, 13, 4)
            txtIP1.Text = Val("&H" & sIP)
            txtIP2.Text = Val("&H" & sMask)
            txtIP3.Text = Val("&H" & sNetID)
            txtIP4.Text = Val("&H" & sData)

            '" Retrieve Mask
            sData = Mid(sTemp, 413, 16)
            sIP = Mid(sData, 1, 4)
            sMask = Mid(sData, 5, 4)
            sNetID = Mid(sData, 9, 4)
            sData = Mid(sData, 13, 4)
            txtMask1.Text = Val("&H" & sIP)
            txtMask2.Text = Val("&H" & sMask)
            txtMask3.Text = Val("&H" & sNetID)
            txtMask4.Text = Val("&H" & sData)

            '" Retrieve ID
            sData = Mid(sTemp, 429, 4)
            If cboMode.Text = "Server" Then
                txtID.Text = "0"
            Else
                txtID.Text = Val("&H" & sData)
            End If
            ToolTip1.SetToolTip(txtID, "Server:0, Station/Groups:1~7, Remote/Slave:1~255")

            '" Retrieve Local Port
            sData = Mid(sTemp, 433, 4)
            txtLPort.Text = CInt(GetHexValue(sData))

            '" Retrieve Remote Port
            sData = Mid(sTemp, 437, 4)
            txtRPort.Text = CInt(GetHexValue(sData))

            '" Retrieve DHCP Settings
            sDHCP = Mid(sTemp, 441, 4)
            Select Case sDHCP
                Case "0001"
                    optDHCP.Checked = False
                    optUseIP.Checked = True
                Case "0000"
                    optDHCP.Checked = True
                    optUseIP.Checked = False
            End Select

            '" Retrieve Transmitting Power
            sTX_Power = Mid(sTemp, 449, 4)
            If sTX_Power = "0000" Then
                cboPower.Text = "Auto"
            Else
                cboPower.Text = Val("&H" & sTX_Power)
            End If

            '" Retrieve MAC Address
            sData = Mid(sTemp, 453, 24)
            sByte1 = Mid(sData, 1, 4)
            sByte1 = Chr(Val("&H" & Mid(sByte1, 1, 2))) & Chr(Val("&H" & Mid(sByte1, 3, 2)))
            sByte2 = Mid(sData, 5, 4)
            sByte2 = Chr(Val("&H" & Mid(sByte2, 1, 2))) & Chr(Val("&H" & Mid(sByte2, 3, 2)))
            sByte3 = Mid(sData, 9, 4)
            sByte3 = Chr(Val("&H" & Mid(sByte3, 1, 2))) & Chr(Val("&H" & Mid(sByte3, 3, 2)))
            sByte4 = Mid(sData, 13, 4)
            sByte4 = Chr(Val("&H" & Mid(sByte4, 1, 2))) & Chr(Val("&H" & Mid(sByte4, 3, 2)))
            sByte5 = Mid(sData, 17, 4)
            sByte5 = Chr(Val("&H" & Mid(sByte5, 1, 2))) & Chr(Val("&H" & Mid(sByte5, 3, 2)))
            sByte6 = Mid(sData, 21, 4)
            sByte6 = Chr(Val("&H" & Mid(sByte6, 1, 2))) & Chr(Val("&H" & Mid(sByte6, 3, 2)))
            txtMAC.Text = sByte1 & "-" & sByte2 & "-" & sByte3 & "-" & sByte4 & "-" & sByte5 & "-" & sByte6
        End If

        cmdOK.Text = g_strCmdOK
        cmdCancel.Text = g_strCmdCancel

        ' The arrays are filled only after a successful read; the range clamp in cmdOK_Click
        ' depends on these entries.
        textIP(1) = txtIP1
        textIP(2) = txtIP2
        textIP(3) = txtIP3
        textIP(4) = txtIP4

        textMask(1) = txtMask1
        textMask(2) = txtMask2
        textMask(3) = txtMask3
        textMask(4) = txtMask4

        ' Sets the same password tooltip that chkEncryption_Click sets, so it starts out matching
        ' the loaded encryption state.
        If chkEncryption.Checked = False Then
            ToolTip1.SetToolTip(txtPassword, "")
        Else
            If chkEncryption.Checked = True Then
                ToolTip1.SetToolTip(txtPassword, "Enter 8 numerics or characters at least")
            End If
        End If

        '" Combo Box Selection 
        cboMode.SelectionLength = 0
        cboChannel.SelectionLength = 0
        cboPower.SelectionLength = 0

        '** Disable all control with modification authority **
        cmdOK.Enabled = g_flgUpdate

        ' m_flgLoaded is still False here, so SetLayout sets visibility but keeps the ID value
        ' that was just read.
        Call SetLayout(cboMode.Text)

        ' frmWiFi fully loaded
        m_flgLoaded = True
    End Sub
    Private Sub frmWiFi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        '** ESC to cancel process **
        Select Case Asc(e.KeyChar)
            ' Character code 27 is Esc, which closes the form without writing anything.
            Case 27
                Me.Close()
                Me.Dispose()
        End Select
    End Sub
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim nCharCode, iValue As Integer
        Dim iIP1, iIP2, iIP3, iIP4 As Integer
        Dim iMask1, iMask2, iMask3, iMask4 As Integer
        Dim sTemp, sData, sHex, sText, sStr As String
        Dim sIP1, sIP2, sIP3, sIP4, sIP, sMask1, sMask2, sMask3, sMask4, sMask As String
        Dim sStr1, sStr2, sStr3, sByte4, sByte5, sByte6 As String
        Dim nLen, iLoop As Integer

        ' No writes are sent while register 223 reads "0001"; see isInNormalMode.
        If isInNormalMode() Then
            MsgBox(LoadLangString("0922") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        '" Retrieve WiFi data
        sTemp = ""
        sData = ""

        ' Every check below focuses the bad control and exits before any register is written, so a
        ' rejected input leaves the device untouched.
        If chkEncryption.Checked = True Then
            If Len(txtPassword.Text) < 8 Then
                txtPassword.Focus()
                MsgBox("Enter 8 numerics or characters at least" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End If
        End If

        If Len(txtSSID.Text) < 1 Then
            txtSSID.Focus()
            MsgBox("Enter 1 numeric or character at least" & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        ' Maps the mode name back to the code read in Load. Station and Groups allow IDs 1 to 7,
        ' Remote and Slave allow 1 to 255, and Server skips the check. If the text matches no
        ' case, iValue keeps its default of 0.
        Select Case cboMode.Text
            Case "Server"
                iValue = 0
            Case "Station"
                If (Val(txtID.Text) < 1) Or (Val(txtID.Text) > 7) Then
                    txtID.Focus()
                    MsgBox(LoadLangString("9034") & " 1 ~ 7" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                    Exit Sub
                Else
                    iValue = 1
                End If
            Case "Groups"
                If (Val(txtID.Text) < 1) Or (Val(txtID.Text) > 7) Then
                    txtID.Focus()
                    MsgBox(LoadLangString("9034") & " 1 ~ 7" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                    Exit Sub
                Else
                    iValue = 2
                End If
            Case "Remote"
                If (Val(txtID.Text) < 1) Or (Val(txtID.Text) > 255) Then
                    txtID.Focus()
                    MsgBox(LoadLangString("9034") & " 1 ~ 255" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                    Exit Sub
                Else
                    iValue = 3
                End If
            Case "Slave"
                If (Val(txtID.Text) < 1) Or (Val(txtID.Text) > 255) Then
                    txtID.Focus()
                    MsgBox(LoadLangString("9034") & " 1 ~ 255" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                    Exit Sub
                Else
                    iValue = 4
                End If
        End Select

        ' Octets above 255 are clamped to 255 rather than rejected; an empty box gives Val = 0.
        For iLoop = 1 To 4
            If Val(textIP(iLoop).Text) > 255 Then
                textIP(iLoop).Text = 255
            End If

            If Val(textMask(iLoop).Text) > 255 Then
                textMask(iLoop).Text = 255
            End If
        Next iLoop

        ' Ports must fall in 1 to 65535; with Val, an empty box gives 0 and is rejected.
        If (Val(txtLPort.Text) < 1) Or (Val(txtLPort.Text) > 65535) Then
            txtLPort.Focus()
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        If (Val(txtRPort.Text) < 1) Or (Val(txtRPort.Text) > 65535) Then
            txtRPort.Focus()
            MsgBox(LoadLangString("9034") & " 1 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        '" Configure WiFi Mode   
        sData = Modbus06H_RTU(f_iStation, 9160, iValue, False)
        If g_strErrMessage <> "OK" Then GoTo CheckResult

        '" Configure WiFi Encyrption   
        If chkEncryption.Checked = True Then
            iValue = 1
        Else
            iValue = 0
        End If

        sData = Modbus06H_RTU(f_iStation, 9161, iValue, False)
        If g_strErrMessage <> "OK" Then GoTo CheckResult

        '" Configure WiFi SSID   
        nLen = Len(txtSSID.Text)
        sTemp = ""
        For iLoop = 1 To 32
            If iLoop <= nLen Then
                sStr = Mid(txtSSID.Text, iLoop, 1)
                nCharCode = Asc(sStr)
                sStr = Microsoft.VisualBasic.Right("000" & Hex(nCharCode), 4)
                sTemp = sTemp & sStr
            Else
                sTemp = sTemp & "0000"
            End If
        Next iLoop

        ' Function 10H writes all 32 SSID registers from 9162, so the zero padding also overwrites
        ' any longer old SSID.
        sData = Modbus10H_RTU(f_iStation, 9162, 32, sTemp)
        If g_strErrMessage <> "OK" Then GoTo CheckResult

        '" Configure WiFi Password  
        nLen = Len(txtPassword.Text)
        sTemp = ""
        For iLoop = 1 To 64
            If iLoop <= nLen Then
                sStr = Mid(txtPassword.Text, iLoop, 1)
                nCharCode = Asc(sStr)
                sStr = Microsoft.VisualBasic.Right("000" & Hex(nCharCode), 4)
                sTemp = sTemp & sStr
            Else
                sTemp = sTemp & "0000"
            End If
        Next iLoop

        ' The 256 characters are split into two 128-character halves for 9194 and 9226; sMask is
        ' reused here to hold the second half.
        sStr = Mid(sTemp, 1, 128)
        sMask = Mid(sTemp, 129, 128)
        sData = Modbus10H_RTU(f_iStation, 9194, 32, sStr)
        If g_strErrMessage <> "OK" Then GoTo CheckResult
        ' Waits 100 ms between the two 32-register password writes.
        System.Threading.Thread.Sleep(100)
        sData = Modbus10H_RTU(f_iStation, 9226, 32, sMask)
        If g_strErrMessage <> "OK" Then GoTo CheckResult

        '" Configure WiFi Channel   
        If cboChannel.Text = "Auto" Then
            iValue = 0
        Else
            iValue = CInt(cboChannel.Text)
        End If

        sData = Modbus06H_RTU(f_iStation, 9258, iValue, False)
        If g_strErrMessage <> "OK" Then GoTo CheckResult

        '" Configure WiFi IP   
        iIP1 = Val(txtIP1.Text)
        sIP1 = Microsoft.VisualBasic.Right("000" & Hex(iIP1), 4)

        iIP2 = Val(txtIP2.Text)
        sIP2 = Microsoft.VisualBasic.Right("000" & Hex(iIP2), 4)

        iIP3 = Val(txtIP3.Text)
        sIP3 = Microsoft.VisualBasic.Right("000" & Hex(iIP3), 4)

        iIP4 = Val(txtIP4.Text)
        sIP4 = Microsoft.VisualBasic.Right("000" & Hex(iIP4), 4)

        sTemp = sIP1 & sIP2 & sIP3 & sIP4

        sData = Modbus10H_RTU(f_iStation, 9259, 4, sTemp)
        If g_strErrMessage <> "OK" Then GoTo CheckResult

        '" Configure WiFi Mask   
        iMask1 = Val(txtMask1.Text)
        sMask1 = Microsoft.VisualBasic.Right("000" & Hex(iMask1), 4)

        iMask2 = Val(txtMask2.Text)
        sMask2 = Microsoft.VisualBasic.Right("000" & Hex(iMask2), 4)

        iMask3 = Val(txtMask3.Text)
        sMask3 = Microsoft.VisualBasic.Right("000" & Hex(iMask3), 4)

        iMask4 = Val(txtMask4.Text)
        sMask4 = Microsoft.VisualBasic.Right("000" & Hex(iMask4), 4)

        sTemp = sMask1 & sMask2 & sMask3 & sMask4

        sData = Modbus10H_RTU(f_iStation, 9263, 4, sTemp)
        If g_strErrMessage <> "OK" Then GoTo CheckResult

        '" Configure WiFi ID   
        iValue = CInt(txtID.Text)
        sData = Modbus06H_RTU(f_iStation, 9267, iValue, False)
        If g_strErrMessage <> "OK" Then GoTo CheckResult

        '" Configure WiFi Local Port   
        iValue = CInt(txtLPort.Text)
        sData = Modbus06H_RTU(f_iStation, 9268, iValue, False)
        If g_strErrMessage <> "OK" Then GoTo CheckResult

        '" Configure WiFi Remote Port   
        iValue = CInt(txtRPort.Text)
        sData = Modbus06H_RTU(f_iStation, 9269, iValue, False)
        If g_strErrMessage <> "OK" Then GoTo CheckResult

        '" Configure WiFi DHCP   
        If optDHCP.Checked = True Then
            iValue = 0
        Else
            iValue = 1
        End If
        sData = Modbus06H_RTU(f_iStation, 9270, iValue, False)
        If g_strErrMessage <> "OK" Then GoTo CheckResult

        '" Configure WiFi Power   
        If cboPower.Text = "Auto" Then
            iValue = 0
        Else
            iValue = CInt(cboPower.Text)
        End If
        sData = Modbus06H_RTU(f_iStation, 9272, iValue, False)
        If g_strErrMessage <> "OK" Then GoTo CheckResult

        '" Reboot WiFi 
        sData = ModbusF9H_RTU(f_iStation, "F9200004B80C")
        If g_strErrMessage <> "OK" Then GoTo CheckResult

        '" Reset Mac Address
        sStr1 = Mid(sData, 15, 2)
        sStr2 = Mid(sData, 19, 2)
        sStr3 = Mid(sData, 23, 2)
        sByte4 = Mid(sData, 27, 2)
        sByte5 = Mid(sData, 31, 2)
        sByte6 = Mid(sData, 35, 2)

        ' The E9H frame places the first field after "E9", then "000000", then the other five
        ' fields, then "000000".
        sData = ModbusE9H_RTU(f_iStation, "E9" & sStr1 & "000000" & sStr2 & sStr3 & sByte4 & sByte5 & sByte6 & "000000")

' Every error jump and the normal end arrive here, and sData holds the reply of the last call that
' was made.
CheckResult:
        ' A lost COM link shows its own message and closes the form. Any other error, or an empty
        ' reply, shows the error and leaves the form open so the user can try again. Full success
        ' closes the form.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            MsgBox(LoadLangString("0914") & Space(6), MsgBoxStyle.Exclamation, "Utility")

            Me.Close()
            Me.Dispose()
        Else
            If (g_strErrMessage <> "OK") Or (sData = "") Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Utility")
            Else
                Me.Close()
                Me.Dispose()
            End If
        End If
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub cboMode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMode.KeyPress
        ' All typing is discarded, so the mode can be changed only by choosing from the list.
        e.KeyChar = ""
    End Sub
    Private Sub cboMode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMode.TextChanged
        ' Skipped during Load, so assigning the loaded mode neither resets the ID nor changes the
        ' layout twice.
        If m_flgLoaded = False Then Exit Sub

        SetLayout(sender.Text)
    End Sub
    ''' <summary>
    ''' Keeps the password tooltip in step with the checkbox, as Load does at start-up.
    ''' </summary>
    Private Sub chkEncryption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEncryption.Click
        If chkEncryption.Checked = False Then
            ToolTip1.SetToolTip(txtPassword, "")
        Else
            If chkEncryption.Checked = True Then
                ToolTip1.SetToolTip(txtPassword, "Enter 8 numerics or characters at least")
            End If
        End If
    End Sub
    '** Check keyboard entry with permitted characters only **
    Private Sub txtSSID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSSID.KeyPress
        ' Spaces are dropped from the SSID; the password box below does the same.
        If e.KeyChar = " " Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        If e.KeyChar = " " Then
            e.KeyChar = ""
        End If
    End Sub
    ''' <summary>
    ''' Channel and power, like the mode, can be picked only from their lists.
    ''' </summary>
    Private Sub cboChannel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboChannel.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboPower_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPower.KeyPress
        e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' The arrow keys move between octet boxes: Right at the end of the text goes to the start of
    ''' the next box, and Left at position 0 goes to the end of the previous one. The first box only
    ''' moves right and the last only moves left.
    ''' </summary>
    Private Sub txtIP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP2.Focus()
                txtIP2.SelectionStart = 0
            End If
        End If
    End Sub
    Private Sub txtIP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP1.Focus()
                txtIP1.SelectionStart = Len(txtIP1.Text)
            End If
        Else
            If e.KeyCode = Keys.Right Then
                If Len(sender.Text) = sender.SelectionStart Then
                    txtIP3.Focus()
                    txtIP3.SelectionStart = 0
                End If
            End If
        End If
    End Sub
    Private Sub txtIP3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP3.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP2.Focus()
                txtIP2.SelectionStart = Len(txtIP2.Text)
            End If
        Else
            If e.KeyCode = Keys.Right Then
                If Len(sender.Text) = sender.SelectionStart Then
                    txtIP4.Focus()
                    txtIP4.SelectionStart = 0
                End If
            End If
        End If
    End Sub
    Private Sub txtIP4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP4.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP3.Focus()
                txtIP3.SelectionStart = Len(txtIP3.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only backspace (8) and the digits 0 to 9 (48 to 57) are accepted; the same filter is used
    ''' for every octet, mask, ID and port box.
    ''' </summary>
    Private Sub txtIP1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP1.KeyPress
        Select Case Asc(e.KeyChar)
            Case 8
            Case 48 To 57
            Case Else
                e.KeyChar = ""
        End Select
    End Sub
    Private Sub txtIP2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP2.KeyPress
        Select Case Asc(e.KeyChar)
            Case 8
            Case 48 To 57
            Case Else
                e.KeyChar = ""
        End Select
    End Sub
    Private Sub txtIP3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP3.KeyPress
        Select Case Asc(e.KeyChar)
            Case 8
            Case 48 To 57
            Case Else
                e.KeyChar = ""
        End Select
    End Sub
    Private Sub txtIP4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP4.KeyPress
        Select Case Asc(e.KeyChar)
            Case 8
            Case 48 To 57
            Case Else
                e.KeyChar = ""
        End Select
    End Sub
    ''' <summary>
    ''' Clamps the value as focus leaves the box; cmdOK_Click repeats the clamp in case the box
    ''' never lost focus.
    ''' </summary>
    Private Sub txtIP1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP1.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub
    Private Sub txtIP2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP2.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub
    Private Sub txtIP3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP3.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub
    Private Sub txtIP4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP4.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub
    ''' <summary>
    ''' Same arrow-key movement as the IP boxes, applied to the four mask boxes.
    ''' </summary>
    Private Sub txtMask1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask1.KeyDown
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtMask2.Focus()
                txtMask2.SelectionStart = 0
            End If
        End If
    End Sub
    Private Sub txtMask2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask2.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtMask1.Focus()
                txtMask1.SelectionStart = Len(txtMask1.Text)
            End If
        Else
            If e.KeyCode = Keys.Right Then
                If Len(sender.Text) = sender.SelectionStart Then
                    txtMask3.Focus()
                    txtMask3.SelectionStart = 0
                End If
            End If
        End If
    End Sub
    Private Sub txtMask3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask3.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtMask2.Focus()
                txtMask2.SelectionStart = Len(txtMask2.Text)
            End If
        Else
            If e.KeyCode = Keys.Right Then
                If Len(sender.Text) = sender.SelectionStart Then
                    txtMask4.Focus()
                    txtMask4.SelectionStart = 0
                End If
            End If
        End If
    End Sub
    Private Sub txtMask4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask4.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtMask3.Focus()
                txtMask3.SelectionStart = Len(txtMask3.Text)
            End If
        End If
    End Sub
    Private Sub txtMask1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask1.KeyPress
        Select Case Asc(e.KeyChar)
            Case 8
            Case 48 To 57
            Case Else
                e.KeyChar = ""
        End Select
    End Sub
    Private Sub txtMask2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask2.KeyPress
        Select Case Asc(e.KeyChar)
            Case 8
            Case 48 To 57
            Case Else
                e.KeyChar = ""
        End Select
    End Sub
    Private Sub txtMask3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask3.KeyPress
        Select Case Asc(e.KeyChar)
            Case 8
            Case 48 To 57
            Case Else
                e.KeyChar = ""
        End Select
    End Sub
    Private Sub txtMask4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask4.KeyPress
        Select Case Asc(e.KeyChar)
            Case 8
            Case 48 To 57
            Case Else
                e.KeyChar = ""
        End Select
    End Sub
    ''' <summary>
    ''' Same clamp on leaving as the IP boxes.
    ''' </summary>
    Private Sub txtMask1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask1.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub
    Private Sub txtMask2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask2.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub
    Private Sub txtMask3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask3.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub
    Private Sub txtMask4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask4.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub
    ''' <summary>
    ''' Both options run SetIP again, so the address boxes follow the DHCP choice at once.
    ''' </summary>
    Private Sub optDHCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDHCP.Click
        Call SetIP()
    End Sub
    Private Sub optUseIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseIP.Click
        Call SetIP()
    End Sub
    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        Select Case Asc(e.KeyChar)
            Case 8
            Case 48 To 57
            Case Else
                e.KeyChar = ""
        End Select
    End Sub
    Private Sub txtLPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLPort.KeyPress
        Select Case Asc(e.KeyChar)
            Case 8
            Case 48 To 57
            Case Else
                e.KeyChar = ""
        End Select
    End Sub
    Private Sub txtRPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRPort.KeyPress
        Select Case Asc(e.KeyChar)
            Case 8
            Case 48 To 57
            Case Else
                e.KeyChar = ""
        End Select
    End Sub
    ''' <summary>
    ''' Server disables the ID box. Server, Station and Groups hide the DHCP options and the IP and
    ''' port groups, while Remote and Slave show them. Once the form has loaded, a mode change
    ''' resets the ID to 0 for Server or 1 otherwise, which is inside each mode's valid range. An
    ''' unknown mode changes nothing here but still runs SetIP.
    ''' </summary>
    Private Sub SetLayout(ByVal sMode As String)
        Select Case sMode
            Case "Server"
                If m_flgLoaded = True Then
                    txtID.Text = 0
                End If
                txtID.Enabled = False
                optDHCP.Visible = False
                optUseIP.Visible = False
                grpIP.Visible = False
                grpPort.Visible = False
            Case "Station"
                If m_flgLoaded = True Then
                    txtID.Text = 1
                End If
                txtID.Enabled = True
                optDHCP.Visible = False
                optUseIP.Visible = False
                grpIP.Visible = False
                grpPort.Visible = False
            Case "Groups"
                If m_flgLoaded = True Then
                    txtID.Text = 1
                End If
                txtID.Enabled = True
                optDHCP.Visible = False
                optUseIP.Visible = False
                grpIP.Visible = False
                grpPort.Visible = False
            Case "Remote"
                If m_flgLoaded = True Then
                    txtID.Text = 1
                End If
                txtID.Enabled = True
                optDHCP.Visible = True
                optUseIP.Visible = True
                grpIP.Visible = True
                grpPort.Visible = True
            Case "Slave"
                If m_flgLoaded = True Then
                    txtID.Text = 1
                End If
                txtID.Enabled = True
                optDHCP.Visible = True
                optUseIP.Visible = True
                grpIP.Visible = True
                grpPort.Visible = True
        End Select

        '" Call Set DHCP Layout
        Call SetIP()
    End Sub
    ''' <summary>
    ''' With DHCP chosen, or without g_flgUpdate, the eight address boxes are disabled and the six
    ''' labels lblP1 to lblP3 and lblM1 to lblM3 turn grey. Otherwise the boxes are enabled and the
    ''' labels are black.
    ''' </summary>
    Private Sub SetIP()
        If optDHCP.Checked = True Then
            txtIP1.Enabled = False
            txtIP2.Enabled = False
            txtIP3.Enabled = False
            txtIP4.Enabled = False

            txtMask1.Enabled = False
            txtMask2.Enabled = False
            txtMask3.Enabled = False
            txtMask4.Enabled = False

            lblP1.ForeColor = Color.Gray
            lblP2.ForeColor = Color.Gray
            lblP3.ForeColor = Color.Gray
            lblM1.ForeColor = Color.Gray
            lblM2.ForeColor = Color.Gray
            lblM3.ForeColor = Color.Gray
        Else
            If g_flgUpdate = True Then
                txtIP1.Enabled = True
                txtIP2.Enabled = True
                txtIP3.Enabled = True
                txtIP4.Enabled = True

                txtMask1.Enabled = True
                txtMask2.Enabled = True
                txtMask3.Enabled = True
                txtMask4.Enabled = True

                lblP1.ForeColor = Color.Black
                lblP2.ForeColor = Color.Black
                lblP3.ForeColor = Color.Black
                lblM1.ForeColor = Color.Black
                lblM2.ForeColor = Color.Black
                lblM3.ForeColor = Color.Black
            Else
                txtIP1.Enabled = False
                txtIP2.Enabled = False
                txtIP3.Enabled = False
                txtIP4.Enabled = False

                txtMask1.Enabled = False
                txtMask2.Enabled = False
                txtMask3.Enabled = False
                txtMask4.Enabled = False

                lblP1.ForeColor = Color.Gray
                lblP2.ForeColor = Color.Gray
                lblP3.ForeColor = Color.Gray
                lblM1.ForeColor = Color.Gray
                lblM2.ForeColor = Color.Gray
                lblM3.ForeColor = Color.Gray
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads register 223 of f_iStation and follows g_sProtocol.
    ''' </summary>
    Private Function isInNormalMode() As Boolean
        Dim sTemp As String

        '' Get current mode (over Ethernet in RTU frames through the open link, as the rest of this form)
        If g_isEthernetConnected OrElse g_sProtocol = "RTU" Then
            sTemp = Modbus03H_RTU(f_iStation, 223, 1, False)
        Else
            sTemp = Modbus03H_ASCII(f_iStation, 223, 1, False)
        End If

        ' Returns True only for a reply of exactly "0001"; any other value, including a failed
        ' read, returns False and lets cmdOK_Click go on writing.
        isInNormalMode = IIf(sTemp = "0001", True, False)
    End Function
End Class
