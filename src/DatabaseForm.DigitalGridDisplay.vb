' Polls a block of digital points with a Modbus01H request and turns the hex reply into one bit
' per point. Each bit goes either to a digital grid or, in the all-tags view, to the matching rows
' of the I, Q or M tag grids; the matching address range can then be recorded to the database.
' DisplayDigitalGrid is the entry point. It gates on the monitor timer and the selected option,
' fills zeros when polling fails, picks the target grid, and has SetGridDigitalDisplay_32 or _16
' label the grid rows once. Form fields carry the selected option, category IDs, the refresh flag
' and the polling-error flag from one call to the next.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Threading


Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form


#Region "Declare Variables"

    Private m_sDIQMainID As String
    Private m_sDIQSubID As String
    ''' <summary>
    ''' Main and sub category IDs for flags, joined the same way to match M tags.
    ''' </summary>
    Private m_sDFlagMainID As String
    Private m_sDFlagSubID As String
    ''''Digital Monitor''''
    Public f_flgDigitalRefresh As Boolean
    ''' <summary>
    ''' Option currently shown; calls for other options are ignored unless the all-tags view or DB
    ''' writing is on, and the value 9 stops every call.
    ''' </summary>
    Private m_iDigitalOption As Integer
    ''' <summary>
    ''' Grid the display pass writes into: GridDigitalDisplay for inputs and outputs,
    ''' GridDigitalFlagDisplay for both flag ranges.
    ''' </summary>
    Private m_DigitalGridPass As DataGridView
    ''' <summary>
    ''' Label column of the current point; its value sits one column to the right.
    ''' </summary>
    Private m_iIndex As Integer
    ''' <summary>
    ''' Point number shown after the I, Q or M prefix.
    ''' </summary>
    Private m_iIndexDisplay As Integer
    ''' <summary>
    ''' Current 4-hex-digit word, then replaced by its 16-character bit string.
    ''' </summary>
    Private m_sWord As String
    ''' <summary>
    ''' Foreground colour of the current value cell.
    ''' </summary>
    Private m_Color As System.Drawing.Color
#End Region

    Friend WithEvents Category As System.Windows.Forms.TextBox
    Friend WithEvents Tags As System.Windows.Forms.TextBox
    Friend WithEvents sAlias As System.Windows.Forms.TextBox


#Region "DIGITAL MONITOR"

#Region "Digital monitor procedures"

    ''' <summary>
    ''' Called once per option with the address block to read; sHead is the key prefix (I, Q or M)
    ''' and iDigitalOption says which grid and DB range the call belongs to.
    ''' </summary>
    Private Sub DisplayDigitalGrid(ByVal sDate As String, ByVal sTime As String, ByVal iStartAddr As Integer, ByVal iCount As Integer, ByVal sTableName As String, ByVal iLoopCount As Integer, ByVal iDigitalOption As Integer, ByVal sHead As String)
        ' A stopped monitor timer means nothing is polled or shown.
        If TimerMonitor.Enabled = False Then
            Exit Sub
        End If
        ' Only the selected option is shown; with the all-tags view or DB writing on, other
        ' options still run so their tags or records are updated.
        If m_flgTabCateAllTagsOnTop = False And m_flgWriteToDB = False Then

            If m_iDigitalOption <> iDigitalOption Then
                Exit Sub
            End If
        End If
        If m_iDigitalOption = 9 Then
            Exit Sub
        End If
        ' In the all-tags view each call becomes the current option, so the 256 offset for the
        ' upper flag range follows the caller.
        If m_flgTabCateAllTagsOnTop = True Then
            m_iDigitalOption = iDigitalOption
        End If

        Dim iStartAddrRef As Integer = 0
        ' Options 1 to 6 use the layouts whose column 0 holds the Main/Ext. label, so point
        ' columns start at 1; other options start at 0.
        If iDigitalOption >= 1 And iDigitalOption <= 6 Then
            iStartAddrRef = 1
        End If
        Thread.Sleep(1)
        'Request modbus command only once if not yet error in polling
        If m_flgPollingErr = False Then
            ' Only RTU and ASCII are handled; any other protocol leaves _responseText unchanged.
            If f_sProtocol = "RTU" Then
                _responseText = Modbus01H_RTU(f_iStation, iStartAddr, iCount, False)
            ElseIf f_sProtocol = "ASCII" Then
                _responseText = Modbus01H_ASCII(f_iStation, iStartAddr, iCount, False)
            End If
            'Enable to detect USB is disconnected during the process
            'exit sub through timer event "Timer_Tick"
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ' Leaves the grid as it is and skips the DB write.
                Exit Sub
            End If
            ' A good, non-empty reply skips the zero fill below.
            If g_strErrMessage = "OK" And _responseText <> "" Then
                GoTo Here
            End If
        End If
        ' Reached on an empty or failed reply, or when an earlier call already failed; while this
        ' stays True no later call polls again.
        m_flgPollingErr = True
        ''No response mean error in polling, display gird cell value of 0
        Select Case m_iDigitalOption
            ' 64 hex digits are 16 words of 16 points, 256 zeros; the grid then gets 64 / 2 = 32
            ' rows.
            Case eDigitalOption.DigitalInput, eDigitalOption.InputForceOn, eDigitalOption.InputForceOff, eDigitalOption.DigitalFlag0_255, eDigitalOption.DigitalFlag256_511
                _responseText = "0000000000000000" & _
                        "0000000000000000" & _
                        "0000000000000000" & _
                        "0000000000000000"

            ' 32 hex digits are 8 words, 128 points and 16 rows.
            Case eDigitalOption.DigitalOutput, eDigitalOption.OutputForceOn, eDigitalOption.OutputForceOff
                _responseText = "00000000" & _
                         "00000000" & _
                         "00000000" & _
                         "00000000"

        End Select
Here:
        If m_flgTabCateAllTagsOnTop = False Then
            ' Each case re-checks the match because DB writing lets a non-selected option reach
            ' here; such calls jump straight to the write.
            Select Case m_iDigitalOption
                Case eDigitalOption.None
                    ' None never touches a grid.
                    GoTo WriteDB
                Case eDigitalOption.DigitalInput
                    If m_iDigitalOption <> iDigitalOption Then
                        GoTo WriteDB
                    End If
                    m_DigitalGridPass = GridDigitalDisplay

                Case eDigitalOption.DigitalOutput
                    If m_iDigitalOption <> iDigitalOption Then
                        GoTo WriteDB
                    End If
                    m_DigitalGridPass = GridDigitalDisplay

                Case eDigitalOption.InputForceOn
                    If m_iDigitalOption <> iDigitalOption Then
                        GoTo WriteDB
                    End If
                    m_DigitalGridPass = GridDigitalDisplay

                Case eDigitalOption.InputForceOff
                    If m_iDigitalOption <> iDigitalOption Then
                        GoTo WriteDB
                    End If
                    m_DigitalGridPass = GridDigitalDisplay

                Case eDigitalOption.OutputForceOn
                    If m_iDigitalOption <> iDigitalOption Then
                        GoTo WriteDB
                    End If
                    m_DigitalGridPass = GridDigitalDisplay

                Case eDigitalOption.OutputForceOff
                    If m_iDigitalOption <> iDigitalOption Then
                        GoTo WriteDB
                    End If
                    m_DigitalGridPass = GridDigitalDisplay

                Case eDigitalOption.DigitalFlag0_255
                    If m_iDigitalOption <> iDigitalOption Then
                        GoTo WriteDB
                    End If
                    m_DigitalGridPass = GridDigitalFlagDisplay

                Case eDigitalOption.DigitalFlag256_511
                    If m_iDigitalOption <> iDigitalOption Then
                        GoTo WriteDB
                    End If
                    m_DigitalGridPass = GridDigitalFlagDisplay

            End Select


            ' One row per byte, so each row holds 8 points.
            m_DigitalGridPass.RowCount = CInt(Len(_responseText) / 2)
            ' Starts at -1 so the first increment at j = 0 lands on row 0.
            m_iRow = -1

            ' Row labels are written once; both layouts set the same flag, so after either runs
            ' neither is called again while it stays True.
            If m_flgSetGridDigitalDisplay = False Then
                Select Case m_iDigitalOption
                    Case eDigitalOption.DigitalInput, eDigitalOption.InputForceOn, eDigitalOption.InputForceOff

                        SetGridDigitalDisplay_32()
                    Case eDigitalOption.DigitalOutput, eDigitalOption.OutputForceOn, eDigitalOption.OutputForceOff
                        SetGridDigitalDisplay_16()

                End Select
            End If
        End If
        'For Loop to loop up to 4 times of reading 16 digital points
        For i As Double = 1 To Len(_responseText) / 4
            'Retrieve 16 digital points from 1 read, 1st read; 1 to 16, 2nd read; 17 to 32
            m_sWord = Mid(_responseText, (i - 1) * 4 + 1, 4)

            ' Each byte is run through HexToBin and Reverse on its own, then the halves are
            ' joined, so the first byte fills positions 1 to 8 and the second 9 to 16; a 64-digit
            ' reply gives 16 such words and 256 points.
            WordPart1 = Mid(m_sWord, 1, 2)
            WordPart2 = Mid(m_sWord, 3, 2)
            WordPart1 = HexToBin(WordPart1)
            WordPart1 = Reverse(WordPart1)
            WordPart2 = HexToBin(WordPart2)
            WordPart2 = Reverse(WordPart2)
            m_sWord = WordPart1 & WordPart2

            ' j 0 to 7 come from the first byte, 8 to 15 from the second.
            For j As Integer = 0 To 15
                Dim flgTagMatch As Boolean = False
                ''convert digital point to string and save to array
                m_arrWord(j) = Mid(m_sWord, j + 1, 1)
                If m_flgTabCateAllTagsOnTop = True Then
                    ' Force options never update the tag grids.
                    If iDigitalOption = eDigitalOption.DigitalInput OrElse iDigitalOption = eDigitalOption.DigitalOutput OrElse iDigitalOption = eDigitalOption.DigitalFlag0_255 OrElse iDigitalOption = eDigitalOption.DigitalFlag256_511 Then
                        If j <= 7 Then
                            m_iIndex = (j * 2) + iStartAddrRef
                        Else
                            m_iIndex = ((j - 8) * 2) + iStartAddrRef
                        End If
                        ' Example: second word (i = 2) and j = 5 give point 21, so key I21; in the
                        ' 256 to 511 flag range the same bit becomes M277.
                        m_iIndexDisplay = (((i - 1) * 16) + j)
                        If m_iDigitalOption = eDigitalOption.DigitalFlag256_511 Then
                            m_iIndexDisplay = m_iIndexDisplay + 256
                        End If

                        If sHead = "I" Then
                            ' Every row is scanned, so duplicate keys all receive the value.
                            For k As Integer = 0 To GridTagDI.RowCount - 1
                                ' Every tag row whose key matches, such as "I21", gets the value
                                ' in column 1.
                                If (sHead & m_iIndexDisplay = GridTagDI.Rows(k).Cells(0).Value) Then
                                    GridTagDI.Rows(k).Cells(1).Value = m_arrWord(j)
                                End If
                            Next
                        ElseIf sHead = "Q" Then
                            For k As Integer = 0 To GridTagDQ.RowCount - 1
                                If (sHead & m_iIndexDisplay = GridTagDQ.Rows(k).Cells(0).Value) Then
                                    GridTagDQ.Rows(k).Cells(1).Value = m_arrWord(j)
                                End If
                            Next
                        ElseIf sHead = "M" Then
                            For k As Integer = 0 To GridTagDFlag.RowCount - 1
                                If (sHead & m_iIndexDisplay = GridTagDFlag.Rows(k).Cells(0).Value) Then
                                    GridTagDFlag.Rows(k).Cells(1).Value = m_arrWord(j)
                                End If
                            Next
                        End If
                    End If
                Else
                    ' j = 0 and j = 8 start a new row, so each word fills two consecutive rows of
                    ' 8 points.
                    Select Case j
                        Case 0, 8
                            m_iRow = m_iRow + 1
                    End Select
                    With m_DigitalGridPass
                        ' Label column is twice the bit position within its byte plus the offset;
                        ' e.g. offset 1 and j = 10 give label column 5 and value column 6 on the
                        ' word's second row.
                        If j <= 7 Then
                            m_iIndex = (j * 2) + iStartAddrRef
                        Else
                            m_iIndex = ((j - 8) * 2) + iStartAddrRef
                        End If
                        m_iIndexDisplay = (((i - 1) * 16) + j)
                        If m_iDigitalOption = eDigitalOption.DigitalFlag256_511 Then
                            m_iIndexDisplay = m_iIndexDisplay + 256
                        End If

                        ' Labels, alias lookup and shading run only on a refresh pass.
                        If f_flgDigitalRefresh = True Then
                            ' The label starts as the point key, such as Q9, so it can be compared
                            ' with tag names below.
                            .Rows(m_iRow).Cells(m_iIndex).Value = sHead & m_iIndexDisplay
                            ' Only tags of the selected category are searched; an empty sub ID
                            ' skips the search, so no cell is highlighted.
                            If sHead = "I" And m_sDIQSubID <> "" Then
                                For iCount = 0 To UBound(f_arrTagDI)
                                    If f_arrTagDI(iCount).Category = m_sDIQMainID & m_sDIQSubID Then
                                        If (f_arrTagDI(iCount).Tags = .Rows(m_iRow).Cells(m_iIndex).Value) Then
                                            flgTagMatch = True

                                            ' In alias display mode the alias replaces the key;
                                            ' otherwise the key stays but the cell is still
                                            ' highlighted.
                                            If cboDisplayDIO.Text = m_sAlias Then
                                                .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagDI(iCount).sAlias
                                            End If
                                            ' The first matching tag wins.
                                            Exit For
                                        End If
                                    End If
                                Next
                            ElseIf sHead = "Q" And m_sDIQSubID <> "" Then
                                For iCount = 0 To UBound(f_arrTagDQ)
                                    If f_arrTagDQ(iCount).Category = m_sDIQMainID & m_sDIQSubID Then
                                        If (f_arrTagDQ(iCount).Tags = .Rows(m_iRow).Cells(m_iIndex).Value) Then
                                            flgTagMatch = True

                                            If cboDisplayDIO.Text = m_sAlias Then
                                                .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagDQ(iCount).sAlias
                                            End If
                                            Exit For
                                        End If
                                    End If
                                Next

                            ElseIf sHead = "M" And m_sDFlagSubID <> "" Then
                                ' Flags use their own category IDs and display combo.
                                For iCount = 0 To UBound(f_arrTagDFlag)
                                    If f_arrTagDFlag(iCount).Category = m_sDFlagMainID & m_sDFlagSubID Then
                                        If (f_arrTagDFlag(iCount).Tags = .Rows(m_iRow).Cells(m_iIndex).Value) Then
                                            flgTagMatch = True

                                            If cboDisplayDFlag.Text = m_sAlias Then
                                                .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagDFlag(iCount).sAlias
                                            End If
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If

                            ' A match shades both the label and the value cell.
                            If flgTagMatch = True Then
                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_TagMatchBgColor
                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_TagMatchBgColor
                            Else
                                ' In labelled layouts the unmatched colour follows the row label:
                                ' Lavender rows use m_GridCellBgColor, PaleGoldenrod rows
                                ' m_GridCellBgColor2, keeping the banding set by
                                ' SetGridDigitalDisplay_32 and _16.
                                If iStartAddrRef = 1 Then
                                    If .Rows(m_iRow).Cells(0).Style.BackColor = Color.Lavender Then
                                        .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                        .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                    Else
                                        .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                        .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                    End If
                                Else
                                    ' Without a label column, label cells use m_GridCellBgColor
                                    ' and value cells stay white.
                                    .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                    .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = Color.White
                                End If
                            End If
                        End If

                        ' A bit of 0 is shown in blue, 1 in red.
                        If CDbl(m_arrWord(j)) = 0 Then
                            m_Color = Color.Blue
                        Else
                            m_Color = Color.Red
                        End If
                        ' The value is written on every pass, unlike the label.
                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = m_arrWord(j)
                        .Rows(m_iRow).Cells(m_iIndex + 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Rows(m_iRow).Cells(m_iIndex + 1).Style.ForeColor = m_Color
                    End With
                End If

            Next
        Next 'For Loop to loop up to 4 times of reading 16 digital points
        ' Clearing after the loop limits labels, aliases and colours to one pass; later calls
        ' change only values and their colour.
        If f_flgDigitalRefresh = True Then
            f_flgDigitalRefresh = False
        End If
WriteDB:
        ' Both DB flags must be on before anything is written.
        If m_flgWriteToDB = False Then
            Exit Sub
        End If

        If m_flgWriting = False Then
            Exit Sub
        End If


        ' Uses the caller's option, not the displayed one, so each option writes its own range;
        ' each start follows on from the one before: 0 + 256 = 256, 256 + 128 = 384, 384 + 256 =
        ' 640.
        Select Case iDigitalOption

            Case eDigitalOption.DigitalInput
                InsertDigital(sDate, sTime, 0, 256, "DigitalInput_", 4)

                ' A disconnect during the insert is handed to USBIsDisconnected, unlike the poll
                ' above, which only exits.
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                    Exit Sub
                Else

                End If
            Case eDigitalOption.DigitalOutput
                InsertDigital(sDate, sTime, 256, 128, "DigitalOutput_", 2)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                    Exit Sub
                Else

                End If
            ' Force options record nothing.
            Case eDigitalOption.InputForceOn
            Case eDigitalOption.InputForceOff
            Case eDigitalOption.OutputForceOn
            Case eDigitalOption.OutputForceOff
            Case eDigitalOption.DigitalFlag0_255
                InsertDigital(sDate, sTime, 384, 256, "DigitalFlag_", 4)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                    Exit Sub
                Else

                End If
            Case eDigitalOption.DigitalFlag256_511
                InsertDigital(sDate, sTime, 640, 256, "DigitalFlag_", 4)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    USBIsDisconnected()
                    Exit Sub
                Else

                End If
        End Select
    End Sub

#Region "Set Digital grid display"

    ''' <summary>
    ''' Labels the 32 input rows in groups of four, Main then Ext.1 to Ext.7, alternating Lavender
    ''' and PaleGoldenrod; the display loop reads that colour back to choose cell shading, and the
    ''' rows must already exist, as RowCount = 32 from a 64-digit reply provides.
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
        ' Set so the labelling runs only once.
        m_flgSetGridDigitalDisplay = True
    End Sub

    ''' <summary>
    ''' Same banding for the 16 output rows, two rows per group, matching RowCount = 16 from a
    ''' 32-digit reply.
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

#End Region

#End Region

#End Region

End Class
