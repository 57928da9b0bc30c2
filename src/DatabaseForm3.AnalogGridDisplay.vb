' Polls a block of analog words from a station over Modbus TCP, RTU or ASCII, then either lays
' them out in a data grid or writes them into the matching rows of the tag grids, and finally can
' hand the same date and time to InsertAnalog for database logging. DisplayAnalogGrid joins every
' register read into one hex string, Response, at four characters per word, and then walks that
' string word by word. Form fields carry state between calls. m_iAnalogOption chooses the register
' block, m_flgPollingErr stops further reads after the first failure, f_flgAnalogRefresh asks for
' a one-time rewrite of names and colors, and m_iRow tracks the current grid row.
Option Strict Off
Option Explicit On

Imports System.Management
Imports System.Text
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form


    Private Sub DisplayAnalogGrid(ByVal sDate As String, ByVal sTime As String, ByVal iStartAddr As Integer, ByVal iCount As Integer, ByVal sTableName As String, ByVal iLoopCount As Integer, ByVal iAnalogOption As Integer, ByVal sHead As String)
        Dim intRtn As Integer, intRtn2 As Integer
        Dim sRet1 As String
        Dim strMode As String
        Dim intLoop As Integer, intLoop2 As Integer
        Dim bState As Integer
        Dim intFactor As Integer
        Dim intTail As Integer
        Dim l As Integer, m As Integer, n As Integer
        Dim bEnd As Boolean
        Dim i As Integer, j As Integer, k As Integer, o As Integer
        Dim p As Integer
        Dim s As String
        Dim x As Integer, y As Integer, z As Integer, zz As Integer
        Dim iAIRow As Integer, iAQRow As Integer, iAMRow As Integer, iAMRowRAM As Integer, iAHRow As Integer, iAHRowRAM As Integer
        Dim g As DataGridView
        Dim iAIFactor As Integer, iAQFactor As Integer, iAFlagFactor As Integer, iAFlagFactorRAM As Integer, iAHFactor As Integer, iAHFactorRAM As Integer

        ' Nothing is polled or drawn while the monitor timer is stopped.
        If TimerMonitor.Enabled = False Then Exit Sub
        ' Unless the all-tags view is on top or database writing is on, a request for an option
        ' other than the one currently shown is ignored. With writing on, a mismatched request
        ' still polls the stored option, skips the grid, and reaches the database step.
        If m_flgTabCateAllTagsOnTop = False And m_flgWriteToDB = False Then
            If m_iAnalogOption <> iAnalogOption Then Exit Sub
        End If
        ' In the all-tags view the requested option replaces the stored one, so the Select below
        ' polls the block the caller asked for.
        If m_flgTabCateAllTagsOnTop = True Then m_iAnalogOption = iAnalogOption

        sRet1 = ""
        ' intTail and bState stay 0 for flag options, so their words are laid out from column 0
        ' with no gap.
        intTail = 0
        bState = 0
        strMode = ""

        ' Only options 1 to 5 poll anything; any other value, including 0, leaves Response as it
        ' is.
        Select Case m_iAnalogOption
            Case 1, 2    'AI,AO
                ' intTail = 1 shifts every AI/AO word one column to the right and leaves column 0
                ' free; see the m_iIndex formula below. Response is rebuilt from empty on each
                ' call.
                intTail = 1
                Response = ""
                strMode = cboFormat1.Text

                ' Four reads of iCount holding registers are appended to Response in order. Each
                ' read starts where the previous one ended, so together they cover 4 × iCount
                ' consecutive registers.
                For intLoop = 1 To 4
                    HighBits = ""

                    ' Once m_flgPollingErr is set, the remaining reads are skipped and zero
                    ' placeholders are appended instead, so Response keeps its length and the grid
                    ' rows stay filled.
                    If m_flgPollingErr = False Then
                        If UseTcp Then
                            HighBits = Modbus03H_TCP(f_iStation, iStartAddr, iCount, False)
                        ElseIf f_sProtocol = "RTU" Then
                            HighBits = Modbus03H_RTU(f_iStation, iStartAddr, iCount, False)
                        ElseIf f_sProtocol = "ASCII" Then
                            HighBits = Modbus03H_ASCII(f_iStation, iStartAddr, iCount, False)
                        End If

                        ' A read counts as good only when the shared error message is exactly "OK"
                        ' and some data came back; the GoTo then skips the placeholder.
                        If g_strErrMessage = "OK" AndAlso HighBits <> "" Then
                            GoTo Jump
                        End If
                    End If
                    ' Any failed or skipped read sets m_flgPollingErr before the placeholder is
                    ' chosen. AI gets 64 zero characters (16 words) and AO gets 32 (8 words) per
                    ' read.
                    m_flgPollingErr = True : If m_iAnalogOption = 1 Then '//AI
                        HighBits = "0000000000000000000000000000000000000000000000000000000000000000" 'AI
                    ElseIf m_iAnalogOption = 2 Then 'AO
                        HighBits = "00000000000000000000000000000000" 'AO
                    End If
