' Polls a block of Modbus coils 32 at a time over TCP, RTU or ASCII. It then spreads the returned
' hex, bit by bit, across a form grid or the tag-category grids, and can also call InsertDigital
' to store data. DisplayDigitalGrid does the work, and SetGridDigitalDisplay_32 labels column 0 of
' the 32-row digital grid once. DisplayDigitalGrid later reads the Lavender bands of those labels
' to choose alternating cell colors. Shared form state steers each call: m_iDigitalOption picks
' which grid is on show, m_flgTabCateAllTagsOnTop sends bits to the tag grids instead,
' f_flgDigitalRefresh asks for a one-time rewrite of tag names, and m_flgPollingErr, while set,
' skips polling.
Imports System.IO.Ports
Imports System.Threading
Imports System.Math
Imports System.Data.OleDb
Imports System.Text
Imports System.ComponentModel.ByteConverter
Imports System.BitConverter

Imports Microsoft
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.Office.Interop.Owc11

Imports System.Runtime.InteropServices


Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    'Filter for Tag Category

    Private Sub DisplayDigitalGrid(ByVal sDate As String, ByVal sTime As String, ByVal iStartAddr As Integer, ByVal iCount As Integer, ByVal sTableName As String, ByVal iLoopCount As Integer, ByVal iDigitalOption As Integer, ByVal sHead As String)
        ' Nothing runs while monitoring is off. Outside the all-tags view, a call for an option
        ' other than the one on show returns at once, unless database writing is on; then it still
        ' polls so the data can be saved further down.
        If TimerMonitor.Enabled = False Then
            Exit Sub
        Else
            If (Not m_flgTabCateAllTagsOnTop) AndAlso (Not m_flgWriteToDB) Then
                If m_iDigitalOption <> iDigitalOption Then Exit Sub
            End If
        End If


        ' Option 10 neither polls, draws nor saves.
        If m_iDigitalOption = 10 Then Exit Sub

        ' In the all-tags view the displayed option follows each caller, so the option-8 offset
        ' below applies to the call in hand.
        If m_flgTabCateAllTagsOnTop Then m_iDigitalOption = iDigitalOption

        Dim i, k As Double
        Dim j As Integer
        Dim iCol As Integer = 0

        ' Options 1 to 6 draw into GridDigitalDisplay, whose column 0 holds the Main/Ext labels,
        ' so their bit cells start one column to the right; the flag grid starts at column 0.
        If iDigitalOption >= 1 AndAlso iDigitalOption <= 6 Then iCol = 1

        ' Coils are read 32 at a time, so 256 gives 8 reads at iStartAddr, +32, ... +224. Because
        ' k is compared against a fractional limit, a count of 48 (1.5) reads one block only, and
        ' any count under 32 reads none.
        Dim iLoopTemp As Double = iCount / 32

        ' Polling happens only while no earlier polling error is recorded.
        If m_flgPollingErr = False Then
            Response = ""
            ' The chunks are joined in address order, so the hex for lower addresses comes first
            ' in Response.
            If UseTcp Then
                For k = 1 To iLoopTemp
                    Response = Response & Modbus01H_TCP(f_iStation, iStartAddr + (k - 1) * 32, 32, False)
                Next k
            ElseIf f_sProtocol = "RTU" Then
                For k = 1 To iLoopTemp
                    Response = Response & Modbus01H_RTU(f_iStation, iStartAddr + (k - 1) * 32, 32, False)
                Next k
            ElseIf f_sProtocol = "ASCII" Then
                For k = 1 To iLoopTemp
                    Response = Response & Modbus01H_ASCII(f_iStation, iStartAddr + (k - 1) * 32, 32, False)
                Next k
            End If
            ' A lost COM port ends the call before anything is drawn or saved.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Exit Sub
            End If
        End If

        ' Any failure puts all-zero hex in place of the reply so the grid still redraws: 64
        ' characters when 256 coils were asked for, 32 otherwise. m_flgPollingErr stays set, and
        ' while it is set the polling block is skipped and zeros are shown on every call.
        If m_flgPollingErr OrElse g_strErrMessage <> "OK" OrElse Response = "" Then
            m_flgPollingErr = True

            If iCount = 256 Then
                Response = "0000000000000000000000000000000000000000000000000000000000000000"
            Else
                Response = "00000000000000000000000000000000"
            End If
        End If

        ' Picks the target grid for the option on show. Option 0, and any call whose option is not
        ' on show, skips drawing and goes straight to saving. Options 1 to 6 use
        ' GridDigitalDisplay and 7 to 9 use GridDigitalFlagDisplay. An option outside 0 to 10
        ' matches no case and leaves m_DigitalGridPass as an earlier call set it.
        If m_flgTabCateAllTagsOnTop = False Then
            Select Case m_iDigitalOption
                Case 0
                    GoTo SaveDigital
                Case 1
                    If m_iDigitalOption <> iDigitalOption Then GoTo SaveDigital
                    m_DigitalGridPass = GridDigitalDisplay
                Case 2
                    If m_iDigitalOption <> iDigitalOption Then GoTo SaveDigital
                    m_DigitalGridPass = GridDigitalDisplay
                Case 3
                    If m_iDigitalOption <> iDigitalOption Then GoTo SaveDigital
                    m_DigitalGridPass = GridDigitalDisplay
                Case 4
                    If m_iDigitalOption <> iDigitalOption Then GoTo SaveDigital
                    m_DigitalGridPass = GridDigitalDisplay
                Case 5
                    If m_iDigitalOption <> iDigitalOption Then GoTo SaveDigital
                    m_DigitalGridPass = GridDigitalDisplay
                Case 6
                    If m_iDigitalOption <> iDigitalOption Then GoTo SaveDigital
                    m_DigitalGridPass = GridDigitalDisplay
                Case 7
                    If m_iDigitalOption <> iDigitalOption Then GoTo SaveDigital
                    m_DigitalGridPass = GridDigitalFlagDisplay
                Case 8
                    If m_iDigitalOption <> iDigitalOption Then GoTo SaveDigital
                    m_DigitalGridPass = GridDigitalFlagDisplay
                Case 9
                    If m_iDigitalOption <> iDigitalOption Then GoTo SaveDigital
                    m_DigitalGridPass = GridDigitalFlagDisplay
            End Select

            ' Two hex characters are eight bits, which is one grid row, so 64 characters give 32
            ' rows. m_iRow starts at -1 because the bit loop advances it before the first write.
            m_DigitalGridPass.RowCount = Len(Response) / 2
            m_iRow = -1

            ' Column-0 labels are written only while m_flgSetGridDigitalDisplay is clear, and only
            ' for options 1, 3 and 4. SetGridDigitalDisplay_32 needs at least 32 rows, which a
            ' 64-character Response provides.
            If m_flgSetGridDigitalDisplay = False Then
                Select Case m_iDigitalOption
                    Case 1, 3, 4
                        SetGridDigitalDisplay_32()
                    Case 2, 5, 6
                        SetGridDigitalDisplay()
                End Select
            End If
        End If

        ' Each four hex characters form one 16-bit word; i counts words from 1.
        For i = 1 To Len(Response) / (16 / 4)
            m_sWord = Mid(Response, (i - 1) * (16 / 4) + 1, (16 / 4))

            HighBits = Mid(m_sWord, 1, 2)
            LowBits = Mid(m_sWord, 3, 2)

            ' The first byte of the word is converted and reversed, then the second, and the two
            ' are joined. Character j+1 of the joined string is then read as bit j, so the first
            ' byte supplies the low bit numbers.
            HighBits = HexToBin(HighBits)
            HighBits = Reverse(HighBits)
            LowBits = HexToBin(LowBits)
            LowBits = Reverse(LowBits)

            m_sWord = HighBits & LowBits

            For j = 0 To (16 - 1)
                Dim m_flgCellTagMatch As Boolean = False

                m_arrWord(j) = Mid(m_sWord, j + 1, 1)

                ' In the all-tags view only options 1, 2, 7, 8 and 9 are copied into the tag
                ' grids; other options update nothing here.
                If m_flgTabCateAllTagsOnTop Then
                    If iDigitalOption = 1 OrElse iDigitalOption = 2 OrElse iDigitalOption = 7 OrElse iDigitalOption = 8 OrElse iDigitalOption = 9 Then
                        If j <= 7 Then
                            m_iIndex = j * 2 + iCol
                        Else
                            m_iIndex = (j - 8) * 2 + iCol
                        End If
                        ' Bit number across the whole response: word 3, bit 5 gives (3-1)*16+5 =
                        ' 37, and option 8 shifts it by 256 to 293.
                        m_iIndexDisplay = ((i - 1) * 16) + j
                        If m_iDigitalOption = 8 Then m_iIndexDisplay = m_iIndexDisplay + (256)
                        Select Case sHead
                            Case "I"
                                If GridTagDI.RowCount = 0 Then GoTo RefreshDone
                                For iRow = 0 To (GridTagDI.RowCount - 1)
                                    ' A tag row matches when column 0 holds sHead followed by the
                                    ' bit number, such as "Q12". The first match ends the search
                                    ' for this bit, and an empty tag grid ends the whole pass at
                                    ' RefreshDone.
                                    If sHead & m_iIndexDisplay = GridTagDI.Rows(iRow).Cells(0).Value Then
                                        GridTagDI.Rows(iRow).Cells(1).Value = m_arrWord(j)
                                        Exit For
                                    End If
                                Next iRow
                            Case "Q"
                                If GridTagDQ.RowCount = 0 Then GoTo RefreshDone
                                For iRow = 0 To (GridTagDQ.RowCount - 1)
                                    If sHead & m_iIndexDisplay = GridTagDQ.Rows(iRow).Cells(0).Value Then
                                        GridTagDQ.Rows(iRow).Cells(1).Value = m_arrWord(j)
                                        Exit For
                                    End If
                                Next iRow
                            Case "M"
                                If GridTagDFlag.RowCount = 0 Then GoTo RefreshDone
                                For iRow = 0 To (GridTagDFlag.RowCount - 1)
                                    If sHead & m_iIndexDisplay = GridTagDFlag.Rows(iRow).Cells(0).Value Then
                                        GridTagDFlag.Rows(iRow).Cells(1).Value = m_arrWord(j)
                                        Exit For
                                    End If
                                Next iRow
                            Case "RM"
                                If GridTagDFlagRM.RowCount = 0 Then GoTo RefreshDone
                                For iRow = 0 To (GridTagDFlagRM.RowCount - 1)
                                    If sHead & m_iIndexDisplay = GridTagDFlagRM.Rows(iRow).Cells(0).Value Then
                                        GridTagDFlagRM.Rows(iRow).Cells(1).Value = m_arrWord(j)
                                        Exit For
                                    End If
                                Next iRow
                        End Select
                    End If
                Else
                    ' A new grid row begins at bits 0 and 8, so each word fills two consecutive
                    ' rows of eight bits.
                    If j = 0 OrElse j = 8 Then m_iRow = m_iRow + 1
                    With m_DigitalGridPass
                        ' Each bit takes two columns, name then value. With iCol 1, bit 10 sits on
                        ' the word's second row with its name in column (10-8)*2+1 = 5 and its
                        ' value in column 6.
                        If j <= 7 Then
                            m_iIndex = j * 2 + iCol
                        Else
                            m_iIndex = (j - 8) * 2 + iCol
                        End If
                        m_iIndexDisplay = ((i - 1) * 16) + j
                        If m_iDigitalOption = 8 Then m_iIndexDisplay = m_iIndexDisplay + (256)

                        ' Names, alias lookups and background colors are rewritten only on a
                        ' refresh pass; later passes only update the value cells.
                        If f_flgDigitalRefresh Then
                            ' The cell first gets the raw tag name, which the lookups below
                            ' compare against before any alias replaces it.
                            .Rows(m_iRow).Cells(m_iIndex).Value = sHead & m_iIndexDisplay

                            If sHead = "I" AndAlso m_sDIQSubID <> "" Then ' DI tags are from the same sub main
                                ' iCount is reused as the loop index; it is ByVal, so the caller's
                                ' value is untouched, and the original count is not needed after
                                ' the reads. A tag matches when its Category equals the selected
                                ' main ID joined to the sub ID and its Tags equals the cell text.
                                ' When the alias display is chosen, the alias replaces the name.
                                For iCount = 0 To UBound(f_arrTagDI)
                                    If (f_arrTagDI(iCount).Category = m_sDIQMainID & m_sDIQSubID) AndAlso _
                                        f_arrTagDI(iCount).Tags = .Rows(m_iRow).Cells(m_iIndex).Value Then
                                        m_flgCellTagMatch = True
                                        If cboDisplayDIO.Text = m_sAlias Then
                                            .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagDI(iCount).sAlias
                                        End If
                                        Exit For
                                    End If
                                Next iCount
                            ElseIf sHead = "Q" AndAlso m_sDIQSubID <> "" Then ' DO tags are from the same sub main
                                ' Same match as for inputs, against the output tag list.
                                For iCount = 0 To UBound(f_arrTagDQ)
                                    If (f_arrTagDQ(iCount).Category = m_sDIQMainID & m_sDIQSubID) AndAlso _
                                        f_arrTagDQ(iCount).Tags = .Rows(m_iRow).Cells(m_iIndex).Value Then
                                        m_flgCellTagMatch = True
                                        If cboDisplayDIO.Text = m_sAlias Then
                                            .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagDQ(iCount).sAlias
                                        End If
                                        Exit For
                                    End If
                                Next iCount
                            ElseIf sHead = "M" AndAlso m_sDFlagSubID <> "" Then ' Flag tags are from the same sub main
                                ' Flag and remote-flag tags use the flag main and sub IDs and the
                                ' flag display combo instead.
                                For iCount = 0 To UBound(f_arrTagDFlag)
                                    If (f_arrTagDFlag(iCount).Category = m_sDFlagMainID & m_sDFlagSubID) AndAlso _
                                        f_arrTagDFlag(iCount).Tags = .Rows(m_iRow).Cells(m_iIndex).Value Then
                                        m_flgCellTagMatch = True
                                        If cboDisplayDFlag.Text = m_sAlias Then
                                            .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagDFlag(iCount).sAlias
                                        End If
                                        Exit For
                                    End If
                                Next iCount
                            ElseIf sHead = "RM" AndAlso m_sDFlagSubID <> "" Then ' Flag remote tags are from the same sub main
                                For iCount = 0 To UBound(f_arrTagDFlagRM)
                                    If (f_arrTagDFlagRM(iCount).Category = m_sDFlagMainID & m_sDFlagSubID) AndAlso _
                                        f_arrTagDFlagRM(iCount).Tags = .Rows(m_iRow).Cells(m_iIndex).Value Then
                                        m_flgCellTagMatch = True
                                        If cboDisplayDFlag.Text = m_sAlias Then
                                            .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagDFlagRM(iCount).sAlias
                                        End If
                                        Exit For
                                    End If
                                Next iCount
                            End If

                            ' Matched tags tint both the name and value cells. Otherwise, on the
                            ' labelled grid the color follows the row's column-0 band: Lavender
                            ' rows get m_GridCellBgColor and the others m_GridCellBgColor2. On the
                            ' flag grid the value cell is white.
                            If m_flgCellTagMatch Then
                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_TagMatchBgColor
                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_TagMatchBgColor
                            Else
                                If iCol = 1 Then
                                    If .Rows(m_iRow).Cells(0).Style.BackColor = Color.Lavender Then
                                        .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                        .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                    Else
                                        .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                        .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                    End If
                                Else
                                    .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                    .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = Color.White
                                End If
                            End If
                        End If
                        ' Bit 0 shows in blue and any other value in red; the value cell is
                        ' recolored on every pass, refresh or not.
                        If CDbl(m_arrWord(j)) = 0 Then
                            m_Color = Color.Blue
                        Else
                            m_Color = Color.Red
                        End If
                        ' The value sits one column right of the name, at m_iIndex + 1.
                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = m_arrWord(j)
                        .Rows(m_iRow).Cells(m_iIndex + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Rows(m_iRow).Cells(m_iIndex + 1).Style.ForeColor = m_Color
                    End With
                End If
            Next j

        Next i

' Reached after a full pass or when a needed tag grid is empty; either way the refresh request is
' used up.
RefreshDone:
        If f_flgDigitalRefresh Then f_flgDigitalRefresh = False


' Saving needs both flags set; calls that skipped drawing above land here too.
SaveDigital:
        'insert data to MS Access
        If m_flgWriteToDB = False Then Exit Sub
        If m_flgWriting = False Then Exit Sub

        ' InsertDigital is given a fixed start and count for each option, independent of the
        ' iStartAddr and iCount polled above, and options 3 to 6 store nothing. After each insert,
        ' a disconnected COM port is handed to USBIsDisconnected.
        Select Case iDigitalOption
            Case 1
                InsertDigital(sDate, sTime, 0, 256, "DigitalInput_", 4)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                    Exit Sub
                Else
                End If
            Case 2
                InsertDigital(sDate, sTime, 256, 128, "DigitalOutput_", 2)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                    Exit Sub
                Else
                End If
            Case 3
            Case 4
            Case 5
            Case 6
            Case 7
                InsertDigital(sDate, sTime, 384, 256, "DigitalFlag_", 4)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                    Exit Sub
                Else
                End If
            Case 8
                InsertDigital(sDate, sTime, 640, 256, "DigitalFlag_", 4)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                    Exit Sub
                Else
                End If
            Case 9
                InsertDigital(sDate, sTime, 7000, 256, "DigitalFlag_", 4)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                    Exit Sub
                Else
                End If
        End Select


    End Sub
    ''' <summary>
    ''' Labels column 0 of GridDigitalDisplay in eight bands of four rows, Main then Ext.1 to Ext.7,
    ''' alternating Lavender and PaleGoldenrod. DisplayDigitalGrid reads the Lavender band color to
    ''' choose cell shading, and rows 0 to 31 must already exist.
    ''' </summary>
    Private Sub SetGridDigitalDisplay_32()
        With GridDigitalDisplay
            .Rows(0).Cells(0).Value = "Main"
            .Rows(0).Cells(0).Style.BackColor = Color.Lavender
            .Rows(1).Cells(0).Value = "Main"
            .Rows(1).Cells(0).Style.BackColor = Color.Lavender
            .Rows(2).Cells(0).Value = "Main"
            .Rows(2).Cells(0).Style.BackColor = Color.Lavender
            .Rows(3).Cells(0).Value = "Main"
            .Rows(3).Cells(0).Style.BackColor = Color.Lavender

            .Rows(4).Cells(0).Value = "Ext.1"
            .Rows(4).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(5).Cells(0).Value = "Ext.1"
            .Rows(5).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(6).Cells(0).Value = "Ext.1"
            .Rows(6).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(7).Cells(0).Value = "Ext.1"
            .Rows(7).Cells(0).Style.BackColor = Color.PaleGoldenrod

            .Rows(8).Cells(0).Value = "Ext.2"
            .Rows(8).Cells(0).Style.BackColor = Color.Lavender
            .Rows(9).Cells(0).Value = "Ext.2"
            .Rows(9).Cells(0).Style.BackColor = Color.Lavender
            .Rows(10).Cells(0).Value = "Ext.2"
            .Rows(10).Cells(0).Style.BackColor = Color.Lavender
            .Rows(11).Cells(0).Value = "Ext.2"
            .Rows(11).Cells(0).Style.BackColor = Color.Lavender

            .Rows(12).Cells(0).Value = "Ext.3"
            .Rows(12).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(13).Cells(0).Value = "Ext.3"
            .Rows(13).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(14).Cells(0).Value = "Ext.3"
            .Rows(14).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(15).Cells(0).Value = "Ext.3"
            .Rows(15).Cells(0).Style.BackColor = Color.PaleGoldenrod

            .Rows(16).Cells(0).Value = "Ext.4"
            .Rows(16).Cells(0).Style.BackColor = Color.Lavender
            .Rows(17).Cells(0).Value = "Ext.4"
            .Rows(17).Cells(0).Style.BackColor = Color.Lavender
            .Rows(18).Cells(0).Value = "Ext.4"
            .Rows(18).Cells(0).Style.BackColor = Color.Lavender
            .Rows(19).Cells(0).Value = "Ext.4"
            .Rows(19).Cells(0).Style.BackColor = Color.Lavender

            .Rows(20).Cells(0).Value = "Ext.5"
            .Rows(20).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(21).Cells(0).Value = "Ext.5"
            .Rows(21).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(22).Cells(0).Value = "Ext.5"
            .Rows(22).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(23).Cells(0).Value = "Ext.5"
            .Rows(23).Cells(0).Style.BackColor = Color.PaleGoldenrod

            .Rows(24).Cells(0).Value = "Ext.6"
            .Rows(24).Cells(0).Style.BackColor = Color.Lavender
            .Rows(25).Cells(0).Value = "Ext.6"
            .Rows(25).Cells(0).Style.BackColor = Color.Lavender
            .Rows(26).Cells(0).Value = "Ext.6"
            .Rows(26).Cells(0).Style.BackColor = Color.Lavender
            .Rows(27).Cells(0).Value = "Ext.6"
            .Rows(27).Cells(0).Style.BackColor = Color.Lavender

            .Rows(28).Cells(0).Value = "Ext.7"
            .Rows(28).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(29).Cells(0).Value = "Ext.7"
            .Rows(29).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(30).Cells(0).Value = "Ext.7"
            .Rows(30).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(31).Cells(0).Value = "Ext.7"
            .Rows(31).Cells(0).Style.BackColor = Color.PaleGoldenrod
        End With
        ' Setting the flag stops DisplayDigitalGrid from relabelling on later calls.
        m_flgSetGridDigitalDisplay = True
    End Sub
End Class
