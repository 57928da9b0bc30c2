' Reads blocks of bit data from a station through Modbus01H_RTU or Modbus01H_ASCII and splits each
' polled byte into single bits. It then shows those bits in a bit grid, or as values in the
' tag-category grids, and can pass the same option on to a database insert. DisplayDigitalGrid
' runs the whole cycle on each call. SetGridDigitalDisplay_32 and SetGridDigitalDisplay_16 label
' the first column of GridDigitalDisplay once, and the row colours they set later decide which
' background each bit pair gets. Several values carry over between calls: the current view option,
' the polling-error flag, the one-time label flag, and f_flgDigitalRefresh, which asks the next
' pass to rewrite names, aliases and colours before it is cleared.
Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    Private m_sDIQMainID As String
    Private m_sDIQSubID As String
    ''' <summary>
    ''' The same category key pair for M bits, matched against f_arrTagDFlag.
    ''' </summary>
    Private m_sDFlagMainID As String
    Private m_sDFlagSubID As String

    ''' <summary>
    ''' Set True so the next full display pass rewrites each name cell, looks up tag aliases and
    ''' recolours backgrounds. DisplayDigitalGrid clears it after that pass, so later passes update
    ''' only the bit values.
    ''' </summary>
    Public f_flgDigitalRefresh As Boolean
    ''' <summary>
    ''' The view currently shown. 0 draws nothing but still allows the database step, 1 to 6 draw
    ''' into GridDigitalDisplay with a label column, 7 and 8 draw into GridDigitalFlagDisplay, and 9
    ''' makes DisplayDigitalGrid return at once.
    ''' </summary>
    Private m_iDigitalOption As Integer
    Private m_DigitalGridPass As DataGridView
    ''' <summary>
    ''' Column of the name cell for the current bit; the bit value always goes in the next column.
    ''' </summary>
    Private m_iIndex As Integer
    Private m_iIndexDisplay As Integer

    ''' <summary>
    ''' Row being filled. It starts at -1 on each pass and advances before the first bit of each
    ''' 8-bit half word.
    ''' </summary>
    Private m_iRow As Integer
    ''' <summary>
    ''' Scratch strings for one 16-bit word: first its hex text, then its two bytes, then the joined
    ''' 16-character bit string.
    ''' </summary>
    Private m_sWord As String
    Private _response As String
    Private _responseBuffer2 As String
    Private m_Color As Color
    ''' <summary>
    ''' When True, calls for an option other than the shown one are not refused. They still poll and
    ''' then go to the database step instead of drawing.
    ''' </summary>
    Private m_flgWriteToDB As Boolean

    Friend WithEvents Category As System.Windows.Forms.TextBox
    Friend WithEvents Tags As System.Windows.Forms.TextBox
    Friend WithEvents sAlias As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Runs one poll-and-show cycle for a single block. A call for an option other than the shown
    ''' one is refused unless tags-on-top mode or database writing is on. Even then it skips the
    ''' grid update and goes straight to the database step.
    ''' </summary>
    Private Sub DisplayDigitalGrid(ByVal sDate As String, ByVal sTime As String, ByVal iStartAddr As Integer, ByVal iCount As Integer, ByVal sTableName As String, ByVal iLoopCount As Integer, ByVal iDigitalOption As Integer, ByVal sHead As String)
        Dim i As Double
        Dim j, iTagCategory, iOffset As Integer
        Dim dNumOf32 As Double
        Dim flgTagMatch As Boolean

        ' Nothing is polled or shown while the monitor timer is stopped.
        If TimerMonitor.Enabled = False Then Exit Sub
        If m_flgTabCateAllTagsOnTop = False Then
            If m_flgWriteToDB = False Then
                If m_iDigitalOption <> iDigitalOption Then Exit Sub
            End If
        End If
        ' Option 9 suppresses the cycle even in tags-on-top or write mode.
        If m_iDigitalOption = 9 Then Exit Sub
        ' In tags-on-top mode the caller's option becomes the current one, so later checks such as
        ' the +256 for option 8 follow it.
        If m_flgTabCateAllTagsOnTop = True Then
            m_iDigitalOption = iDigitalOption
        End If

        iOffset = 0
        ' Options 1 to 6 reserve column 0 for the Main/Ext row label, so name/value pairs start at
        ' column 1. Flag views 7 and 8 start at column 0.
        If 1 <= iDigitalOption And iDigitalOption <= 6 Then iOffset = 1

        ' Number of 32-bit reads: 256 gives 8 and 128 gives 4. Because the loop bound is a Double,
        ' a count such as 40 (1.25) still reads only one block.
        dNumOf32 = iCount / 32

        ' Once a poll has failed, every later call skips polling and shows zeros for as long as
        ' m_flgPollingErr stays True.
        If m_flgPollingErr = True Then GoTo PollingErr

        ' Hex results are appended in address order, one per 32-bit read; the second read starts
        ' at iStartAddr + 32. A protocol other than RTU or ASCII leaves this empty and so falls
        ' into the zero fill.
        _polledData = ""
        If f_sProtocol = "RTU" Then

            For i = 1 To dNumOf32
                _polledData &= Modbus01H_RTU(f_iStation, iStartAddr + (i - 1) * 32, 32, False)
            Next i
        ElseIf f_sProtocol = "ASCII" Then
            For i = 1 To dNumOf32
                _polledData &= Modbus01H_ASCII(f_iStation, iStartAddr + (i - 1) * 32, 32, False)
            Next i
        End If

        ' A lost COM port ends the call before any display or database step. Only "OK" with data
        ' skips the zero fill; any other outcome, including empty data, counts as a polling error.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        ElseIf g_strErrMessage = "OK" And _polledData <> "" Then
            GoTo Skip1
        End If

PollingErr:
        m_flgPollingErr = True

        ' The zero fill matches the polled length: 64 hex characters for 256 bits, otherwise 32
        ' characters for 128 bits.
        If iCount = 256 Then
            _polledData = "0000000000000000000000000000000000000000000000000000000000000000"
        Else
            _polledData = "00000000000000000000000000000000"
        End If

Skip1:

        If m_flgTabCateAllTagsOnTop = False Then
            Select Case m_iDigitalOption
                ' Option 0 has no grid, so the call goes straight to the database step.
                Case 0
                    GoTo Skip2
                Case 1
                    ' This mismatch check matters when m_flgWriteToDB let a call for another
                    ' option through; such a call skips drawing.
                    If m_iDigitalOption <> iDigitalOption Then GoTo Skip2
                    m_DigitalGridPass = GridDigitalDisplay
                Case 2
                    If m_iDigitalOption <> iDigitalOption Then GoTo Skip2
                    m_DigitalGridPass = GridDigitalDisplay
                Case 3
                    If m_iDigitalOption <> iDigitalOption Then GoTo Skip2
                    m_DigitalGridPass = GridDigitalDisplay
                Case 4
                    If m_iDigitalOption <> iDigitalOption Then GoTo Skip2
                    m_DigitalGridPass = GridDigitalDisplay
                Case 5
                    If m_iDigitalOption <> iDigitalOption Then GoTo Skip2
                    m_DigitalGridPass = GridDigitalDisplay
                Case 6
                    If m_iDigitalOption <> iDigitalOption Then GoTo Skip2
                    m_DigitalGridPass = GridDigitalDisplay
                Case 7
                    If m_iDigitalOption <> iDigitalOption Then GoTo Skip2
                    m_DigitalGridPass = GridDigitalFlagDisplay
                Case 8
                    If m_iDigitalOption <> iDigitalOption Then GoTo Skip2
                    m_DigitalGridPass = GridDigitalFlagDisplay
            End Select

            ' Each 16-bit word fills two rows of 8 bits, so the row count is characters / 4 * 2.
            ' That gives 32 rows for 64 characters and 16 rows for 32, matching the two label
            ' layouts.
            m_DigitalGridPass.RowCount = Len(_polledData) / 2
            m_iRow = -1
            ' Labels are written only once. Options 3 and 4 share the 32-row layout and 5 and 6
            ' the 16-row one, while flag views 7 and 8 get no labels.
            If m_flgSetGridDigitalDisplay = False Then
                Select Case m_iDigitalOption
                    Case 1, 3, 4
                        SetGridDigitalDisplay_32()
                    Case 2, 5, 6
                        SetGridDigitalDisplay_16()
                End Select
            End If

        End If

        ' One iteration per 4 hex characters, that is, one 16-bit word.
        For i = 1 To Len(_polledData) / 4

            m_sWord = Mid(_polledData, (i - 1) * 4 + 1, 4)
            _response = Mid(m_sWord, 1, 2)
            _responseBuffer2 = Mid(m_sWord, 3, 2)

            ' Each byte becomes a binary string that is then reversed. After this, character j+1
            ' of the joined word is the bit shown with display index (i-1)*16+j.
            _response = HexToBin(_response)
            _response = Reverse(_response)
            _responseBuffer2 = HexToBin(_responseBuffer2)
            _responseBuffer2 = Reverse(_responseBuffer2)

            m_sWord = _response & _responseBuffer2

            For j = 0 To 15
                flgTagMatch = False
                ' m_arrWord(j) holds a single "0" or "1" character of the word.
                m_arrWord(j) = Mid(m_sWord, j + 1, 1)

                If m_flgTabCateAllTagsOnTop = True Then
                    ' Tags-on-top mode updates only for options 1, 2, 7 and 8. It writes the bit
                    ' into column 1 of every row of the matching tag grid whose column 0 equals
                    ' the head letter plus the index, e.g. "Q19" for j=3 of the second word.
                    If iDigitalOption = 1 Or iDigitalOption = 2 Or iDigitalOption = 7 Or iDigitalOption = 8 Then
                        If j <= 7 Then
                            m_iIndex = j * 2 + iOffset
                        Else
                            m_iIndex = (j - 8) * 2 + iOffset
                        End If
                        m_iIndexDisplay = (i - 1) * 16 + j

                        ' Option 8 holds the second flag block, numbered from 256, so its first
                        ' bit appears as M256.
                        If m_iDigitalOption = 8 Then m_iIndexDisplay += 256

                        Select Case sHead
                            Case "I"
                                For iTagCategory = 0 To GridTagDI.RowCount - 1
                                    If sHead & CStr(m_iIndexDisplay) = GridTagDI.Rows(iTagCategory).Cells(0).Value Then
                                        GridTagDI.Rows(iTagCategory).Cells(1).Value = m_arrWord(j)
                                    End If
                                Next
                            Case "Q"
                                For iTagCategory = 0 To GridTagDQ.RowCount - 1
                                    If sHead & CStr(m_iIndexDisplay) = GridTagDQ.Rows(iTagCategory).Cells(0).Value Then
                                        GridTagDQ.Rows(iTagCategory).Cells(1).Value = m_arrWord(j)
                                    End If
                                Next
                            Case "M"
                                For iTagCategory = 0 To GridTagDFlag.RowCount - 1
                                    If sHead & CStr(m_iIndexDisplay) = GridTagDFlag.Rows(iTagCategory).Cells(0).Value Then
                                        GridTagDFlag.Rows(iTagCategory).Cells(1).Value = m_arrWord(j)
                                    End If
                                Next
                        End Select
                    End If
                Else
                    ' Bits 0-7 and 8-15 of each word go to successive rows, and both halves reuse
                    ' the same columns. Example: i=2, j=9 with offset 1 gives row 3, name column
                    ' 3, value column 4, and the name I25.
                    If j = 0 Or j = 8 Then m_iRow += 1
                    With m_DigitalGridPass
                        If j <= 7 Then
                            m_iIndex = j * 2 + iOffset
                        Else
                            m_iIndex = (j - 8) * 2 + iOffset
                        End If
                        m_iIndexDisplay = (i - 1) * 16 + j
                        If m_iDigitalOption = 8 Then m_iIndexDisplay += 256

                        ' On a refresh pass the name cell is rewritten with head and index, then
                        ' checked against the tag list of the current category. The first entry
                        ' whose Tags equals that name counts as a match. When the display combo is
                        ' set to m_sAlias, that entry's alias replaces the name.
                        If f_flgDigitalRefresh = True Then
                            .Rows(m_iRow).Cells(m_iIndex).Value = sHead & m_iIndexDisplay
                            If sHead = "I" And m_sDIQSubID <> "" Then
                                For iTagCategory = 0 To UBound(f_arrTagDI)
                                    If f_arrTagDI(iTagCategory).Category = m_sDIQMainID & m_sDIQSubID Then
                                        If f_arrTagDI(iTagCategory).Tags = .Rows(m_iRow).Cells(m_iIndex).Value Then
                                            flgTagMatch = True
                                            If cboDisplayDIO.Text = m_sAlias Then .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagDI(iTagCategory).sAlias
                                            Exit For
                                        End If
                                    End If
                                Next
                            ElseIf sHead = "Q" And m_sDIQSubID <> "" Then
                                For iTagCategory = 0 To UBound(f_arrTagDQ)
                                    If f_arrTagDQ(iTagCategory).Category = m_sDIQMainID & m_sDIQSubID Then
                                        If f_arrTagDQ(iTagCategory).Tags = .Rows(m_iRow).Cells(m_iIndex).Value Then
                                            flgTagMatch = True
                                            If cboDisplayDIO.Text = m_sAlias Then .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagDQ(iTagCategory).sAlias
                                            Exit For
                                        End If
                                    End If
                                Next
                            ElseIf sHead = "M" And m_sDFlagSubID <> "" Then
                                For iTagCategory = 0 To UBound(f_arrTagDFlag)
                                    If f_arrTagDFlag(iTagCategory).Category = m_sDFlagMainID & m_sDFlagSubID Then
                                        If f_arrTagDFlag(iTagCategory).Tags = .Rows(m_iRow).Cells(m_iIndex).Value Then
                                            flgTagMatch = True
                                            If cboDisplayDFlag.Text = m_sAlias Then .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagDFlag(iTagCategory).sAlias
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If

                            ' A matched tag colours both its name and value cells. Otherwise, in
                            ' labelled views the row's label colour decides: Lavender rows take
                            ' m_GridCellBgColor and PaleGoldenrod rows take m_GridCellBgColor2.
                            ' Flag views use m_GridCellBgColor for names and white for values.
                            If flgTagMatch = True Then
                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_TagMatchBgColor
                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_TagMatchBgColor
                            Else
                                If iOffset = 1 Then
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

                        ' Runs on every pass, refresh or not: a zero bit shows in blue and any
                        ' other value in red, centred in the value cell.
                        If m_arrWord(j) = 0 Then
                            m_Color = Color.Blue
                        Else
                            m_Color = Color.Red
                        End If

                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = m_arrWord(j)
                        .Rows(m_iRow).Cells(m_iIndex + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Rows(m_iRow).Cells(m_iIndex + 1).Style.ForeColor = m_Color
                    End With
                End If
            Next j
        Next i

        ' Reached only after the bit loop has run. A call that jumped to Skip2 leaves a pending
        ' refresh for the next pass that draws.
        If f_flgDigitalRefresh = True Then f_flgDigitalRefresh = False

Skip2:
        ' The database step needs both m_flgWriteToDB and m_flgWriting to be True.
        If m_flgWriteToDB = False Then Exit Sub
        If m_flgWriting = False Then Exit Sub
        ' Each option hands InsertDigital a fixed start address, count, table prefix and last
        ' argument, independent of iStartAddr. Inputs use 0, 256 and 4; outputs use 256, 128 and
        ' 2; the flag blocks use &H180 or &H280 with 256 and 4. Options 3 to 6 insert nothing. If
        ' the COM port is reported disconnected after an insert, USBIsDisconnected is called.
        Select Case iDigitalOption
            Case 1
                InsertDigital(sDate, sTime, &H0, 256, "DigitalInput_", 4)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                End If
            Case 2
                InsertDigital(sDate, sTime, 256, 128, "DigitalOutput_", 2)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                End If
            Case 3
            Case 4
            Case 5
            Case 6
            Case 7
                InsertDigital(sDate, sTime, &H180, 256, "DigitalFlag_", 4)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                End If
            Case 8
                InsertDigital(sDate, sTime, &H280, 256, "DigitalFlag_", 4)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Labels the 32 rows of a 256-bit view in groups of four, each group being 32 bits: Main, then
    ''' Ext.1 to Ext.7. The groups alternate Lavender and PaleGoldenrod, and DisplayDigitalGrid
    ''' later reads the Lavender colour back to pick each row's cell background. Rows 0-31 must
    ''' exist, which the RowCount set from 64 hex characters provides. Setting
    ''' m_flgSetGridDigitalDisplay keeps the labelling to once.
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

        m_flgSetGridDigitalDisplay = True

    End Sub

    ''' <summary>
    ''' Labels a 16-row, 128-bit view in pairs of rows, each pair being 16 bits: Main, then Ext.1 to
    ''' Ext.7, with the same alternating colours. It needs the 16 rows that 32 hex characters
    ''' produce, and it also sets the one-time label flag.
    ''' </summary>
    Private Sub SetGridDigitalDisplay_16()

        With GridDigitalDisplay
            .Rows(0).Cells(0).Value = "Main"
            .Rows(0).Cells(0).Style.BackColor = Color.Lavender
            .Rows(1).Cells(0).Value = "Main"
            .Rows(1).Cells(0).Style.BackColor = Color.Lavender
            .Rows(2).Cells(0).Value = "Ext.1"
            .Rows(2).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(3).Cells(0).Value = "Ext.1"
            .Rows(3).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(4).Cells(0).Value = "Ext.2"
            .Rows(4).Cells(0).Style.BackColor = Color.Lavender
            .Rows(5).Cells(0).Value = "Ext.2"
            .Rows(5).Cells(0).Style.BackColor = Color.Lavender
            .Rows(6).Cells(0).Value = "Ext.3"
            .Rows(6).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(7).Cells(0).Value = "Ext.3"
            .Rows(7).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(8).Cells(0).Value = "Ext.4"
            .Rows(8).Cells(0).Style.BackColor = Color.Lavender
            .Rows(9).Cells(0).Value = "Ext.4"
            .Rows(9).Cells(0).Style.BackColor = Color.Lavender
            .Rows(10).Cells(0).Value = "Ext.5"
            .Rows(10).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(11).Cells(0).Value = "Ext.5"
            .Rows(11).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(12).Cells(0).Value = "Ext.6"
            .Rows(12).Cells(0).Style.BackColor = Color.Lavender
            .Rows(13).Cells(0).Value = "Ext.6"
            .Rows(13).Cells(0).Style.BackColor = Color.Lavender
            .Rows(14).Cells(0).Value = "Ext.7"
            .Rows(14).Cells(0).Style.BackColor = Color.PaleGoldenrod
            .Rows(15).Cells(0).Value = "Ext.7"
            .Rows(15).Cells(0).Style.BackColor = Color.PaleGoldenrod
        End With

        m_flgSetGridDigitalDisplay = True

    End Sub

End Class