Jump:

                    iStartAddr = iStartAddr + iCount
                    Response = Response & HighBits
                Next

            ' Flag blocks ignore the caller's start address and count. They always read from a
            ' fixed base in 16 reads of 16 registers, which gives 256 words, or 1024 hex
            ' characters.
            Case 3, 4, 5

                Response = ""
                strMode = cboFormat2.Text
                m_iAnalogCount = 64

                If m_iAnalogOption = 3 Then '//AF
                    ' These bases of 596, 852 and 7000 are the same ones passed to InsertAnalog in
                    ' the database step.
                    m_iAnalogAddr = 596
                ElseIf m_iAnalogOption = 4 Then 'AH
                    m_iAnalogAddr = 852
                ElseIf m_iAnalogOption = 5 Then 'EF
                    m_iAnalogAddr = 7000
                End If
                iStartAddr = m_iAnalogAddr
                ' 64 / 4 gives 16 registers per read.
                iCount = CInt(m_iAnalogCount / 4)

                ' Four outer passes of four inner reads make the 16 reads. Each read advances
                ' iStartAddr by 16, so AF, for example, reads at 596, 612, and so on up to 836.
                For i = 1 To 4

                    m_iAnalogAddr = m_iAnalogAddr + 64
                    For j = 1 To 64 / 16
                        HighBits = ""

                        If m_flgPollingErr = False Then
                            If UseTcp Then
                                HighBits = Modbus03H_TCP(f_iStation, iStartAddr, iCount, False)
                            ElseIf f_sProtocol = "RTU" Then
                                HighBits = Modbus03H_RTU(f_iStation, iStartAddr, iCount, False)
                            ElseIf f_sProtocol = "ASCII" Then
                                HighBits = Modbus03H_ASCII(f_iStation, iStartAddr, iCount, False)
                            End If

                            If g_strErrMessage = "OK" AndAlso HighBits <> "" Then
                                GoTo Jump1
                            End If
                        End If

                        ' A failed or skipped read contributes 64 zero characters, which is 16
                        ' words and matches the 16 registers requested.
                        m_flgPollingErr = True : HighBits = "0000000000000000000000000000000000000000000000000000000000000000"
