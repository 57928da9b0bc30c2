' Polls a device over Modbus function 03 and fills two measurement grids of four rows each with
' the values it returns. ReadGridAI1 reads six blocks of four 16-bit registers and shows each
' register either as an integer or scaled by 10 or 100. ReadGridAI2 reads six blocks of eight
' registers and turns each pair of registers into one value through HexToBin and GetIEEE. Both
' choose the RTU or ASCII reader from g_sProtocol, address g_iStation, and treat the reply as hex
' text with four characters per register. Before each block they check that TimerSearch is still
' enabled, so a refresh can stop part-way through. Results always go to the even columns 0 to 10,
' which are the same columns the error path blanks.
Partial Public Class ModuleSettingsForm
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Fills GridAI1 one block per column, one register per row for rows 0 to 3. The block read with
  ''' start 0 goes to column 0, 96 to column 2, 112 to 4, 128 to 6, 144 to 8 and 160 to 10.
  ''' </summary>
  Private Sub ReadGridAI1()
    '讀取AI1
    Dim sData, sTemp As String, iY As Integer, iX As Integer

    '@判斷通訊是否異常
    If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
    ' Any error text other than "OK" blanks the even columns of every row and skips all reads. The
    ' odd columns are left as they are.
    If g_strErrMessage <> "OK" Then
      With Me.GridAI1
        For iY = 0 To .RowCount - 1
          For iX = 0 To .ColumnCount - 1
            ' iX Mod 2 = 0 picks columns 0, 2, 4 and so on, which are exactly the columns the
            ' reads below write.
            If iX Mod 2 = 0 Then .Rows(iY).Cells(iX).Value = ""
          Next iX
        Next iY
      End With
      Exit Sub
    End If

    ' Resetting sData means the first empty check stops the method when g_sProtocol is neither
    ' "RTU" nor "ASCII".
    sData = ""
    '=========================================
    '読取表面溫度量測值1～4.
    '=========================================
    If Me.TimerSearch.Enabled = False Then Exit Sub
    ' g_sLog is built from characters 2 to 5 of the group box caption plus a block tag. Only the
    ' first two blocks set it, so the later reads run with the "Grid2" value still in place.
    g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "Grid1"
    If g_sProtocol = "RTU" Then
      ' Four registers are requested, so the reply is parsed below as sixteen hex characters, one
      ' register per row.
      sData = Modbus03H_RTU(g_iStation, 0, 4, False)

    ElseIf g_sProtocol = "ASCII" Then
      sData = Modbus03H_ASCII(g_iStation, 0, 4, False)
    End If

    ' An empty reply ends the method, leaving this column and every later column unchanged.
    If sData = "" Then Exit Sub
    With Me.GridAI1
      ' Each register is four hex characters taken at offsets 1, 5, 9 and 13. For example, "01F4"
      ' becomes Val("&H01F4") = 500 and is shown as 500.
      sTemp = Mid(sData, 1, 4) : .Rows(0).Cells(0).Value = Val("&H" & sTemp)
      sTemp = Mid(sData, 5, 4) : .Rows(1).Cells(0).Value = Val("&H" & sTemp)
      sTemp = Mid(sData, 9, 4) : .Rows(2).Cells(0).Value = Val("&H" & sTemp)
      sTemp = Mid(sData, 13, 4) : .Rows(3).Cells(0).Value = Val("&H" & sTemp)
    End With
    '=========================================
    '読取爐體或坩鍋溫度量測值1～4.
    '=========================================
    If Me.TimerSearch.Enabled = False Then Exit Sub
    g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "Grid2"
    If g_sProtocol = "RTU" Then
      ' The start jumps from 0 to 96, and the following blocks step by 16 (112, 128, 144, 160),
      ' while each block still reads only four registers.
      sData = Modbus03H_RTU(g_iStation, 96, 4, False)

    ElseIf g_sProtocol = "ASCII" Then
      sData = Modbus03H_ASCII(g_iStation, 96, 4, False)
    End If

    If sData = "" Then Exit Sub
    With Me.GridAI1
      sTemp = Mid(sData, 1, 4) : .Rows(0).Cells(2).Value = Val("&H" & sTemp)
      sTemp = Mid(sData, 5, 4) : .Rows(1).Cells(2).Value = Val("&H" & sTemp)
      sTemp = Mid(sData, 9, 4) : .Rows(2).Cells(2).Value = Val("&H" & sTemp)
      sTemp = Mid(sData, 13, 4) : .Rows(3).Cells(2).Value = Val("&H" & sTemp)
    End With
    '=========================================
    '読取出水溫度量測值1～4.
    '=========================================
    If Me.TimerSearch.Enabled = False Then Exit Sub
    If g_sProtocol = "RTU" Then
      sData = Modbus03H_RTU(g_iStation, 112, 4, False)

    ElseIf g_sProtocol = "ASCII" Then
      sData = Modbus03H_ASCII(g_iStation, 112, 4, False)
    End If

    If sData = "" Then Exit Sub
    With Me.GridAI1
      sTemp = Mid(sData, 1, 4) : .Rows(0).Cells(4).Value = Val("&H" & sTemp)
      sTemp = Mid(sData, 5, 4) : .Rows(1).Cells(4).Value = Val("&H" & sTemp)
      sTemp = Mid(sData, 9, 4) : .Rows(2).Cells(4).Value = Val("&H" & sTemp)
      sTemp = Mid(sData, 13, 4) : .Rows(3).Cells(4).Value = Val("&H" & sTemp)
    End With
    '=========================================
    '読取水流量計量測値1～4.
    '=========================================
    If Me.TimerSearch.Enabled = False Then Exit Sub
    If g_sProtocol = "RTU" Then
      sData = Modbus03H_RTU(g_iStation, 128, 4, False)

    ElseIf g_sProtocol = "ASCII" Then
      sData = Modbus03H_ASCII(g_iStation, 128, 4, False)
    End If

    If sData = "" Then Exit Sub
    With Me.GridAI1
      ' Assigning the Double to the String sTemp formats it with the current culture, so the
      ' separator check pads whole results. For example, 500 / 10 = 50 becomes "50" and then
      ' "50.0" when the separator is "."; 505 gives "50.5", which already has a separator and is
      ' left unchanged.
      sTemp = Mid(sData, 1, 4) : sTemp = Val("&H" & sTemp) / 10 : If InStr(sTemp, g_sDecimalSeparator) = 0 Then sTemp = sTemp & g_sDecimalSeparator & "0"
      .Rows(0).Cells(6).Value = sTemp
      sTemp = Mid(sData, 5, 4) : sTemp = Val("&H" & sTemp) / 10 : If InStr(sTemp, g_sDecimalSeparator) = 0 Then sTemp = sTemp & g_sDecimalSeparator & "0"
      .Rows(1).Cells(6).Value = sTemp
      sTemp = Mid(sData, 9, 4) : sTemp = Val("&H" & sTemp) / 10 : If InStr(sTemp, g_sDecimalSeparator) = 0 Then sTemp = sTemp & g_sDecimalSeparator & "0"
      .Rows(2).Cells(6).Value = sTemp
      sTemp = Mid(sData, 13, 4) : sTemp = Val("&H" & sTemp) / 10 : If InStr(sTemp, g_sDecimalSeparator) = 0 Then sTemp = sTemp & g_sDecimalSeparator & "0"
      .Rows(3).Cells(6).Value = sTemp
    End With
    '=========================================
    '読取來油溫度量測值1～4.
    '=========================================
    If Me.TimerSearch.Enabled = False Then Exit Sub
    If g_sProtocol = "RTU" Then
      sData = Modbus03H_RTU(g_iStation, 144, 4, False)

    ElseIf g_sProtocol = "ASCII" Then
      sData = Modbus03H_ASCII(g_iStation, 144, 4, False)
    End If

    If sData = "" Then Exit Sub
    With Me.GridAI1
      ' Same one-decimal formatting as column 6, so a raw 1234 shows as "123.4" and a raw 1230 as
      ' "123.0".
      sTemp = Mid(sData, 1, 4) : sTemp = Val("&H" & sTemp) / 10 : If InStr(sTemp, g_sDecimalSeparator) = 0 Then sTemp = sTemp & g_sDecimalSeparator & "0"
      .Rows(0).Cells(8).Value = sTemp
      sTemp = Mid(sData, 5, 4) : sTemp = Val("&H" & sTemp) / 10 : If InStr(sTemp, g_sDecimalSeparator) = 0 Then sTemp = sTemp & g_sDecimalSeparator & "0"
      .Rows(1).Cells(8).Value = sTemp
      sTemp = Mid(sData, 9, 4) : sTemp = Val("&H" & sTemp) / 10 : If InStr(sTemp, g_sDecimalSeparator) = 0 Then sTemp = sTemp & g_sDecimalSeparator & "0"
      .Rows(2).Cells(8).Value = sTemp
      sTemp = Mid(sData, 13, 4) : sTemp = Val("&H" & sTemp) / 10 : If InStr(sTemp, g_sDecimalSeparator) = 0 Then sTemp = sTemp & g_sDecimalSeparator & "0"
      .Rows(3).Cells(8).Value = sTemp
    End With
    '=========================================
    '読取油流量計量測値1～4.
    '=========================================
    If Me.TimerSearch.Enabled = False Then Exit Sub
    If g_sProtocol = "RTU" Then
      sData = Modbus03H_RTU(g_iStation, 160, 4, False)

    ElseIf g_sProtocol = "ASCII" Then
      sData = Modbus03H_ASCII(g_iStation, 160, 4, False)
    End If

    If sData = "" Then Exit Sub
    With Me.GridAI1
      ' This column stores the number directly with no padding, so 500 / 100 = 5 shows as 5 and
      ' 1234 / 100 shows as 12.34.
      sTemp = Mid(sData, 1, 4) : .Rows(0).Cells(10).Value = Val("&H" & sTemp) / 100
      sTemp = Mid(sData, 5, 4) : .Rows(1).Cells(10).Value = Val("&H" & sTemp) / 100
      sTemp = Mid(sData, 9, 4) : .Rows(2).Cells(10).Value = Val("&H" & sTemp) / 100
      sTemp = Mid(sData, 13, 4) : .Rows(3).Cells(10).Value = Val("&H" & sTemp) / 100
    End With
  End Sub

  ''' <summary>
  ''' Fills GridAI2 from six blocks of eight registers starting at 608, 640, 672, 704, 736 and 768,
  ''' placed in columns 0, 2, 4, 6, 8 and 10. Each block holds four two-register values, one per
  ''' row.
  ''' </summary>
  Private Sub ReadGridAI2()
    '讀取AI2
    Dim sData, sTemp As String, sBin1, sBin2, sIEEE As String
    Dim iY As Integer, iX As Integer

    '@判斷通訊是否異常
    If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
    ' Same guard as ReadGridAI1: on any error text the even columns are blanked and no request is
    ' sent.
    If g_strErrMessage <> "OK" Then
      With Me.GridAI2
        For iY = 0 To .RowCount - 1
          For iX = 0 To .ColumnCount - 1
            If iX Mod 2 = 0 Then .Rows(iY).Cells(iX).Value = ""
          Next iX
        Next iY
      End With
      Exit Sub
    End If

    sData = ""
    '=========================================
    '読取表面溫度量測値1～4.
    '=========================================
    If Me.TimerSearch.Enabled = False Then Exit Sub
    If g_sProtocol = "RTU" Then
      ' Eight registers are requested, so the reply is parsed as thirty-two hex characters, eight
      ' per row.
      sData = Modbus03H_RTU(g_iStation, 608, 8, False)

    ElseIf g_sProtocol = "ASCII" Then
      sData = Modbus03H_ASCII(g_iStation, 608, 8, False)
    End If

    ' An empty reply ends the method, and this block and the remaining blocks keep their previous
    ' contents.
    If sData = "" Then Exit Sub
    With Me.GridAI2
      ' Each value spans eight hex characters taken at offsets 1, 9, 17 and 25. For "12345678",
      ' sBin1 comes from "1234" and sBin2 from "5678". These first three blocks pass sBin2 &
      ' sBin1, which puts the second register's bits first.
      sTemp = Mid(sData, 1, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      ' GetIEEE returns a String, and it goes into the cell as it is, with none of the scaling or
      ' padding used in GridAI1.
      sIEEE = GetIEEE(sBin2 & sBin1) : .Rows(0).Cells(0).Value = sIEEE
      sTemp = Mid(sData, 9, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin2 & sBin1) : .Rows(1).Cells(0).Value = sIEEE
      sTemp = Mid(sData, 17, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin2 & sBin1) : .Rows(2).Cells(0).Value = sIEEE
      sTemp = Mid(sData, 25, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin2 & sBin1) : .Rows(3).Cells(0).Value = sIEEE
    End With
    '=========================================
    '読取爐體或坩鍋溫度量測值1～4.
    '=========================================
    If Me.TimerSearch.Enabled = False Then Exit Sub
    ' Each block depends on the timer check and empty-reply check, so a stop here leaves column 0
    ' new and columns 2 to 10 unchanged.
    If g_sProtocol = "RTU" Then
      sData = Modbus03H_RTU(g_iStation, 640, 8, False)

    ElseIf g_sProtocol = "ASCII" Then
      sData = Modbus03H_ASCII(g_iStation, 640, 8, False)
    End If

    If sData = "" Then Exit Sub
    With Me.GridAI2
      sTemp = Mid(sData, 1, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin2 & sBin1) : .Rows(0).Cells(2).Value = sIEEE
      sTemp = Mid(sData, 9, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin2 & sBin1) : .Rows(1).Cells(2).Value = sIEEE
      sTemp = Mid(sData, 17, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin2 & sBin1) : .Rows(2).Cells(2).Value = sIEEE
      sTemp = Mid(sData, 25, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin2 & sBin1) : .Rows(3).Cells(2).Value = sIEEE
    End With
    '=========================================
    '読取出水溫度量測値1～4.
    '=========================================
    If Me.TimerSearch.Enabled = False Then Exit Sub
    If g_sProtocol = "RTU" Then
      sData = Modbus03H_RTU(g_iStation, 672, 8, False)

    ElseIf g_sProtocol = "ASCII" Then
      sData = Modbus03H_ASCII(g_iStation, 672, 8, False)
    End If

    If sData = "" Then Exit Sub
    With Me.GridAI2
      sTemp = Mid(sData, 1, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin2 & sBin1) : .Rows(0).Cells(4).Value = sIEEE
      sTemp = Mid(sData, 9, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin2 & sBin1) : .Rows(1).Cells(4).Value = sIEEE
      sTemp = Mid(sData, 17, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin2 & sBin1) : .Rows(2).Cells(4).Value = sIEEE
      sTemp = Mid(sData, 25, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin2 & sBin1) : .Rows(3).Cells(4).Value = sIEEE
    End With
    '=========================================
    '読取水流量計量測値1～4.
    '=========================================
    If Me.TimerSearch.Enabled = False Then Exit Sub
    If g_sProtocol = "RTU" Then
      sData = Modbus03H_RTU(g_iStation, 704, 8, False)

    ElseIf g_sProtocol = "ASCII" Then
      sData = Modbus03H_ASCII(g_iStation, 704, 8, False)
    End If

    If sData = "" Then Exit Sub
    With Me.GridAI2
      sTemp = Mid(sData, 1, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      ' From this block on, the order is sBin1 & sBin2, which puts the first register's bits
      ' first. Swapping the order here or in the blocks above changes the bit string GetIEEE
      ' receives, and so changes the displayed value.
      sIEEE = GetIEEE(sBin1 & sBin2) : .Rows(0).Cells(6).Value = sIEEE
      sTemp = Mid(sData, 9, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin1 & sBin2) : .Rows(1).Cells(6).Value = sIEEE
      sTemp = Mid(sData, 17, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin1 & sBin2) : .Rows(2).Cells(6).Value = sIEEE
      sTemp = Mid(sData, 25, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin1 & sBin2) : .Rows(3).Cells(6).Value = sIEEE
    End With
    '=========================================
    '読取來油溫度量測値1～4.
    '=========================================
    If Me.TimerSearch.Enabled = False Then Exit Sub
    If g_sProtocol = "RTU" Then
      sData = Modbus03H_RTU(g_iStation, 736, 8, False)

    ElseIf g_sProtocol = "ASCII" Then
      sData = Modbus03H_ASCII(g_iStation, 736, 8, False)
    End If

    If sData = "" Then Exit Sub
    With Me.GridAI2
      sTemp = Mid(sData, 1, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      ' Column 8 uses the same first-register-first order as column 6.
      sIEEE = GetIEEE(sBin1 & sBin2) : .Rows(0).Cells(8).Value = sIEEE
      sTemp = Mid(sData, 9, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin1 & sBin2) : .Rows(1).Cells(8).Value = sIEEE
      sTemp = Mid(sData, 17, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin1 & sBin2) : .Rows(2).Cells(8).Value = sIEEE
      sTemp = Mid(sData, 25, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin1 & sBin2) : .Rows(3).Cells(8).Value = sIEEE
    End With
    '=========================================
    '読取油流量計量測値1～4.
    '=========================================
    If Me.TimerSearch.Enabled = False Then Exit Sub
    If g_sProtocol = "RTU" Then
      sData = Modbus03H_RTU(g_iStation, 768, 8, False)

    ElseIf g_sProtocol = "ASCII" Then
      sData = Modbus03H_ASCII(g_iStation, 768, 8, False)
    End If

    If sData = "" Then Exit Sub
    With Me.GridAI2
      ' The last block keeps the first-register-first order and fills column 10, rows 0 to 3, from
      ' the same four eight-character slices.
      sTemp = Mid(sData, 1, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin1 & sBin2) : .Rows(0).Cells(10).Value = sIEEE
      sTemp = Mid(sData, 9, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin1 & sBin2) : .Rows(1).Cells(10).Value = sIEEE
      sTemp = Mid(sData, 17, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin1 & sBin2) : .Rows(2).Cells(10).Value = sIEEE
      sTemp = Mid(sData, 25, 8) : sBin1 = Mid(sTemp, 1, 4) : sBin2 = Mid(sTemp, 5, 4) : sBin1 = HexToBin(sBin1) : sBin2 = HexToBin(sBin2)
      sIEEE = GetIEEE(sBin1 & sBin2) : .Rows(3).Cells(10).Value = sIEEE
    End With
  End Sub

End Class
