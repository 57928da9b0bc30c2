' Reads six groups of analog values from a Modbus device and shows them as decimal text in the
' even columns of GridAQ2, six rows per group. Each group is one read of 12 registers at its own
' start address. The reply text is cut into six 8-character hex pieces, which are reordered in one
' of three ways depending on the group. HexToBin turns each piece into a 32-character bit string,
' and GetIEEE decodes it as a single-precision float, using GetPow for powers of two. The reads
' rely on state held elsewhere, namely g_sProtocol, g_iStation, g_strErrMessage,
' g_sDecimalSeparator and TimerSearch, and key handlers limit the offset text boxes to digits,
' minus and backspace.
Option Strict Off
Option Explicit On

Partial Public Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

#Region "Bien"
#End Region

#Region "Ham"
    ''' <summary>
    ''' Fills columns 0, 2, 4, 6, 8 and 10 of GridAQ2, one column per read and rows 0 to 5 per read.
    ''' The reads run in a fixed order, and any early exit leaves the columns that were not reached
    ''' with whatever they showed before.
    ''' </summary>
    Private Sub ReadGridAQ2()

        Dim sBuff As String
        Dim sMessage As String

        Dim sStart As String
        Dim iStart As String
        Dim fStart As String

        Dim sFirst As String
        Dim sSecond As String
        Dim sValue As String

        Dim i As Integer
        Dim j As Integer

        ' When g_sJasonKey holds the literal text "JasonKey", nothing is read and the grid is left
        ' as it is.
        If g_sJasonKey = "JasonKey" Then
            Exit Sub
        End If

        ' Any error text other than "OK" blanks the value cells and skips the reads, so stale
        ' numbers are not left on screen.
        If (g_strErrMessage <> "OK") Then
            With GridAQ2
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        ' Only even columns are cleared, because those are the ones this routine
                        ' writes. Odd columns keep their content.
                        If (j Mod 2 = 0) Then
                            .Rows(i).Cells(j).Value = ""
                        End If
                    Next j
                Next i
            End With
            Exit Sub
        End If

        'Vung Start
        sMessage = ""
        ' TimerSearch.Enabled is checked before each of the six reads, so turning the timer off
        ' stops the sequence at the next read.
        If Not TimerSearch.Enabled Then
            Exit Sub
        End If

        ' If g_sProtocol is neither "RTU" nor "ASCII", no request is sent, sMessage stays empty,
        ' and the next check exits.
        If g_sProtocol = "RTU" Then
            ' Function 03 reads 12 registers from address &H2C0, which is six values of two
            ' registers each. Each value takes 8 hex characters, so the reply text must hold 48
            ' characters.
            sMessage = Modbus03H_RTU(g_iStation, CInt(&H2C0), 12, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMessage = Modbus03H_ASCII(g_iStation, CInt(&H2C0), 12, False)
        End If

        ' An empty reply ends the whole routine here. Columns that later reads would fill are not
        ' touched.
        If (sMessage = "") Then
            Exit Sub
        End If

        'Vung Start

        'Start
        With GridAQ2
            ' The slices start at 1, 9, 17, 25, 33 and 41, and slice k goes to row k, counting
            ' from 0.
            sBuff = Mid(sMessage, 1, 8)

            ' In this group and the &H2E0 group, the first 4 hex characters, the first register,
            ' become the high 16 bits. The bits are used as received.
            fStart = Mid(sBuff, 1, 4)
            sStart = Mid(sBuff, 5, 4)

            fStart = HexToBin(fStart)
            sStart = HexToBin(sStart)

            ' Example: a slice "AABBCCDD" becomes the bits of "AABB" followed by those of "CCDD",
            ' and GetIEEE decodes that 32-bit pattern.
            sValue = GetIEEE(fStart & sStart)

            .Rows(0).Cells(0).Value = sValue

            sBuff = Mid(sMessage, 9, 8)
            fStart = Mid(sBuff, 1, 4)
            sStart = Mid(sBuff, 5, 4)

            fStart = HexToBin(fStart)
            sStart = HexToBin(sStart)

            sValue = GetIEEE(fStart & sStart)

            .Rows(1).Cells(0).Value = sValue

            sBuff = Mid(sMessage, 17, 8)
            fStart = Mid(sBuff, 1, 4)
            sStart = Mid(sBuff, 5, 4)

            fStart = HexToBin(fStart)
            sStart = HexToBin(sStart)

            sValue = GetIEEE(fStart & sStart)

            .Rows(2).Cells(0).Value = sValue

            sBuff = Mid(sMessage, 25, 8)
            fStart = Mid(sBuff, 1, 4)
            sStart = Mid(sBuff, 5, 4)

            fStart = HexToBin(fStart)
            sStart = HexToBin(sStart)

            sValue = GetIEEE(fStart & sStart)

            .Rows(3).Cells(0).Value = sValue

            sBuff = Mid(sMessage, 33, 8)
            fStart = Mid(sBuff, 1, 4)
            sStart = Mid(sBuff, 5, 4)

            fStart = HexToBin(fStart)
            sStart = HexToBin(sStart)

            sValue = GetIEEE(fStart & sStart)

            .Rows(4).Cells(0).Value = sValue

            sBuff = Mid(sMessage, 41, 8)
            fStart = Mid(sBuff, 1, 4)
            sStart = Mid(sBuff, 5, 4)

            fStart = HexToBin(fStart)
            sStart = HexToBin(sStart)

            sValue = GetIEEE(fStart & sStart)

            .Rows(5).Cells(0).Value = sValue

        End With
        'Vung Start

        'Time
        If Not TimerSearch.Enabled Then
            Exit Sub
        End If

        If g_sProtocol = "RTU" Then
            ' Same decoding as the first group, starting at &H2E0 and written to column 2.
            sMessage = Modbus03H_RTU(g_iStation, CInt(&H2E0), 12, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMessage = Modbus03H_ASCII(g_iStation, CInt(&H2E0), 12, False)
        End If

        If (sMessage = "") Then
            Exit Sub
        End If

        'Vung Start

        'Start
        With GridAQ2
            sBuff = Mid(sMessage, 1, 8)

            fStart = Mid(sBuff, 1, 4)
            sStart = Mid(sBuff, 5, 4)

            fStart = HexToBin(fStart)
            sStart = HexToBin(sStart)

            sValue = GetIEEE(fStart & sStart)

            .Rows(0).Cells(2).Value = sValue

            sBuff = Mid(sMessage, 9, 8)
            fStart = Mid(sBuff, 1, 4)
            sStart = Mid(sBuff, 5, 4)

            fStart = HexToBin(fStart)
            sStart = HexToBin(sStart)

            sValue = GetIEEE(fStart & sStart)

            .Rows(1).Cells(2).Value = sValue

            sBuff = Mid(sMessage, 17, 8)
            fStart = Mid(sBuff, 1, 4)
            sStart = Mid(sBuff, 5, 4)

            fStart = HexToBin(fStart)
            sStart = HexToBin(sStart)

            sValue = GetIEEE(fStart & sStart)

            .Rows(2).Cells(2).Value = sValue

            sBuff = Mid(sMessage, 25, 8)
            fStart = Mid(sBuff, 1, 4)
            sStart = Mid(sBuff, 5, 4)

            fStart = HexToBin(fStart)
            sStart = HexToBin(sStart)

            sValue = GetIEEE(fStart & sStart)

            .Rows(3).Cells(2).Value = sValue

            sBuff = Mid(sMessage, 33, 8)
            fStart = Mid(sBuff, 1, 4)
            sStart = Mid(sBuff, 5, 4)

            fStart = HexToBin(fStart)
            sStart = HexToBin(sStart)

            sValue = GetIEEE(fStart & sStart)

            .Rows(4).Cells(2).Value = sValue

            sBuff = Mid(sMessage, 41, 8)
            fStart = Mid(sBuff, 1, 4)
            sStart = Mid(sBuff, 5, 4)

            fStart = HexToBin(fStart)
            sStart = HexToBin(sStart)

            sValue = GetIEEE(fStart & sStart)

            .Rows(5).Cells(2).Value = sValue

        End With
        'Vung Start

        'Time
        If Not TimerSearch.Enabled Then
            Exit Sub
        End If

        If g_sProtocol = "RTU" Then
            ' From &H320 on, each register has its two bytes swapped before decoding. This group
            ' and the &H340 group keep the register order.
            sMessage = Modbus03H_RTU(g_iStation, CInt(&H320), 12, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMessage = Modbus03H_ASCII(g_iStation, CInt(&H320), 12, False)
        End If

        If (sMessage = "") Then
            Exit Sub
        End If

        'Vung Start

        'Start
        With GridAQ2
            ' These temporaries are declared inside the With block, so they are scoped to it,
            ' which lets each later block declare the same names again.
            Dim tmp1 As String
            Dim tmp2 As String
            Dim tmp3 As String
            Dim tmp4 As String
            Dim tmp5 As String
            Dim tmp6 As String

            sBuff = Mid(sMessage, 1, 8)

            ' The slice is split into four 2-character bytes, tmp1 to tmp4, in the order received.
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            ' Example: "AABBCCDD" gives tmp5 from "BBAA" and tmp6 from "DDCC". tmp5 becomes the
            ' high half, so the decoded pattern is "BBAADDCC".
            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp5 & tmp6)

            .Rows(0).Cells(4).Value = sValue

            sBuff = Mid(sMessage, 9, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp5 & tmp6)

            .Rows(1).Cells(4).Value = sValue

            sBuff = Mid(sMessage, 17, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp5 & tmp6)

            .Rows(2).Cells(4).Value = sValue

            sBuff = Mid(sMessage, 25, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp5 & tmp6)

            .Rows(3).Cells(4).Value = sValue

            sBuff = Mid(sMessage, 33, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp5 & tmp6)

            .Rows(4).Cells(4).Value = sValue

            sBuff = Mid(sMessage, 41, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp5 & tmp6)

            .Rows(5).Cells(4).Value = sValue
        End With
        'Vung Start
        'Time
        If Not TimerSearch.Enabled Then
            Exit Sub
        End If

        If g_sProtocol = "RTU" Then
            ' Same byte-swapped decoding as the &H320 group, written to column 6.
            sMessage = Modbus03H_RTU(g_iStation, CInt(&H340), 12, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMessage = Modbus03H_ASCII(g_iStation, CInt(&H340), 12, False)
        End If

        If (sMessage = "") Then
            Exit Sub
        End If

        'Vung Start

        'Start
        With GridAQ2
            Dim tmp1 As String
            Dim tmp2 As String
            Dim tmp3 As String
            Dim tmp4 As String
            Dim tmp5 As String
            Dim tmp6 As String

            sBuff = Mid(sMessage, 1, 8)

            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp5 & tmp6)

            .Rows(0).Cells(6).Value = sValue

            sBuff = Mid(sMessage, 9, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp5 & tmp6)

            .Rows(1).Cells(6).Value = sValue

            sBuff = Mid(sMessage, 17, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp5 & tmp6)

            .Rows(2).Cells(6).Value = sValue

            sBuff = Mid(sMessage, 25, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp5 & tmp6)

            .Rows(3).Cells(6).Value = sValue

            sBuff = Mid(sMessage, 33, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp5 & tmp6)

            .Rows(4).Cells(6).Value = sValue

            sBuff = Mid(sMessage, 41, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp5 & tmp6)

            .Rows(5).Cells(6).Value = sValue
        End With
        'Vung Start

        'Time
        If Not TimerSearch.Enabled Then
            Exit Sub
        End If

        If g_sProtocol = "RTU" Then
            ' For &H380 and &H3A0, bytes are swapped inside each register and the two registers
            ' also trade places.
            sMessage = Modbus03H_RTU(g_iStation, CInt(&H380), 12, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMessage = Modbus03H_ASCII(g_iStation, CInt(&H380), 12, False)
        End If

        If (sMessage = "") Then
            Exit Sub
        End If

        'Vung Start

        'Start
        With GridAQ2
            Dim tmp1 As String
            Dim tmp2 As String
            Dim tmp3 As String
            Dim tmp4 As String
            Dim tmp5 As String
            Dim tmp6 As String

            sBuff = Mid(sMessage, 1, 8)

            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            ' tmp6 comes first here, so "AABBCCDD" is decoded as "DDCCBBAA", the fully reversed
            ' byte order.
            sValue = GetIEEE(tmp6 & tmp5)

            .Rows(0).Cells(8).Value = sValue

            sBuff = Mid(sMessage, 9, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp6 & tmp5)

            .Rows(1).Cells(8).Value = sValue

            sBuff = Mid(sMessage, 17, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp6 & tmp5)

            .Rows(2).Cells(8).Value = sValue

            sBuff = Mid(sMessage, 25, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp6 & tmp5)

            .Rows(3).Cells(8).Value = sValue

            sBuff = Mid(sMessage, 33, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp6 & tmp5)

            .Rows(4).Cells(8).Value = sValue

            sBuff = Mid(sMessage, 41, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp6 & tmp5)

            .Rows(5).Cells(8).Value = sValue
        End With

        'Time
        If Not TimerSearch.Enabled Then
            Exit Sub
        End If

        If g_sProtocol = "RTU" Then
            ' Last read, decoded like the &H380 group into column 10. Nothing runs after it.
            sMessage = Modbus03H_RTU(g_iStation, CInt(&H3A0), 12, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMessage = Modbus03H_ASCII(g_iStation, CInt(&H3A0), 12, False)
        End If

        If (sMessage = "") Then
            Exit Sub
        End If

        'Vung Start

        'Start
        With GridAQ2
            Dim tmp1 As String
            Dim tmp2 As String
            Dim tmp3 As String
            Dim tmp4 As String
            Dim tmp5 As String
            Dim tmp6 As String

            sBuff = Mid(sMessage, 1, 8)

            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp6 & tmp5)

            .Rows(0).Cells(10).Value = sValue

            sBuff = Mid(sMessage, 9, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp6 & tmp5)

            .Rows(1).Cells(10).Value = sValue

            sBuff = Mid(sMessage, 17, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp6 & tmp5)

            .Rows(2).Cells(10).Value = sValue

            sBuff = Mid(sMessage, 25, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp6 & tmp5)

            .Rows(3).Cells(10).Value = sValue

            sBuff = Mid(sMessage, 33, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp6 & tmp5)

            .Rows(4).Cells(10).Value = sValue

            sBuff = Mid(sMessage, 41, 8)
            tmp1 = Mid(sBuff, 1, 2)
            tmp2 = Mid(sBuff, 3, 2)
            tmp3 = Mid(sBuff, 5, 2)
            tmp4 = Mid(sBuff, 7, 2)

            tmp5 = HexToBin(tmp2 & tmp1)
            tmp6 = HexToBin(tmp4 & tmp3)
            sValue = GetIEEE(tmp6 & tmp5)

            .Rows(5).Cells(10).Value = sValue
        End With
    End Sub

    ''' <summary>
    ''' Decodes a 32-character string of "0" and "1" as sign, 8 exponent bits and 23 fraction bits,
    ''' then returns the value as text with at most three decimal digits. Example: "0" + "10000000"
    ''' + "1" followed by 22 zeros gives exponent 128 - 127 = 1 and fraction 0.5, so (1 + 0.5) * 2 =
    ''' 3, returned as "3".
    ''' </summary>
    Private Function GetIEEE(ByVal sPass As String) As String
        Dim sign As String
        Dim expo As String
        Dim fraction As String
        Dim value As Single
        Dim fFraction As Single

        Dim hex1 As String
        Dim hex2 As String
        Dim iExpo As Integer

        Dim i As Integer

        Dim sResult As String
        Dim sArr() As String
        'Cat
        'Vung Start
        'lay ra 32 bit nhi phan
        sign = Mid(sPass, 1, 1)
        ' Bits 2 to 9 are the exponent, and everything from bit 10 to the end is the fraction.
        expo = Mid(sPass, 2, 8)
        fraction = Mid(sPass, 10)

        'Tren tu phan phan mu
        hex1 = BinToHex(Mid(expo, 1, 4))
        hex2 = BinToHex(Mid(expo, 5, 4))
        ' The exponent bits go through two hex digits to get their value, then the 127 bias is
        ' taken off. For example, "01111111" is "7F", which is 127, giving iExpo 0.
        iExpo = (GetHexValue(hex1 & hex2) - 127)
        'Trong lenh dong co chu "Case" thi nho them lenh "Exit Function" vao dau cuoi
        'vi hop luc khong co lenh nay no se tra ve gia tri sai, nhu du lieu dang bi loi!!!
        If (iExpo = -127) Then
            ' An all-zero exponent returns 0 whatever the fraction is, so zero and very small
            ' values both display as 0.
            Return 0
        End If
        'Cat

        'Tren tu phan dinh tri
        'Vung Start
        'Chuyen tu hex -> Decimal
        For i = 1 To Len(fraction)
            'Neu so bit = 1-> cong
            If Mid(fraction, i, 1) = 1 Then
                ' Fraction bit i, counting from 1, adds 2^-i. For example, the bits "11" add 0.5 +
                ' 0.25 = 0.75.
                fFraction = fFraction + (1 / GetPow(2, i))
            End If
        Next
        'Vung Start

        'Tinh ket qua
        value = (1 + fFraction) * GetPow(2, iExpo)
        ' A sign bit of "1" negates the result. For example, "1" + "10000000" + "01" plus zeros
        ' gives -(1.25 * 2) = -2.5.
        If (sign = 1) Then
            value = value * (-1)
        End If
        ' Cat Bo 2 So
        sResult = value.ToString("0.##########")
        ' The fraction is cut only when g_sDecimalSeparator appears in the formatted text. If the
        ' current culture uses a different separator, the text is returned unchanged.
        If (InStr(sResult, g_sDecimalSeparator) > 0) Then
            sArr = Split(sResult, g_sDecimalSeparator)
            ' Extra digits are cut off, not rounded, so 3.14159 becomes "3.141".
            If (Len(sArr(1)) > 3) Then
                sResult = sArr(0) & g_sDecimalSeparator & Mid(sArr(1), 1, 3)
            Else
                sResult = sArr(0) & g_sDecimalSeparator & sArr(1)
            End If
        End If
        GetIEEE = sResult
        'Cat
    End Function

    ''' <summary>
    ''' Returns a raised to the integer power b as a Single, using repeated multiplication and a
    ''' reciprocal for negative b. GetIEEE calls it only with a = 2.
    ''' </summary>
    Private Function GetPow(ByVal a As Long, ByVal b As Long) As Single
        Dim i As Long
        Dim iRow As Long

        ' Exponents 0 and 1 return at once, which also keeps the loops below from running with
        ' bounds that do not apply.
        If (b = 0) Then
            GetPow = 1
            Exit Function
        ElseIf (b = 1) Then
            GetPow = a
            Exit Function
        End If

        ' The result starts at a, so the loops only need |b| - 1 more multiplications.
        GetPow = a
        'voi mu duong
        If (b > 0) Then
            ' For b = 3, the loop runs twice: 2 * 2 * 2 = 8.
            For i = 1 To b - 1
                GetPow = GetPow * a
            Next
        Else
            'voi mu am
            For iRow = -1 To b + 1 Step -1
                ' For b = -3, iRow runs over -1 and -2, which builds 2^3 = 8, and the reciprocal
                ' then gives 0.125. For b = -1, the loop does not run and the result is 1/2.
                GetPow = GetPow * a
            Next

            ' Xu ly phep chia roi
            GetPow = 1 / GetPow
        End If

    End Function

    ''' <summary>
    ''' Allows minus, backspace (code 8) and the digits 0 to 9. Any other key is changed to ChrW(0)
    ''' so it is not typed into the box.
    ''' </summary>
    Private Sub txtAQOffset0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset0.KeyPress
        ' Minus is accepted at any position and any number of times. The Leave handler turns the
        ' text into a number later.
        If e.KeyChar = "-" Then
            Exit Sub
        End If
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Val reads the leading number and drops the rest, so "-0012" becomes "-12", "12-3" becomes
    ''' "12", and an empty box becomes "0".
    ''' </summary>
    Private Sub txtAQOffset0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQOffset0.Leave
        ' sender is an Object, so Text is reached by late binding. This works because Option
        ' Strict is off.
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' Same key filter as txtAQOffset0, applied to the second offset box.
    ''' </summary>
    Private Sub txtAQOffset1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQOffset1.KeyPress
        If e.KeyChar = "-" Then
            Exit Sub
        End If
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
#End Region

End Class