Jump1:

                        iStartAddr = iStartAddr + iCount
                        Response = Response & HighBits
                    Next
                Next
        End Select

        ' Grid mode picks the target grid and sizes it; in the all-tags view this is skipped and
        ' the words go to the tag grids instead.
        If m_flgTabCateAllTagsOnTop = False Then

            Select Case m_iAnalogOption
                ' Option 0 has no grid, so display is skipped and only the database step can run.
                Case 0
                    GoTo Jump2
                Case 1, 2 'AI, AO
                    ' A mismatch here is reachable only when database writing let the request
                    ' through above; the grid is then left untouched.
                    If m_iAnalogOption <> iAnalogOption Then GoTo Jump2
                    m_AnalogGridPass = GridAnalogDisplay
                Case 3, 4, 5 'AF,AH,EF
                    If m_iAnalogOption <> iAnalogOption Then GoTo Jump2
                    m_AnalogGridPass = GridAnalogFlagDisplay
            End Select
            ' Each grid row holds eight words of four hex characters, so RowCount is Len / 32. For
            ' example, 256 characters give 8 rows, 128 give 4 and 1024 give 32.
            m_AnalogGridPass.RowCount = Len(Response) / 32
            ' Starts at -1 because the first word of the loop below increments it to row 0.
            m_iRow = -1
            ' Column layout is applied only while m_flgSetGridAnalogDisplay is False, and flag
            ' options keep the grid's current layout.
            If m_flgSetGridAnalogDisplay = False Then
                Select Case m_iAnalogOption
                    Case 1 'AI  
                        Call ApplyNarrowGridLayout()
                    Case 2 'AO
                        Call ApplyWideGridLayout()
                End Select
            End If
        End If

        Dim Flag As Boolean

        ' Walks Response one 4-character word at a time; intLoop2 is the 1-based word number and
        ' intLoop2 - 1 is the displayed tag index.
        For intLoop2 = 1 To Len(Response) / 4
            ' Flag records whether the current word matched a tag of the selected category, so it
            ' is reset for each word.
            Flag = False
            m_sWord = Mid(Response, (intLoop2 - 1) * 4 + 1, 4)

            If m_flgTabCateAllTagsOnTop = True Then

                m_iIndexDisplay = intLoop2 - 1
                ' AH (option 4) words are numbered from 256 instead of 0; the grid branch applies
                ' the same offset.
                If m_iAnalogOption = 4 Then m_iIndexDisplay = m_iIndexDisplay + 256

                ' Finds the tag whose name is sHead followed by the index, for example "AI5" for
                ' the sixth word, and writes the converted value into its second column. Words
                ' with no matching tag are dropped.
                Select Case sHead
                    Case "AI"
                        ' In the all-tags view, an empty tag grid ends the whole word loop through
                        ' Jump7, and the first matching tag moves on to the next word.
                        If GridTagAI.RowCount = 0 Then GoTo Jump7
                        For iAIRow = 0 To GridTagAI.RowCount - 1
                            If sHead & m_iIndexDisplay = GridTagAI.Rows(iAIRow).Cells(0).Value Then
                                GridTagAI.Rows(iAIRow).Cells(1).Value = GetHexValue(m_sWord)
                                Exit For
                            End If
                        Next
                    Case "AQ"
                        If GridTagAQ.RowCount = 0 Then GoTo Jump7
                        For iAQRow = 0 To GridTagAQ.RowCount - 1
                            If sHead & m_iIndexDisplay = GridTagAQ.Rows(iAQRow).Cells(0).Value Then
                                GridTagAQ.Rows(iAQRow).Cells(1).Value = GetHexValue(m_sWord)
                                Exit For
                            End If
                        Next
                    Case "AM"
                        If GridTagAFlag.RowCount = 0 Then GoTo Jump7
                        For iAMRow = 0 To GridTagAFlag.RowCount - 1
                            If sHead & m_iIndexDisplay = GridTagAFlag.Rows(iAMRow).Cells(0).Value Then
                                GridTagAFlag.Rows(iAMRow).Cells(1).Value = GetHexValue(m_sWord)
                                Exit For
                            End If
                        Next
                    Case "RAM"
                        If GridTagAFlagRAM.RowCount = 0 Then GoTo Jump7
                        For iAMRowRAM = 0 To GridTagAFlagRAM.RowCount - 1
                            If sHead & m_iIndexDisplay = GridTagAFlagRAM.Rows(iAMRowRAM).Cells(0).Value Then
                                GridTagAFlagRAM.Rows(iAMRowRAM).Cells(1).Value = GetHexValue(m_sWord)
                                Exit For
                            End If
                        Next
                End Select
            Else
                ' Words 1, 9, 17 and so on each start a new row and clear the gap shift.
                If intLoop2 Mod 8 = 1 Then m_iRow += 1 : bState = 0
                g = m_AnalogGridPass

                ' For AI/AO, the fifth word of each row (5, 13, up to 61) sets bState. This moves
                ' the remaining four words one more column right, so column 9 stays empty between
                ' the two halves.
                If intTail > 0 Then
                    If intLoop2 = 5 OrElse intLoop2 = 13 OrElse intLoop2 = 21 OrElse intLoop2 = 29 OrElse intLoop2 = 37 OrElse intLoop2 = 45 OrElse intLoop2 = 53 OrElse intLoop2 = 61 Then
                        bState = 1
                    End If
                End If

                ' Each word takes a name column m_iIndex and a value column m_iIndex + 1. For AI
                ' word 5: m_iRow = 0, so (5 - 0 - 1) * 2 + 1 + 1 = 10, and the value goes to
                ' column 11; word 1 gives column 1. Flag options have no tail or shift and use
                ' columns 0, 2, up to 14.
                m_iIndex = (intLoop2 - m_iRow * 8 - 1) * 2 + intTail + bState
                m_iIndexDisplay = intLoop2 - 1
                If m_iAnalogOption = 4 Then m_iIndexDisplay = m_iIndexDisplay + 256

                ' Names, aliases and colors are written only on a refresh pass; ordinary passes
                ' update values alone, and the refresh flag is cleared after the loop.
                If f_flgAnalogRefresh = True Then
                    g.Rows(m_iRow).Cells(m_iIndex).Value = sHead & m_iIndexDisplay
                    ' When a sub category is selected, the name just written is looked up among
                    ' the tags whose Category equals the main ID joined with the sub ID. On a
                    ' match the cell shows the alias when the display combo reads m_sAlias, and
                    ' the GoTo ends the search at the first match.
                    If (sHead = "AI" AndAlso m_sAIQSubID <> "") Then
                        For iAIFactor = 0 To UBound(f_arrTagAI)
                            If f_arrTagAI(iAIFactor).Category = m_sAIQMainID & m_sAIQSubID AndAlso f_arrTagAI(iAIFactor).Tags = g.Rows(m_iRow).Cells(m_iIndex).Value Then
                                Flag = True
                                If cboDisplayAIO.Text = m_sAlias Then g.Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagAI(iAIFactor).sAlias
                                GoTo Jump4
                            End If
                        Next

