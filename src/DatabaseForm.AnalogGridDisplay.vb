' Polls a block of analog registers from the device with Modbus function 03H, over RTU or ASCII
' framing. Each register comes back as four hex characters, which are appended to the shared
' string _responseText. That text is then shown either in the AI/AQ/AM tag-list grids or, one row
' per eight words, in a labelled analog grid with tag aliases and row colours; for module type
' "5190" the first words also feed GridAIQ. The form-level fields carry state between timer ticks,
' chiefly m_iAnalogOption, m_iRow, m_flgPollingErr and f_flgAnalogRefresh. The two SetGrid
' routines label the grid once, before values are laid out, and the database insert comes last,
' after display or after a jump past it.
Imports System.Threading

Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives converted readings in column 1 of rows 0 to 3, but only when f_sModuleType is
    ''' "5190" and row 0 of the analog grid is being filled.
    ''' </summary>
    Friend WithEvents GridAIQ As System.Windows.Forms.DataGridView

    '5190
    Public f_sModuleType As String

    '--------------------------------------------------------------------------------      
    '5190
    '5190
    '5190
    Private m_sAIQMainID As String
    ''' <summary>
    ''' When empty, the AI/AQ alias lookup is skipped. Otherwise it is joined to m_sAIQMainID and
    ''' compared against each tag's Category.
    ''' </summary>
    Private m_sAIQSubID As String
    ''' <summary>
    ''' Joined with m_sAFlagSubID to match the Category of the AM flag tags.
    ''' </summary>
    Private m_sAFlagMainID As String
    ''' <summary>
    ''' When empty, the AM alias lookup is skipped.
    ''' </summary>
    Private m_sAFlagSubID As String

    ''' <summary>
    ''' While True, the next full display pass rewrites the tag-name cells and their colours, then
    ''' clears the flag. Passes that jump to SkipDisplay leave it set.
    ''' </summary>
    Public f_flgAnalogRefresh As Boolean
    ''' <summary>
    ''' The option currently shown: 1 and 2 use the value grid, 3 and 4 the flag grid, and 0 skips
    ''' display.
    ''' </summary>
    Private m_iAnalogOption As Integer
    Private m_iAnalogCount As Integer
    Private m_iAnalogAddr As Integer
    ''' <summary>
    ''' The grid picked for the current option, GridAnalogDisplay or GridAnalogFlagDisplay. It is
    ''' set before RowCount is assigned.
    ''' </summary>
    Private m_AnalogGridPass As DataGridView

    '=========================================================================================
    '5190
    Private Sub DisplayAnalogGrid(ByVal sDate As String, ByVal sTime As String, ByVal iStartAddr As Integer, ByVal iCount As Integer, ByVal sTableName As String, ByVal iLoopCount As Integer, ByVal iAnalogOption As Integer, ByVal sHead As String)
        ' Reads registers into _responseText, lays each four-character word into a grid, then
        ' optionally calls InsertAnalog. The value cell of each pair is rewritten on every pass,
        ' so the grid follows the device on each timer tick.
        Dim sAlarm As String
        Dim iCS, iFormat, i, iLoopCnt As Integer
        Dim iHighAlarm, iLowAlarm As Integer
        Dim flgTagMatch As Boolean
        Dim sFormat As String
        Dim iCounter As Integer
        Dim iEndIdx As Integer

        ' With the monitor timer stopped, nothing is polled, shown or written to the database.
        If TimerMonitor.Enabled = False Then
            Exit Sub
        End If
        '5190
        If m_flgTabCateAllTagsOnTop = False Then
            ' In the tabbed view, a call for an option other than the current one returns early,
            ' unless database writing is on. In that case it carries on so the insert at
            ' SkipDisplay still runs.
            If m_flgWriteToDB = True Then
            ElseIf m_iAnalogOption <> iAnalogOption Then
                Exit Sub
            End If
        End If

        If m_flgTabCateAllTagsOnTop = True Then
            ' In the all-tags view, whichever option the caller passes becomes current, so each
            ' call can switch it.
            m_iAnalogOption = iAnalogOption
        End If

        sAlarm = ""
        iCS = 0
        iFormat = 0
        sFormat = ""

        Select Case m_iAnalogOption
            Case 1, 2 'Analog Input && Analog Output
                ' iCS = 1 shifts every cell index right by one to leave column 0 for the row
                ' label. Flag options keep iCS at 0.
                iCS = 1

                _responseText = ""
                sFormat = cboFormat1.Text

                ' Four requests of iCount registers each, advancing iStartAddr after each one, so
                ' the caller's block is read as four consecutive slices joined in order.
                For iCounter = 1 To 4
                    WordPart1 = ""

                    ' Waits a baud-rate-dependent delay before every request.
                    System.Threading.Thread.Sleep(Delay(f_iBaudRate))

                    ' Once m_flgPollingErr is True, no further requests go out. Each remaining
                    ' slice is filled with zeros, and nothing in this method resets the flag.
                    If m_flgPollingErr = False Then
                        If f_sProtocol = "RTU" Then
                            WordPart1 = Modbus03H_RTU(f_iStation, iStartAddr, iCount, False)
                        ElseIf f_sProtocol = "ASCII" Then
                            WordPart1 = Modbus03H_ASCII(f_iStation, iStartAddr, iCount, False)
                        End If
                    End If

                    ' Any failure latches the error flag and substitutes a zero block, so the
                    ' string still has a fixed length and the row count below stays the same.
                    If m_flgPollingErr = True Or g_strErrMessage <> "OK" Or WordPart1 = "" Then
                        m_flgPollingErr = True

                        If m_iAnalogOption = 1 Then 'Analog Input
                            WordPart1 = "0000000000000000000000000000000000000000000000000000000000000000"
                        ElseIf m_iAnalogOption = 2 Then 'Analog Output
                            WordPart1 = "00000000000000000000000000000000"
                        End If
                    End If

                    iStartAddr = iStartAddr + iCount
                    _responseText = _responseText & WordPart1
                Next iCounter

            Case 3, 4 'Analog Flag NO && Analog Flag NC

                _responseText = ""
                sFormat = cboFormat2.Text

                ' Flags are read as 4 × 4 requests of 64 / 4 = 16 registers. That is 256
                ' registers: 596 to 851 for option 3 and 852 to 1107 for option 4.
                m_iAnalogCount = 64

                If m_iAnalogOption = 3 Then
                    m_iAnalogAddr = 596
                ElseIf m_iAnalogOption = 4 Then
                    m_iAnalogAddr = 852
                End If

                iStartAddr = m_iAnalogAddr
                ' The division gives a Double that is narrowed to Integer; 64 / 4 becomes 16.
                iCount = m_iAnalogCount / 4

                For iLoopCnt = 1 To 4
                    m_iAnalogAddr = m_iAnalogAddr + 64
                    For iCounter = 1 To 4
                        WordPart1 = ""

                        System.Threading.Thread.Sleep(Delay(f_iBaudRate))

                        If m_flgPollingErr = False Then
                            If f_sProtocol = "RTU" Then
                                WordPart1 = Modbus03H_RTU(f_iStation, iStartAddr, iCount, False)
                            ElseIf f_sProtocol = "ASCII" Then
                                WordPart1 = Modbus03H_ASCII(f_iStation, iStartAddr, iCount, False)
                            End If
                        End If

                        ' On failure each slice becomes 64 zero characters, which is 16 words and
                        ' matches the 16 registers requested.
                        If m_flgPollingErr = True Or g_strErrMessage <> "OK" Or WordPart1 = "" Then
                            m_flgPollingErr = True
                            WordPart1 = "0000000000000000000000000000000000000000000000000000000000000000"
                        End If

                        iStartAddr = iStartAddr + iCount
                        _responseText = _responseText & WordPart1
                    Next iCounter
                Next iLoopCnt

        End Select

        '5190
        If m_flgTabCateAllTagsOnTop = False Then
            ' Option 0 or a mismatch with the caller's option jumps past drawing straight to the
            ' database step. A mismatch reaches here only when the check above let it through for
            ' writing.
            Select Case m_iAnalogOption
                Case 0
                    GoTo SkipDisplay
                Case 1
                    If m_iAnalogOption <> iAnalogOption Then
                        GoTo SkipDisplay
                    Else
                        m_AnalogGridPass = GridAnalogDisplay
                    End If
                Case 2
                    If m_iAnalogOption <> iAnalogOption Then
                        GoTo SkipDisplay
                    Else
                        m_AnalogGridPass = GridAnalogDisplay
                    End If
                Case 3
                    If m_iAnalogOption <> iAnalogOption Then
                        GoTo SkipDisplay
                    Else
                        m_AnalogGridPass = GridAnalogFlagDisplay
                    End If
                Case 4
                    If m_iAnalogOption <> iAnalogOption Then
                        GoTo SkipDisplay
                    Else
                        m_AnalogGridPass = GridAnalogFlagDisplay
                    End If
            End Select
            ' Eight words of four characters fill a row, so there is one row per 32 characters. AI
            ' with 4 × 16 words gives 8 rows, AO with 4 × 8 words gives 4 rows, and flags with 256
            ' words give 32 rows.
            m_AnalogGridPass.RowCount = Len(_responseText) / 32

            ' Starting at -1 lets the first word (i = 1, i Mod 8 = 1) move the row to 0.
            m_iRow = -1 '初值
            '-------------------------------------------------------------------------------------------      
            If m_flgSetGridAnalogDisplay = False Then
                Select Case m_iAnalogOption
                    Case 1
                        SetGridAnalogDisplaySingleColumn()
                    Case 2
                        SetGridAnalogDisplayDoubleColumn()
                End Select
            End If
        End If

        '5190
        iEndIdx = Len(_responseText) / 4
        ' One pass per four-character word. For example, 256 characters give iEndIdx = 64.
        For i = 1 To iEndIdx
            flgTagMatch = False
            m_sWord = Mid(_responseText, (i - 1) * 4 + 1, 4)
            '5190
            If m_flgTabCateAllTagsOnTop = True Then
                ' Tag numbers are zero-based word positions. The NC flags add 256 so they continue
                ' after the 256 NO flags: word 1 of option 4 is AM256.
                m_iIndexDisplay = i - 1
                'Display:00000 - Analog Value/Flag Input Display
                If m_iAnalogOption = 4 Then 'Analog Flag NC
                    m_iIndexDisplay = m_iIndexDisplay + 256
                End If
                ' Searches the tag grid by the name in column 0 and writes the decoded value into
                ' column 1 of every row that matches.
                Select Case sHead
                    Case "AI"
                        For iCounterViewAll As Integer = 0 To GridTagAI.RowCount - 1
                            If sHead & m_iIndexDisplay = GridTagAI.Rows(iCounterViewAll).Cells(0).Value Then
                                GridTagAI.Rows(iCounterViewAll).Cells(1).Value = GetHexValue(m_sWord)
                            End If
                        Next
                    Case "AQ"
                        For iCounterViewAll As Integer = 0 To GridTagAQ.RowCount - 1
                            If sHead & m_iIndexDisplay = GridTagAQ.Rows(iCounterViewAll).Cells(0).Value Then
                                GridTagAQ.Rows(iCounterViewAll).Cells(1).Value = GetHexValue(m_sWord)
                            End If
                        Next
                    Case "AM"
                        For iCounterViewAll As Integer = 0 To GridTagAFlag.RowCount - 1
                            If sHead & m_iIndexDisplay = GridTagAFlag.Rows(iCounterViewAll).Cells(0).Value Then
                                GridTagAFlag.Rows(iCounterViewAll).Cells(1).Value = GetHexValue(m_sWord)
                            End If
                        Next
                End Select
            Else
                ' Words 1, 9, 17 and so on begin a new row and reset the column shift.
                If i Mod 8 = 1 Then
                    m_iRow = m_iRow + 1
                    iFormat = 0
                End If

                With m_AnalogGridPass
                    ' In the value grid, word 5 of each row sets iFormat to 1, so words 5 to 8
                    ' land one column further right and skip column 9, which
                    ' SetGridAnalogDisplayDoubleColumn uses for a second label.
                    If iCS > 0 Then
                        Select Case i
                            Case 5, 13, 21, 29, 37, 45, 53, 61
                                iFormat = 1
                        End Select
                    End If

                    ' Each word takes a name cell and the value cell next to it. In row 0 with iCS
                    ' = 1: i = 4 gives (4 - 0 - 1) * 2 + 1 = 7, so cells 7 and 8; i = 5 gives 4 *
                    ' 2 + 1 + 1 = 10, so cells 10 and 11. In the flag grid i = 8 gives 14, so
                    ' cells 14 and 15.
                    m_iIndex = (i - (m_iRow * 8) - 1) * 2 + iCS + iFormat
                    m_iIndexDisplay = i - 1
                    '5190
                    'Display:00000 - Analog Value/Flag Input Display
                    If m_iAnalogOption = 4 Then 'Analog Flag NC
                        m_iIndexDisplay = m_iIndexDisplay + 256
                    End If
                    If f_flgAnalogRefresh = True Then
                        ' The cell first gets the plain name, such as AI12. The lookup then
                        ' compares against this value, so the alias replacement must come after
                        ' it.
                        .Rows(m_iRow).Cells(m_iIndex).Value = sHead & m_iIndexDisplay
                        ' Only a tag whose Category equals main ID plus sub ID counts as a match.
                        ' The first match stops the search, and when the display combo shows
                        ' m_sAlias the name is replaced by the tag's alias.
                        If sHead = "AI" And m_sAIQSubID <> "" Then
                            For iCount = 0 To UBound(f_arrTagAI)
                                If f_arrTagAI(iCount).Category = m_sAIQMainID & m_sAIQSubID Then
                                    If f_arrTagAI(iCount).Tags = .Rows(m_iRow).Cells(m_iIndex).Value Then
                                        flgTagMatch = True
                                        'Tag name --> Tag alias name
                                        If cboDisplayAIO.Text = m_sAlias Then
                                            .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagAI(iCount).sAlias
                                        End If
                                        Exit For
                                    End If
                                End If
                            Next iCount
                        ElseIf sHead = "AQ" And m_sAIQSubID <> "" Then
                            For iCount = 0 To UBound(f_arrTagAQ)
                                If f_arrTagAQ(iCount).Category = m_sAIQMainID & m_sAIQSubID Then
                                    If f_arrTagAQ(iCount).Tags = .Rows(m_iRow).Cells(m_iIndex).Value Then
                                        flgTagMatch = True
                                        'Tag name --> Tag alias name
                                        If cboDisplayAIO.Text = m_sAlias Then
                                            .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagAQ(iCount).sAlias
                                        End If
                                        Exit For
                                    End If
                                End If
                            Next iCount
                        ElseIf sHead = "AM" And m_sAFlagSubID <> "" Then
                            For iCount = 0 To UBound(f_arrTagAFlag)
                                If f_arrTagAFlag(iCount).Category = m_sAFlagMainID & m_sAFlagSubID Then
                                    If f_arrTagAFlag(iCount).Tags = .Rows(m_iRow).Cells(m_iIndex).Value Then
                                        flgTagMatch = True
                                        'Tag name --> Tag alias name
                                        If cboDisplayAFlag.Text = m_sAlias Then
                                            .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagAFlag(iCount).sAlias
                                        End If
                                        Exit For
                                    End If
                                End If
                            Next iCount
                        End If
                        ' Matched tags colour both their name and value cells with
                        ' m_TagMatchBgColor. Unmatched cells follow the row or half-row colour
                        ' scheme below.
                        If flgTagMatch = True Then
                            .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_TagMatchBgColor
                            .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_TagMatchBgColor
                        Else
                            ' For the single-column layout, cell colour follows the label colour
                            ' in column 0: Lavender rows get m_GridCellBgColor and the others
                            ' m_GridCellBgColor2.
                            If m_iAnalogOption = 1 Then
                                If .Rows(m_iRow).Cells(0).Style.BackColor = Color.Lavender Then
                                    .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                    .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                Else
                                    .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                    .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                End If
                            ElseIf m_iAnalogOption = 2 Then
                                ' For the double-column layout, m_iIndex - 1 of 0, 2, 4, 6 is the
                                ' left half (cells 1 to 8) and 9 to 15 is the right half (cells 10
                                ' to 17). The colours alternate by row and half, matching the
                                ' Lavender/PaleGoldenrod labels set in
                                ' SetGridAnalogDisplayDoubleColumn. Only rows 0 to 3 are handled,
                                ' which is the four rows AO produces.
                                Select Case m_iRow
                                    Case 0
                                        Select Case m_iIndex - 1
                                            Case 0, 2, 4, 6
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                            Case 9, 11, 13, 15
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                        End Select
                                    Case 1
                                        Select Case m_iIndex - 1
                                            Case 0, 2, 4, 6
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                            Case 9, 11, 13, 15
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                        End Select
                                    Case 2
                                        Select Case m_iIndex - 1
                                            Case 0, 2, 4, 6
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                            Case 9, 11, 13, 15
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                        End Select
                                    Case 3
                                        Select Case m_iIndex - 1
                                            Case 0, 2, 4, 6
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                            Case 9, 11, 13, 15
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                        End Select
                                End Select
                            Else
                                ' Flag cells use a fixed pair: the name cell gets
                                ' m_GridCellBgColor2 and the value cell White.
                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = Color.White
                            End If
                        End If
                    End If
                    ' sFormat comes from cboFormat1 for values or cboFormat2 for flags. "Hex"
                    ' shows the raw word with a 0x prefix, and anything else goes through
                    ' GetHexValue.
                    If sFormat = "Hex" Then
                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = "0x" & m_sWord
                    Else
                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = GetHexValue(m_sWord)
                    End If

                    ' For "5190" only row 0 is used here. With iCS = 1, words 1 to 4 land at
                    ' m_iIndex 1, 3, 5 and 7. Flag options produce even indexes, so they never
                    ' match these branches.
                    If f_sModuleType = "5190" And m_iRow = 0 Then
                        If optAnalogInput.Checked = True Then
                            With GridAIQ
                                If m_iIndex = 1 Then 'Current Sensor Calibration Factor: 340 && 341
                                    ' When word 1 is handled, two registers at 340 are read. All
                                    ' zero gives a second argument of 1, anything else gives 3,
                                    ' and a latched polling error gives 1 without a request. Word
                                    ' 2 reuses the same value because iHighAlarm keeps it for the
                                    ' rest of the call.
                                    If m_flgPollingErr = True Then
                                        iHighAlarm = 1
                                    Else
                                        If f_sProtocol = "RTU" Then
                                            sAlarm = Modbus03H_RTU(f_iStation, 340, 2, False)
                                        ElseIf f_sProtocol = "ASCII" Then
                                            sAlarm = Modbus03H_ASCII(f_iStation, 340, 2, False)
                                        End If

                                        If Val("&H" & sAlarm) = 0 Then
                                            iHighAlarm = 1
                                        Else
                                            iHighAlarm = 3
                                        End If
                                    End If
                                    .Rows(0).Cells(1).Value = GetConversion(GetHexValue(m_sWord), iHighAlarm, 0)
                                ElseIf m_iIndex = 3 Then
                                    .Rows(1).Cells(1).Value = GetConversion(GetHexValue(m_sWord), iHighAlarm, 0)
                                ElseIf m_iIndex = 5 Then
                                    ' Words 3 and 4 use fixed arguments (2, 1) and (2, 2) rather
                                    ' than the value read from the device.
                                    .Rows(2).Cells(1).Value = GetConversion(GetHexValue(m_sWord), 2, 1)
                                ElseIf m_iIndex = 7 Then
                                    .Rows(3).Cells(1).Value = GetConversion(GetHexValue(m_sWord), 2, 2)
                                End If
                            End With
                        Else
                            With GridAIQ
                                If m_iIndex = 1 Then
                                    ' Same scheme as the input branch, but it reads registers 1108
                                    ' and 1109, and only words 1 and 2 are converted.
                                    If m_flgPollingErr = True Then
                                        iLowAlarm = 1
                                    Else
                                        If f_sProtocol = "RTU" Then
                                            sAlarm = Modbus03H_RTU(f_iStation, 1108, 2, False)
                                        ElseIf f_sProtocol = "ASCII" Then
                                            sAlarm = Modbus03H_ASCII(f_iStation, 1108, 2, False)
                                        End If

                                        If Val("&H" & sAlarm) = 0 Then
                                            iLowAlarm = 1
                                        Else
                                            iLowAlarm = 3
                                        End If
                                    End If
                                    .Rows(0).Cells(1).Value = GetConversion(GetHexValue(m_sWord), iLowAlarm, 0)
                                ElseIf m_iIndex = 3 Then
                                    .Rows(1).Cells(1).Value = GetConversion(GetHexValue(m_sWord), iLowAlarm, 0)
                                End If
                            End With
                        End If
                    End If

                End With
            End If

        Next i

        If f_flgAnalogRefresh = True Then
            ' Cleared only after a complete pass, so names, aliases and colours are rewritten once
            ' per refresh request.
            f_flgAnalogRefresh = False
        End If

