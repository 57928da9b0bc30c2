' Moves the form's DI and DO alias text boxes to and from a device over Modbus, using TCP or RTU
' as chosen by m_flgTCP, and handles the alias, serial-number and auto-setting controls. Each
' alias occupies a block of 10 registers, and the first 8 of them hold one character each as a
' 16-bit value. WriteData encodes the text boxes into those registers with function 10H. ReadData
' fetches whole blocks with function 03H, decodes them back and records success in m_flgReadData1
' or m_flgReadData2. The button handlers only edit the text boxes and send nothing.
Partial Public Class EthernetSettingsForm
    Inherits System.Windows.Forms.Form

#Region "Initialization"

#End Region

#Region "Communication"

    '參數描述：iAddr:寫入資料起始位址
    '參數描述：iCount:寫入筆數
    '參數描述：iText:1->DI Alias/2->DO Alias
    Private Sub WriteData(ByVal iAddr As Integer, ByVal iCount As Integer, ByVal iText As Integer)
        Dim iDec As Integer
        Dim sChr, sHex, sBuffer, sSend As String

        sBuffer = ""   '設定初值
        sChr = ""      '設定初值

        For i = 0 To iCount - 1

            '一顆input
            sSend = ""
            If iText = 1 Then
                ' Padding with eight spaces and then cutting to eight gives a fixed width: "DO1"
                ' becomes "DO1" plus five spaces, and longer names are truncated.
                sChr = Microsoft.VisualBasic.Strings.Left(txtDIAlias(i).Text & "        ", 8)
            ElseIf iText = 2 Then
                sChr = Microsoft.VisualBasic.Strings.Left(txtDOAlias(i).Text & "        ", 8)
            End If

            '一顆input的8個ASCII
            For j = 1 To 8
                sHex = Mid(sChr, j, 1)
                iDec = Asc(sHex)
                ' Each character fills one register as four hex digits: "D" is code 68, Hex gives
                ' "44", and "00044" is cut to "0044".
                sBuffer = Microsoft.VisualBasic.Strings.Right("000" & Hex(iDec), 4)
                sSend = sSend & sBuffer
            Next

            If m_flgTCP Then
                ' Alias i starts at iAddr + i*10, so the block stride is 10 registers even though
                ' only 8 are written.
                sBuffer = Modbus10H_TCP(g_iStation, CStr(iAddr + i * 10), (8), sSend)
            Else
                sBuffer = Modbus10H_RTU(g_iStation, CStr(iAddr + i * 10), (8), sSend)
            End If
            Threading.Thread.Sleep(10)

        Next

    End Sub

    '參數描述：iAddr:讀取資料起始位址
    '參數描述：iCount:讀取筆數
    '參數描述：iText:1->DI Alias/2->DO Alias
    Private Sub ReadData(ByVal iAddr As Integer, ByVal iCount As Integer, ByVal iText As Integer)
        Dim iDec As Integer
        Dim sChr, sHex, sBuffer, sMsg As String
        Dim i, j As Integer

        '判斷機正/副機
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        Else
            If (g_strErrMessage <> "OK") Then
                Exit Sub
            End If
        End If

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadData" & iText

        If m_flgTCP Then
            ' Reads every block in one request: iCount blocks of 10 registers each.
            sBuffer = Modbus03H_TCP(g_iStation, iAddr, iCount * 10, False)
            ' On a TCP error the matching read flag is cleared and the text boxes keep their old
            ' values.
            If g_strErrMessage = "Error" Then
                If iText = 1 Then m_flgReadData1 = False Else m_flgReadData2 = False
                Exit Sub
            End If
        Else
            sBuffer = Modbus03H_RTU(g_iStation, iAddr, (iCount * 10), False)
        End If

        If iText = 1 Then m_flgReadData1 = True Else m_flgReadData2 = True

        For i = 0 To iCount - 1

            '取此筆資料search值 (10個內含status)
            sChr = Mid(sBuffer, i * 40 + 1, 40)

            sMsg = ""
            sHex = ""

            For j = 0 To 7
                '取出此筆資料的兩個bytes search值
                sMsg = Mid(sChr, j * 4 + 1, 4)
                iDec = Val("&H" & sMsg)

                '數字
                If iDec = 32 Then
                    sHex = sHex & Chr(Val("&H" & sMsg))
                ElseIf iDec >= 48 And iDec <= 57 Then
                    sHex = sHex & Chr(Val("&H" & sMsg))
                ElseIf iDec >= 65 And iDec <= 90 Then
                    sHex = sHex & Chr(Val("&H" & sMsg))
                ElseIf iDec >= 97 And iDec <= 122 Then
                    sHex = sHex & Chr(Val("&H" & sMsg))
                End If
            Next

            If iText = 1 Then
                ' Trim removes the space padding that WriteData adds.
                txtDIAlias(i).Text = Trim(sHex)
            ElseIf iText = 2 Then
                txtDOAlias(i).Text = Trim(sHex)
            End If

        Next

    End Sub
#End Region

#Region "User Funcion"

#End Region

#Region "User Control Event"

    Private Sub cmdClearAlias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearAlias.Click
        For i = 0 To UBound(txtDOAlias)
            txtDOAlias(i).Text = ""
        Next
        For i = 0 To UBound(txtDIAlias)
            txtDIAlias(i).Text = ""
        Next
    End Sub

    Private Sub cmdDefaultAlias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefaultAlias.Click
        For i = 0 To UBound(txtDOAlias)
            ' Default names are zero-based, "DO0", "DO1" and so on through the last box.
            txtDOAlias(i).Text = "DO" & i
        Next
        For i = 0 To UBound(txtDIAlias)
            txtDIAlias(i).Text = "DI" & i
        Next
    End Sub

    Private Sub lblSerialNumber_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        Dim strSerial As String

        strSerial = lblSerialNumber.Text
        ' Dashes are stripped before copying, and nothing is copied if the label is empty or holds
        ' only dashes.
        strSerial = Replace(strSerial, "-", "")

        If strSerial <> "" Then
            Clipboard.SetText(strSerial)
        End If
    End Sub

    Private Sub chkAuto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAuto.Click
        ' Unchecking shows a placeholder and disables the box; checking restores m_sPreAuto rather
        ' than the placeholder.
        If chkAuto.Checked = False Then
            txtAuto.Text = "- - - -"
            txtAuto.Enabled = False
        Else
            txtAuto.Text = m_sPreAuto
            txtAuto.Enabled = True
        End If
    End Sub

#End Region

End Class