Jump4:
                    ElseIf (sHead = "AQ" AndAlso m_sAIQSubID <> "") Then
                        For iAQFactor = 0 To UBound(f_arrTagAQ)
                            If f_arrTagAQ(iAQFactor).Category = m_sAIQMainID & m_sAIQSubID AndAlso f_arrTagAQ(iAQFactor).Tags = g.Rows(m_iRow).Cells(m_iIndex).Value Then
                                Flag = True
                                If cboDisplayAIO.Text = m_sAlias Then g.Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagAQ(iAQFactor).sAlias
                                GoTo Jump5
                            End If
                        Next

Jump5:
                    ElseIf (sHead = "AM" AndAlso m_sAFlagSubID <> "") Then
                        For iAFlagFactor = 0 To UBound(f_arrTagAFlag)
                            If f_arrTagAFlag(iAFlagFactor).Category = m_sAFlagMainID & m_sAFlagSubID AndAlso f_arrTagAFlag(iAFlagFactor).Tags = g.Rows(m_iRow).Cells(m_iIndex).Value Then
                                Flag = True
                                If cboDisplayAFlag.Text = m_sAlias Then g.Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagAFlag(iAFlagFactor).sAlias
                                GoTo Jump6
                            End If
                        Next

Jump6:
                    ElseIf sHead = "RAM" AndAlso m_sAFlagSubID <> "" Then
                        For iAFlagFactorRAM = 0 To UBound(f_arrTagAFlagRAM)
                            If f_arrTagAFlagRAM(iAFlagFactorRAM).Category = m_sAFlagMainID & m_sAFlagSubID AndAlso f_arrTagAFlagRAM(iAFlagFactorRAM).Tags = g.Rows(m_iRow).Cells(m_iIndex).Value Then
                                Flag = True
                                If cboDisplayAFlag.Text = m_sAlias Then g.Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagAFlagRAM(iAFlagFactorRAM).sAlias
                                GoTo Jump8
                            End If
                        Next

