' Reads and writes eight-character names for the DI and DO channels over Modbus, using TCP when
' _usingTcp is set and RTU otherwise, and shows them in the txtDIAlias and txtDOAlias boxes.
' WriteData and ReadData share one layout: each character is one register holding four hex digits,
' and each channel's block starts ten registers after the previous one. ReadData records in the
' two flags whether the last DI or DO read succeeded. The other handlers reset aliases only on
' screen, copy the serial number and toggle the automatic field.
Option Strict Off
Option Explicit On

Partial Public Class EthernetSettingsForm2
    Inherits System.Windows.Forms.Form

    ' DO, DI array

    Private m_flgReadData1 As Boolean
    Private m_flgReadData2 As Boolean

    '恢復原廠值
    Private Sub cmdRestoreAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRestoreAlias.Click

        If CommandButtonPreHandle(TimerSearch) = False Then Return
        If IsInitMode() = False Then Return

        ' Reads 8 DI aliases from 1095, then 4 DO aliases from 1255. ReadData returns at once
        ' while g_strErrMessage is not "OK", so one check after both reads catches a failure in
        ' either.
        ReadData(1095, 8, 1)
        Threading.Thread.Sleep(10)
        ReadData(1255, 4, 2)
        If g_strErrMessage <> "OK" Then
            SettingParams(TimerSearch)
            MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.Information, "ATC")
            Return
        End If

        SettingForUpdateOK(LoadLangString("0512") & Space(6), MsgBoxStyle.Information, TimerSearch, True)

    End Sub

    '寫入資料
    Private Sub WriteData(ByVal iAddr As Integer, ByVal iCount As Integer, ByVal iText As Integer)

        Dim str3xH As String = ""
        Dim strText As String = ""
        Dim strTemp As String = ""
        Dim serialTemp As String
        Dim iASCII As Integer
        Dim strReturn As String

        For i1 As Integer = 0 To iCount - 1
            str3xH = ""
            If iText = 1 Then
                ' Pads with spaces, then cuts to 8, so "DO3" becomes "DO3" plus five spaces and
                ' longer names are truncated.
                strText = Microsoft.VisualBasic.Left(txtDIAlias(i1).Text & Space(8), 8)
            ElseIf iText = 2 Then
                strText = Microsoft.VisualBasic.Left(txtDOAlias(i1).Text & Space(8), 8)
            End If
            For i2 As Integer = 1 To 8
                strTemp = Mid(strText, i2, 1)
                iASCII = Asc(strTemp)
                ' Each character becomes four hex digits, e.g. "A" is 65, Hex gives "41", "00041"
                ' cut to "0041"; eight of them give 32 digits.
                serialTemp = Microsoft.VisualBasic.Right("000" & Hex(iASCII), 4)
                str3xH = str3xH & serialTemp
            Next

            If _usingTcp = True Then
                ' Channel i1 goes to iAddr + i1*10, e.g. channel 2 from 1095 writes at 1115. The
                ' reply is not checked.
                strReturn = Modbus10H_TCP(g_iStation, CStr(iAddr + (i1 * 10)), 8, str3xH)
            Else
                strReturn = Modbus10H_RTU(g_iStation, CStr(iAddr + (i1 * 10)), 8, str3xH)
            End If

            Threading.Thread.Sleep(10)
        Next i1
    End Sub

    '讀取資料
    Private Sub ReadData(ByVal iAddr As Integer, ByVal iCount As Integer, ByVal iText As Integer)
        Dim byre As Integer
        Dim strText As String = ""
        Dim serialTemp, serialScan As String
        Dim strTCPIPText As String = ""
        Dim iCOMText As Integer = 0

        'Debug Mode
        If g_sGartatiaKey = "GartatiaKey" Then GoTo ReadDataExit

        If g_strErrMessage <> "OK" Then Return

        ' The log tag takes characters 2 to 5 of the group box caption.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadData" & iText
        If _usingTcp = True Then
            ' Ten registers, or 40 hex digits, per channel are requested, of which only the first
            ' eight are decoded.
            strTCPIPText = Modbus03H_TCP(g_iStation, iAddr, iCount * 10, False)
            ' A TCP error, with an empty reply or not, clears the flag and keeps the text
            ' boxes.
            If g_strErrMessage = "Error" Then
                iCOMText = 1
            End If

            If iCOMText = 1 Then
                If iText = 1 Then
                    m_flgReadData1 = False
                Else
                    m_flgReadData2 = False
                End If
                Return
            End If
        Else
            ' The RTU path does no error check here, so its flag is always set.
            strTCPIPText = Modbus03H_RTU(g_iStation, iAddr, iCount * 10, False)
        End If

        If iText = 1 Then
            m_flgReadData1 = True
        Else
            m_flgReadData2 = True
        End If

        For i1 As Integer = 0 To iCount - 1
            strText = Mid(strTCPIPText, (i1 * 40) + 1, 40)
            serialTemp = ""
            serialScan = ""

            For i2 As Integer = 0 To 7 'Alia長度 = 0-7
                '只讀取空白與0-9A-Za-z的字元，其餘的均略過
                serialTemp = Mid(strText, (i2 * 4) + 1, 4)
                ' E.g. "0041" gives 65 and adds "A"; only space, digits and letters are kept, so
                ' "0000" padding and other codes are dropped, and Trim then removes the space
                ' padding.
                byre = Val("&H" & serialTemp)
                If byre = 32 Then
                    serialScan = serialScan & Chr(Val("&H" & serialTemp))
                ElseIf byre >= 48 And byre <= 57 Then
                    serialScan = serialScan & Chr(Val("&H" & serialTemp))
                ElseIf byre >= 65 And byre <= 90 Then
                    serialScan = serialScan & Chr(Val("&H" & serialTemp))
                ElseIf byre >= 97 And byre <= 122 Then
                    serialScan = serialScan & Chr(Val("&H" & serialTemp))
                End If
            Next

            If iText = 1 Then
                txtDIAlias(i1).Text = Trim(serialScan)
            ElseIf iText = 2 Then
                txtDOAlias(i1).Text = Trim(serialScan)
            End If
        Next i1

