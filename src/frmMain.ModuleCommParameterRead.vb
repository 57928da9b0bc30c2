' Reads a module's communication settings and shows them on the form. It first queries a block of
' registers starting at 299 (count 6), and falls back to the stored m_ settings when that query
' fails. The station number and caption are parsed from the text passed in. The selected node's
' index picks the module-info record that supplies the checksum fields and receives the wait time
' read back. Every field after the query is decided by the same test of g_strErrMessage and the
' reply, which is sliced four hex characters per register. The 1188 variant sends no query and
' fills its own textboxes from stored values only.
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In update mode the text is taken as a three-character prefix followed by the caption, and
    ''' station 0 is used; otherwise it has the form "(station)caption", e.g. "(12)XYZ" gives iBy 4,
    ''' caption "XYZ" and station Val("12") = 12.
    ''' </summary>
    Private Sub ReadModuleCommParameters(ByVal sWholeModuleType As String)
        Dim iTemp As Integer
        Dim sTemp As String
        Dim sCommCommand As String = ""
        Dim sReadResult As String
        Dim iBy As Integer
        Dim i As Integer

        If m_flgUpdate Then
            m_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)
            m_iStation = 0
            SetComponents(True)
        Else
            iBy = InStr(sWholeModuleType, ")")
            m_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - (iBy))
            m_iStation = Val((Mid(sWholeModuleType, 2, iBy - 2)))
            SetComponents(False)
        End If

        ' This index selects the record in g_arrCOMModule(g_iModuleIndex) that is read for
        ' checksum fields and written with the wait time below.
        f_iModInfoIndex = m_SelectedNode.Index
        sReadResult = ""
        sTemp = ""
        ' g_flgRedo is held True only while the query runs and is cleared before any result is
        ' used.
        g_flgRedo = True
        ' Port 99 skips the serial link and uses a fixed reply, so the fields below are parsed
        ' from it as if a module had answered.
        If g_iCOMPort = 99 Then
            sCommCommand = "00010000000300000000"
        Else
            '--------------------------------------------------------------
            'Sometimes the return command from the module is incomplete 
            'because of the collision with other module. It may take 
            'several queries to make it work.
            '--------------------------------------------------------------
            For i = 1 To 3
                If m_sProtocol = "RTU" Then
                    sCommCommand = Modbus03H_RTU(m_iStation, 299, 3 * 2, False)
                ElseIf m_sProtocol = "ASCII" Then
                    sCommCommand = Modbus03H_ASCII(m_iStation, 299, 3 * 2, False)
                End If

                ' A try counts as done only when the error message is OK and the reply is
                ' non-empty; there are at most three tries, 100 ms apart, and the last result is
                ' kept.
                If g_strErrMessage = "OK" And sCommCommand <> "" Then Exit For
                Thread.Sleep(100)
            Next
        End If
        g_flgRedo = False

        ' The stop request is checked after the query, so stopping leaves every field on the form
        ' unchanged.
        If g_flgStopQuerying Then
            Exit Sub
        End If
        If g_strErrMessage = "OK" And sCommCommand <> "" Then
            TextBox1.Text = CStr(8)
            sReadResult = Mid(sCommCommand, 1, 4)
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        iTemp = Val("&H" & sReadResult)     'If the module responds, the version will be shown up.

        ' Hex drops leading zeros, so one digit is padded, e.g. "000C" gives 12, shown as "0C"; in
        ' update mode the station is 0 and the text becomes "*0C".
        sTemp = Hex(iTemp)

        txtHex.Text = IIf(Len(sTemp) = 1, "0" & sTemp, sTemp)
        If m_iStation = 0 Then txtHex.Text = "*" & txtHex.Text

        txtDec.Text = iTemp

        ' The second register (characters 5-8) holds the protocol code; an unknown code leaves the
        ' combo text as it was. On failure a 3450 module on RTU is shown as Modbus-Free.
        If g_strErrMessage = "OK" And sCommCommand <> "" Then
            sReadResult = Mid(sCommCommand, 5, 4)
            If sReadResult = "0000" Then
                cboProtocol.Text = "Modbus-RTU"
            ElseIf sReadResult = "0001" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf sReadResult = "0002" Then
                cboProtocol.Text = "Modbus-Free"
            End If
        Else

            If m_sProtocol = "RTU" Then

                If m_sModuleType = "3450" Then
                    cboProtocol.Text = "Modbus-Free"
                Else
                    cboProtocol.Text = "Modbus-RTU"
                End If
            ElseIf m_sProtocol = "ASCII" Then
                cboProtocol.Text = "Modbus-ASCII"
            ElseIf m_sProtocol = "Free" Then
                cboProtocol.Text = "Modbus-Free"
            End If
        End If

        If g_strErrMessage = "OK" And sCommCommand <> "" Then
            ' The third register is an index, not a rate, and the two tables differ: "0005" means
            ' 9600 on a 3450 but 19200 on other modules. On failure the stored m_iBaudRate is
            ' shown.
            sReadResult = Mid(sCommCommand, 9, 4)
            '3450-IT-M Baud Rate should add Three Items
            If m_sModuleType = "3450" Then
                If sReadResult = "0000" Then
                    cboBaudRate.Text = "300"
                ElseIf sReadResult = "0001" Then
                    cboBaudRate.Text = "600"
                ElseIf sReadResult = "0002" Then
                    cboBaudRate.Text = "1200"
                ElseIf sReadResult = "0003" Then
                    cboBaudRate.Text = "2400"
                ElseIf sReadResult = "0004" Then
                    cboBaudRate.Text = "4800"
                ElseIf sReadResult = "0005" Then
                    cboBaudRate.Text = "9600"
                ElseIf sReadResult = "0006" Then
                    cboBaudRate.Text = "14400"
                ElseIf sReadResult = "0007" Then
                    cboBaudRate.Text = "19200"
                ElseIf sReadResult = "0008" Then
                    cboBaudRate.Text = "28800"
                ElseIf sReadResult = "0009" Then
                    cboBaudRate.Text = "38400"
                ElseIf sReadResult = "000A" Then
                    cboBaudRate.Text = "57600"
                ElseIf sReadResult = "000B" Then
                    cboBaudRate.Text = "115200"
                End If
            Else
                If sReadResult = "0000" Then
                    cboBaudRate.Text = "1200"
                ElseIf sReadResult = "0001" Then
                    cboBaudRate.Text = "2400"
                ElseIf sReadResult = "0002" Then
                    cboBaudRate.Text = "4800"
                ElseIf sReadResult = "0003" Then
                    cboBaudRate.Text = "9600"
                ElseIf sReadResult = "0004" Then
                    cboBaudRate.Text = "14400"
                ElseIf sReadResult = "0005" Then
                    cboBaudRate.Text = "19200"
                ElseIf sReadResult = "0006" Then
                    cboBaudRate.Text = "28800"
                ElseIf sReadResult = "0007" Then
                    cboBaudRate.Text = "38400"
                ElseIf sReadResult = "0008" Then
                    cboBaudRate.Text = "57600"
                ElseIf sReadResult = "0009" Then
                    cboBaudRate.Text = "115200"
                ElseIf sReadResult = "000A" Then
                    cboBaudRate.Text = "230400"
                ElseIf sReadResult = "000B" Then
                    cboBaudRate.Text = "460800"
                ElseIf sReadResult = "000C" Then
                    cboBaudRate.Text = "921600"
                ElseIf sReadResult = "000D" Then
                    cboBaudRate.Text = "1843200"
                ElseIf sReadResult = "000E" Then
                    cboBaudRate.Text = "3686400"
                ElseIf sReadResult = "000F" Then
                    cboBaudRate.Text = "4500000"
                End If
            End If
        Else
            cboBaudRate.Text = CStr(m_iBaudRate)
        End If

        ' On failure the first character of m_sSettings is turned into the same code the module
        ' returns, so one mapping below serves both paths, e.g. "e" becomes "0002" and shows Even.
        If g_strErrMessage = "OK" And sCommCommand <> "" Then
            sReadResult = Mid(sCommCommand, 13, 4)
        Else
            sReadResult = Mid(m_sSettings, 1, 1)
            If sReadResult = "n" Then
                sReadResult = "0000"
            ElseIf sReadResult = "o" Then
                sReadResult = "0001"
            ElseIf sReadResult = "e" Then
                sReadResult = "0002"
            End If
        End If
        If sReadResult = "0000" Then
            cboParity.Text = "None"
        ElseIf sReadResult = "0001" Then
            cboParity.Text = "Odd"
        ElseIf sReadResult = "0002" Then
            cboParity.Text = "Even"
        End If

        ' Stop bits follow the same pattern, using the fifth character of m_sSettings as the
        ' fallback, "1" or "2".
        If g_strErrMessage = "OK" And sCommCommand <> "" Then
            sReadResult = Mid(sCommCommand, 17, 4)
        Else
            sReadResult = Mid(m_sSettings, 5, 1)
            If sReadResult = "1" Then
                sReadResult = "0000"
            ElseIf sReadResult = "2" Then
                sReadResult = "0001"
            End If
        End If
        If sReadResult = "0000" Then
            cboStopBits.Text = "1"
        ElseIf sReadResult = "0001" Then
            cboStopBits.Text = "2"
        End If

        ' The sixth register is the wait time; it is written back into the selected module's
        ' record, so the stored value follows what the module reported. On failure the stored
        ' m_iWaitTime is shown instead.
        If g_strErrMessage = "OK" And sCommCommand <> "" Then
            sReadResult = Mid(sCommCommand, 21, 4)

            iTemp = GetHexValue(sReadResult)

            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iWaitTime = iTemp

        Else
            iTemp = m_iWaitTime
        End If


        txtRFWait.Text = CStr(iTemp)

        ReadVersion(txtVer)
        ' check sum enable and check sum flag 
        txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sCSEnable
        txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sCSFlag
        If g_iCOMPort = 99 Then txtCSFlag.Text = Now

    End Sub

    ''' <summary>
    ''' Fills the 1188 panel with no query, so every value shown comes from the stored m_ settings
    ''' and the text passed in.
    ''' </summary>
    Private Sub ReadModuleCommParameters1188(ByVal sWholeModuleType As String)
        Dim iTemp As Integer
        Dim sTemp As String
        Dim sReadResult As String
        Dim iBy As Integer

        ' In update mode the station is reset to 0 only over serial; over Ethernet the current
        ' m_iStation is kept.
        If m_flgUpdate Then
            m_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - 3)

            If g_isEthernetConnected = False Then
                m_iStation = 0
            End If

        Else
            iBy = InStr(sWholeModuleType, ")")
            m_sCaption = Microsoft.VisualBasic.Right(sWholeModuleType, Len(sWholeModuleType) - (iBy))
            m_iStation = Val((Mid(sWholeModuleType, 2, iBy - 2)))
        End If

        f_iModInfoIndex = m_SelectedNode.Index

        ' The station is shown as padded hex and decimal, e.g. 10 gives "0A" and "10".
        iTemp = m_iStation
        sTemp = Hex(iTemp)

        txtHex1188.Text = IIf(Len(sTemp) = 1, "0" & sTemp, sTemp)
        ' The "*" marks a controller in set-up mode, as on the 1188 screen.
        If m_flgUpdate Then txtHex1188.Text = "*" & txtHex1188.Text
        txtDec1188.Text = iTemp

        txtProtocol1188.Text = "Modbus-" & m_sProtocol
        ' Over Ethernet the serial fields are shown as "--"; otherwise they come from m_iBaudRate
        ' and from characters 1, 3 and 5 of m_sSettings for parity, data bits and stop bits, and
        ' an unknown parity character leaves its box unchanged.
        If g_isEthernetConnected = True Then
            txtBaudRate1188.Text = "--"
            txtParity1188.Text = "--"
            txtData1188.Text = "--"
            txtStop1188.Text = "--"
        ElseIf g_isEthernetConnected = False Then
            txtBaudRate1188.Text = CStr(m_iBaudRate)

            sReadResult = Mid(m_sSettings, 1, 1)
            If sReadResult = "n" Then
                txtParity1188.Text = "None"
            ElseIf sReadResult = "o" Then
                txtParity1188.Text = "Odd"
            ElseIf sReadResult = "e" Then
                txtParity1188.Text = "Even"
            End If
            txtData1188.Text = Mid(m_sSettings, 3, 1)
            txtStop1188.Text = Mid(m_sSettings, 5, 1)
        End If

        ReadVersion(txtVer1188)
    End Sub

End Class