Jump8:
                    End If
                    ' A matched tag highlights both its name and value cells. Otherwise the normal
                    ' banding is written, which also replaces a highlight left from an earlier
                    ' category.
                    If Flag = True Then
                        g.Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_TagMatchBgColor
                        g.Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_TagMatchBgColor

                    Else
                        ' AI rows take their band color from whether the row's first cell is
                        ' Lavender.
                        If m_iAnalogOption = 1 Then
                            If g.Rows(m_iRow).Cells(0).Style.BackColor = Color.Lavender Then
                                g.Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                g.Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                            Else
                                g.Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                g.Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                            End If
                        ElseIf m_iAnalogOption = 2 Then
                            ' AO uses a checkerboard over its four rows. Rows 0 and 2 color the
                            ' left half (name columns 1–7) with m_GridCellBgColor and the right
                            ' half (10–16) with m_GridCellBgColor2, and rows 1 and 3 do the
                            ' reverse. The cases compare m_iIndex - 1, which is why they list 0–6
                            ' and 9–15.
                            Select Case m_iRow
                                Case 0
                                    Select Case m_iIndex - 1
                                        Case 0, 2, 4, 6
                                            g.Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                            g.Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                        Case 9, 11, 13, 15
                                            g.Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                            g.Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                    End Select
                                Case 1
                                    Select Case m_iIndex - 1
                                        Case 0, 2, 4, 6
                                            g.Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                            g.Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                        Case 9, 11, 13, 15
                                            g.Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                            g.Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                    End Select
                                Case 2
                                    Select Case m_iIndex - 1
                                        Case 0, 2, 4, 6
                                            g.Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                            g.Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                        Case 9, 11, 13, 15
                                            g.Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                            g.Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                    End Select
                                Case 3
                                    Select Case m_iIndex - 1
                                        Case 0, 2, 4, 6
                                            g.Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                            g.Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                        Case 9, 11, 13, 15
                                            g.Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                            g.Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                    End Select
                            End Select
                        Else
                            ' Flag options color the name cell with m_GridCellBgColor2 and the
                            ' value cell white.
                            g.Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                            g.Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = Color.White 'White
                        End If
                    End If

                End If

                ' Values are written on every pass: "Hex" shows the raw word prefixed with 0x, and
                ' any other format goes through GetHexValue.
                If strMode = "Hex" Then

                    g.Rows(m_iRow).Cells(m_iIndex + 1).Value = "0x" & m_sWord
                Else
                    g.Rows(m_iRow).Cells(m_iIndex + 1).Value = GetHexValue(m_sWord)
                End If

                ' For module types 5290 and 5390, the first row's first four words are also
                ' converted into GridAIQ. Flag options only use even columns, so they never match
                ' 1, 3, 5 or 7 here.
                If (f_sModuleType = "5290" OrElse f_sModuleType = "5390") AndAlso m_iRow = 0 Then
                    If optAnalogInput.Checked = True Then
                        g = GridAIQ
                        ' The conversion mode is read once per call at the first word and reused
                        ' for the word at column 3, so that order must hold. A polling error
                        ' forces mode 1; otherwise a zero from register 340 gives 1 and anything
                        ' else gives 3.
                        If m_iIndex = 1 Then
                            If m_flgPollingErr = True Then
                                intRtn = 1
                            Else
                                If UseTcp Then
                                    sRet1 = Modbus03H_TCP(f_iStation, 340, 2, False)
                                ElseIf f_sProtocol = "RTU" Then
                                    sRet1 = Modbus03H_RTU(f_iStation, 340, 2, False)
                                ElseIf f_sProtocol = "ASCII" Then
                                    sRet1 = Modbus03H_ASCII(f_iStation, 340, 2, False)
                                End If
                                If Val("&H" & sRet1) = 0 Then intRtn = 1 Else intRtn = 3
                            End If
                            g.Rows(0).Cells(1).Value = GetConversion(GetHexValue(m_sWord), intRtn, 0)
                        ElseIf m_iIndex = 3 Then
                            g.Rows(1).Cells(1).Value = GetConversion(GetHexValue(m_sWord), intRtn, 0)
                        ElseIf m_iIndex = 5 Then
                            ' The third and fourth words use fixed conversion arguments instead of
                            ' the register-based mode.
                            g.Rows(2).Cells(1).Value = GetConversion(GetHexValue(m_sWord), 2, 1)
                        ElseIf m_iIndex = 7 Then
                            g.Rows(3).Cells(1).Value = GetConversion(GetHexValue(m_sWord), 2, 2)
                        End If
                    Else
                        ' On the output side the mode comes from register 1108 by the same rule,
                        ' and only the first two words are converted, into GridAIQ rows 0 and 1.
                        g = GridAIQ
                        If m_iIndex = 1 Then
                            If m_flgPollingErr = True Then
                                intRtn2 = 1
                            Else
                                If UseTcp Then
                                    sRet1 = Modbus03H_TCP(f_iStation, 1108, 2, False)
                                ElseIf f_sProtocol = "RTU" Then
                                    sRet1 = Modbus03H_RTU(f_iStation, 1108, 2, False)
                                ElseIf f_sProtocol = "ASCII" Then
                                    sRet1 = Modbus03H_ASCII(f_iStation, 1108, 2, False)
                                End If

                                If Val("&H" & sRet1) = 0 Then intRtn2 = 1 Else intRtn2 = 3
                            End If
                            g.Rows(0).Cells(1).Value = GetConversion(GetHexValue(m_sWord), intRtn2, 0)
                        ElseIf m_iIndex = 3 Then
                            g.Rows(1).Cells(1).Value = GetConversion(GetHexValue(m_sWord), intRtn2, 0)
                        End If
                    End If
                    g = Nothing
                End If

                g = Nothing
            End If
        Next