ReadDataExit:
    End Sub

    '全部清空
    Private Sub cmdClearAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmdClearAlias.Click
        Dim iD0 As Integer
        ' UBound is inclusive, so every box is cleared.
        For iD0 = 0 To UBound(txtDOAlias)
            txtDOAlias(iD0).Text = ""
        Next iD0

        For iD0 = 0 To UBound(txtDIAlias)
            txtDIAlias(iD0).Text = ""
        Next iD0
    End Sub

    '設定為原廠值
    Private Sub cmdDefaultAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmdDefaultAlias.Click
        Dim iD0 As Integer
        For iD0 = 0 To UBound(txtDOAlias)
            ' Names become "DO0", "DO1" and so on; nothing is sent to the device.
            txtDOAlias(iD0).Text = "DO" & iD0
        Next iD0

        For iD0 = 0 To UBound(txtDIAlias)
            txtDIAlias(iD0).Text = "DI" & iD0
        Next iD0
    End Sub

    '雙擊複製，避免因字型關係看錯
    Private Sub lblSerialNumber_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        Dim strTemp As String
        strTemp = lblSerialNumber.Text
        ' Hyphens are removed before copying, and nothing is copied when the text is empty.
        strTemp = Replace(strTemp, "-", "")
        If strTemp <> "" Then
            Clipboard.SetText(strTemp)
        End If
    End Sub

    Private Sub chkAuto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAuto.Click
        ' Unchecking shows a placeholder and locks the box; checking restores m_sPreAuto.
        If chkAuto.Checked = False Then
            txtAuto.Text = "- - - -"
            txtAuto.Enabled = False
        Else
            txtAuto.Text = m_sPreAuto
            txtAuto.Enabled = True
        End If
    End Sub
End Class