' Both display paths end here. The database insert needs both m_flgWriteToDB and m_flgWriting to
' be True.
SkipDisplay:
        '5190
        If m_flgWriteToDB = False Then
            Exit Sub
        End If
        If m_flgWriting = False Then
            Exit Sub
        End If

        ' Uses the caller's iAnalogOption, not m_iAnalogOption, so a call made only for writing
        ' stores its own block. The fixed ranges sit end to end: 500 + 64 = 564 (AO), 564 + 32 =
        ' 596 (flag NO), and 596 + 256 = 852 (flag NC).
        Select Case iAnalogOption
            Case 1
                InsertAnalog(sDate, sTime, 500, 64, "AnalogInput", 1, 1)
                ' After each insert, an error message equal to the COM port's disconnect text
                ' calls USBIsDisconnected.
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                Else

                End If
            Case 2
                InsertAnalog(sDate, sTime, 564, 32, "AnalogOutput", 1, 2)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                Else

                End If
            Case 3
                InsertAnalog(sDate, sTime, 596, 256, "AnalogFlag_", 4, 3)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                Else

                End If
            Case 4
                InsertAnalog(sDate, sTime, 852, 256, "AnalogFlag_", 4, 4)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                Else

                End If
        End Select
    End Sub

    '5190
    Private Sub SetGridAnalogDisplaySingleColumn()
        ' Eight labelled rows (Main and Ext.1 to Ext.7) in column 0, in alternating colours, with
        ' column 9 hidden. The grid must already have eight rows, which the AI row count provides.
        With GridAnalogDisplay
            .Width = 1013
            .Columns(9).Visible = False

            .Rows(0).Cells(0).Value = "Main"
            .Rows(0).Cells(0).Style.BackColor = Color.Lavender
            .Rows(1).Cells(0).Value = "Ext.1"
            .Rows(1).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(2).Cells(0).Value = "Ext.2"
            .Rows(2).Cells(0).Style.BackColor = Color.Lavender
            .Rows(3).Cells(0).Value = "Ext.3"
            .Rows(3).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(4).Cells(0).Value = "Ext.4"
            .Rows(4).Cells(0).Style.BackColor = Color.Lavender
            .Rows(5).Cells(0).Value = "Ext.5"
            .Rows(5).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(6).Cells(0).Value = "Ext.6"
            .Rows(6).Cells(0).Style.BackColor = Color.Lavender
            .Rows(7).Cells(0).Value = "Ext.7"
            .Rows(7).Cells(0).Style.BackColor = Color.PaleGoldenrod
        End With
        ' Marks the labels as applied so DisplayAnalogGrid does not call either setter again while
        ' the flag stays True.
        m_flgSetGridAnalogDisplay = True
    End Sub

    '5190
    Private Sub SetGridAnalogDisplayDoubleColumn()
        ' Two labels per row, in columns 0 and 9, across four rows. Column 9 is shown and the grid
        ' widened to fit it, matching the four rows that AO produces.
        With GridAnalogDisplay
            .Width = 1083
            .Columns(9).Visible = True

            .Rows(0).Cells(0).Value = "Main"
            .Rows(0).Cells(0).Style.BackColor = Color.Lavender
            .Rows(0).Cells(9).Value = "Ext.1"
            .Rows(0).Cells(9).Style.BackColor = Color.PaleGoldenrod
            .Rows(1).Cells(0).Value = "Ext.2"
            .Rows(1).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(1).Cells(9).Value = "Ext.3"
            .Rows(1).Cells(9).Style.BackColor = Color.Lavender
            .Rows(2).Cells(0).Value = "Ext.4"
            .Rows(2).Cells(0).Style.BackColor = Color.Lavender
            .Rows(2).Cells(9).Value = "Ext.5"
            .Rows(2).Cells(9).Style.BackColor = Color.PaleGoldenrod
            .Rows(3).Cells(0).Value = "Ext.6"
            .Rows(3).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(3).Cells(9).Value = "Ext.7"
            .Rows(3).Cells(9).Style.BackColor = Color.Lavender
        End With
        ' Same once-only flag as the single-column layout, so whichever layout runs first stays in
        ' place while it is True.
        m_flgSetGridAnalogDisplay = True
    End Sub

End Class