Jump7:
        ' Reached after the loop or from an empty tag grid. Clearing the refresh flag makes later
        ' passes update values only.
        If f_flgAnalogRefresh = True Then f_flgAnalogRefresh = False
' The database step runs only when writing to the DB is enabled and a write is in progress. It
' switches on the caller's iAnalogOption, not the stored one.
Jump2:
        '///Write to DB5390
        If m_flgWriteToDB = False Then Exit Sub
        If m_flgWriting = False Then Exit Sub
        Select Case iAnalogOption
            Case 1
                ' Each option passes a fixed block: AI starts at 500 for 64 and AO at 564 for 32,
                ' and the flag options use their polling bases for 256 with 4 as the sixth
                ' argument.
                Call InsertAnalog(sDate, sTime, 500, 64, "AnalogInput", 1, 1)
                ' After each insert, an error message made of the current COM port and the
                ' disconnected text triggers USBIsDisconnected.
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then USBIsDisconnected()
            Case 2
                Call InsertAnalog(sDate, sTime, 564, 32, "AnalogOutput", 1, 2)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then USBIsDisconnected()
            Case 3
                Call InsertAnalog(sDate, sTime, 596, 256, "AnalogFlag_", 4, 3)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then USBIsDisconnected()
            Case 4
                Call InsertAnalog(sDate, sTime, 852, 256, "AnalogFlag_", 4, 4)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then USBIsDisconnected()

            Case 5
                Call InsertAnalog(sDate, sTime, 7000, 256, "AnalogFlag_", 4, 5)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then USBIsDisconnected()
        End Select
    End Sub

End Class
