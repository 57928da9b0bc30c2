' Polls analog registers from a Modbus station over RTU or ASCII and shows them as name/value
' pairs in a form grid, or copies them into per-tag grids when all tags are shown together.
' DisplayAnalogGrid picks an analog option (1 and 2 use GridAnalogDisplay, 3 and 4 use
' GridAnalogFlagDisplay), reads the registers into one hex string, and splits that string into
' 4-character words. It then names, colours and tag-matches the cells, and may finally hand the
' same option to InsertAnalog for a database write. The two layout methods label
' GridAnalogDisplay's rows once per layout, guarded by m_flgSetGridAnalogDisplay. State shared
' through form fields such as _polledData, m_iRow, m_iIndex and m_flgPollingErr ties these steps
' together across calls.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Interop
Imports System.Threading
Imports System.Management

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives converted voltage readings in column 1 of rows 0 to 3, filled only for modules
    ''' "5290" and "5390" from the first row of words.
    ''' </summary>
    Friend WithEvents GridAIQ As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Passed to Delay before every register read, so each poll waits a time chosen from the baud
    ''' rate.
    ''' </summary>
    Public f_iBaudRate As Integer
    ''' <summary>
    ''' Compared with "5290" and "5390" to decide whether the voltage conversions into GridAIQ are
    ''' run.
    ''' </summary>
    Public f_sModuleType As String

#Region "Tag matching: AIO and Flag"
    ''' <summary>
    ''' Main and sub IDs are joined to form the Category key a tag must carry to match; an empty sub
    ''' ID turns matching off for that group.
    ''' </summary>
    Private m_sAIQMainID As String
    Private m_sAIQSubID As String
    Private m_sAFlagMainID As String
    Private m_sAFlagSubID As String

#End Region

    ''' <summary>
    ''' When True, the next display pass rewrites cell names, aliases and colours; the pass then
    ''' clears it, so later passes only update values.
    ''' </summary>
    Public f_flgAnalogRefresh As Boolean

#Region "AIO AND FLAG"
    ''' <summary>
    ''' Analog option last chosen for display: 1 and 2 fill GridAnalogDisplay, 3 and 4 fill
    ''' GridAnalogFlagDisplay, and 0 skips display and goes straight to the database step.
    ''' </summary>
    Private m_iAnalogOption As Integer
    ''' <summary>
    ''' For options 3 and 4, set to 64 and divided by 4 to give 16 registers per read.
    ''' </summary>
    Private m_iAnalogCount As Integer
    ''' <summary>
    ''' Base register for options 3 and 4: 596 for option 3, 852 for option 4.
    ''' </summary>
    Private m_iAnalogAddr As Integer
    ''' <summary>
    ''' Grid chosen for the current option, used by the whole cell-filling loop through the With
    ''' block.
    ''' </summary>
    Private m_AnalogGridPass As DataGridView

    ''' <summary>
    ''' Polls registers for the displayed option, fills the grid or tag grids, then writes to the
    ''' database if writing is on. sTableName and iLoopCount are not read here; InsertAnalog gets
    ''' fixed values per option instead.
    ''' </summary>
    Private Sub DisplayAnalogGrid(ByVal sDate As String, ByVal sTime As String, ByVal iStartAddr As Integer, ByVal iCount As Integer, ByVal sTableName As String, ByVal iLoopCount As Integer, ByVal iAnalogOption As Integer, ByVal sHead As String)

        ' Nothing is polled or drawn unless the monitor timer is running.
        If TimerMonitor.Enabled = False Then
            Exit Sub
        End If
        ' Outside the all-tags view and with no database write pending, a call for a different
        ' option than the one on screen does nothing.
        If m_flgTabCateAllTagsOnTop = False Then
            If m_flgWriteToDB = False Then
                If m_iAnalogOption = iAnalogOption Then
                Else
                    Exit Sub
                End If
            End If
        End If

        'Record the analog option in code level
        If m_flgTabCateAllTagsOnTop = True Then m_iAnalogOption = iAnalogOption

        Dim iLoop As Integer
        Dim iLoopSub As Integer
        Dim iTemp As Integer
        Dim iAIFormat As Integer
        Dim iAQFormat As Integer
        Dim sAIFormat As String
        Dim sFormat As String
        sAIFormat = ""

        ' Set to 1 only for options 1 and 2, where it shifts names into odd columns; it stays 0
        ' for options 3 and 4.
        Dim iGridDisplay As Integer

        sFormat = ""

        ' Reads use m_iAnalogOption, while iStartAddr and iCount come from the caller for options
        ' 1 and 2 and are overridden for options 3 and 4.
        Select Case m_iAnalogOption
            Case 1, 2
                iGridDisplay = 1
                _polledData = ""
                sFormat = cboFormat1.Text

                ' Four reads of iCount registers each, appended to _polledData in address order.
                For iLoop = 1 To 4
                    _response = ""
                    Thread.Sleep(Delay(f_iBaudRate))
                    ' Once m_flgPollingErr is set, every later read in this call is skipped and
                    ' replaced by zeros. This method never clears the flag.
                    If m_flgPollingErr = False Then
                        If f_sProtocol = "RTU" Then
                            _response = Modbus03H_RTU(f_iStation, iStartAddr, iCount, False)
                        ElseIf f_sProtocol = "ASCII" Then
                            _response = Modbus03H_ASCII(f_iStation, iStartAddr, iCount, False)
                        End If
                        If g_strErrMessage = "OK" AndAlso _response <> "" Then
                            GoTo pollingOK1
                        End If
                    End If

                    ' The zero fill is 16 words for option 1 and 8 words for option 2, giving 64
                    ' or 32 words in total, which fills 8 or 4 grid rows.
                    m_flgPollingErr = True
                    If m_iAnalogOption = 1 Then
                        _response = "0000000000000000000000000000000000000000000000000000000000000000"
                    ElseIf m_iAnalogOption = 2 Then
                        _response = "00000000000000000000000000000000"
                    End If
pollingOK1:
                    ' Reached on success and on failure alike, so the address always advances and
                    ' the blocks stay aligned with their registers.
                    iStartAddr = iStartAddr + iCount
                    _polledData = _polledData & _response
                Next

            ' Options 3 and 4 ignore the caller's address and count and read 256 registers in 16
            ' blocks of 16.
            Case 3, 4
                _polledData = ""
                sFormat = cboFormat2.Text
                m_iAnalogCount = 64
                If m_iAnalogOption = 3 Then
                    m_iAnalogAddr = 596 ' X'0254'
                ElseIf m_iAnalogOption = 4 Then
                    m_iAnalogAddr = 852 ' X'0354'
                End If
                iStartAddr = m_iAnalogAddr
                ' 64 / 4 = 16 registers per read; 16 reads × 16 = 256 words, covering 596 to 851
                ' for option 3 or 852 to 1107 for option 4.
                iCount = m_iAnalogCount / 4

                For iLoop = 1 To 4
                    ' Moves the base by 64 for each group of four inner reads; the reads
                    ' themselves step through iStartAddr.
                    m_iAnalogAddr = m_iAnalogAddr + 64

                    For iLoopSub = 1 To 4

                        _response = ""
                        Thread.Sleep(Delay(f_iBaudRate))
                        If m_flgPollingErr = False Then
                            If f_sProtocol = "RTU" Then
                                _response = Modbus03H_RTU(f_iStation, iStartAddr, iCount, False)
                            ElseIf f_sProtocol = "ASCII" Then
                                _response = Modbus03H_ASCII(f_iStation, iStartAddr, iCount, False)
                            End If
                            If g_strErrMessage = "OK" AndAlso _response <> "" Then
                                GoTo pollingOK2
                            End If
                        End If

                        m_flgPollingErr = True
                        ' A failed block becomes 16 zero words, so the row count and word
                        ' positions stay the same.
                        _response = "0000000000000000000000000000000000000000000000000000000000000000"
pollingOK2:
                        iStartAddr = iStartAddr + iCount


                        _polledData = _polledData & _response
                    Next
                Next
        End Select

        ' In the all-tags view no main grid is used; values go straight into the tag grids in the
        ' loop below.
        If m_flgTabCateAllTagsOnTop = False Then
            Select Case m_iAnalogOption
                Case 0
                    ' Option 0 has no grid, so display is skipped.
                    GoTo WriteToDB
                Case 1
                    ' If the call's option differs from the one on screen, which can happen only
                    ' while writing to the database, the grid is left alone and only the write
                    ' runs.
                    If m_iAnalogOption <> iAnalogOption Then GoTo WriteToDB
                    m_AnalogGridPass = GridAnalogDisplay
                Case 2
                    If m_iAnalogOption <> iAnalogOption Then GoTo WriteToDB
                    m_AnalogGridPass = GridAnalogDisplay
                Case 3
                    If m_iAnalogOption <> iAnalogOption Then GoTo WriteToDB
                    m_AnalogGridPass = GridAnalogFlagDisplay
                Case 4
                    If m_iAnalogOption <> iAnalogOption Then GoTo WriteToDB
                    m_AnalogGridPass = GridAnalogFlagDisplay
            End Select

            '-----------------
            m_AnalogGridPass.RowCount = Len(_polledData) / 32
            ' Starts at -1 because the first word raises it to row 0.
            m_iRow = -1

            ' The row labels depend on RowCount being set above, since the single layout needs 8
            ' rows and the dual layout 4.
            If m_flgSetGridAnalogDisplay = False Then
                Select Case m_iAnalogOption
                    Case 1
                        SetSingleColumnGridDisplay()
                    Case 2
                        SetDualColumnGridDisplay()
                End Select
            End If

        End If

        ' One pass per 4-character word; iLoop is 1-based and maps to register offset iLoop - 1.
        For iLoop = 1 To Len(_polledData) / 4
            Dim bFoundTagAIO As Boolean = False
            Dim iLoop1 As Integer
            m_sWord = Mid$(_polledData, (iLoop - 1) * 4 + 1, 4)
            ' All-tags view: each word is matched by name, for example "AI5", against column 0 of
            ' the tag grid, and every matching row gets the value.
            If m_flgTabCateAllTagsOnTop Then
                m_iIndexDisplay = iLoop - 1
                ' Option 4 starts 256 registers after option 3, so its names continue from 256,
                ' for example word 1 becomes "AM256".
                If m_iAnalogOption = 4 Then
                    m_iIndexDisplay = m_iIndexDisplay + 256
                End If

                Select Case sHead
                    Case "AI"
                        For iLoop1 = 0 To GridTagAI.RowCount - 1
                            If (sHead & m_iIndexDisplay) = GridTagAI.Rows(iLoop1).Cells(0).Value Then
                                GridTagAI.Rows(iLoop1).Cells(1).Value = GetHexValue(m_sWord)
                            End If
                        Next
                    Case "AQ"
                        For iLoop1 = 0 To GridTagAQ.RowCount - 1
                            If (sHead & m_iIndexDisplay) = GridTagAQ.Rows(iLoop1).Cells(0).Value Then
                                GridTagAQ.Rows(iLoop1).Cells(1).Value = GetHexValue(m_sWord)
                            End If
                        Next
                    Case "AM"
                        For iLoop1 = 0 To GridTagAFlag.RowCount - 1
                            If (sHead & m_iIndexDisplay) = GridTagAFlag.Rows(iLoop1).Cells(0).Value Then
                                GridTagAFlag.Rows(iLoop1).Cells(1).Value = GetHexValue(m_sWord)
                            End If
                        Next
                End Select
            Else
                ' Words 1, 9, 17 and so on start a new row and reset the column shift.
                If iLoop Mod 8 = 1 Then
                    m_iRow = m_iRow + 1
                    iTemp = 0
                End If
                With m_AnalogGridPass

                    ' From word 5 of each row on (5, 13, …, 61), the shift is 1, which skips
                    ' column 9 where the dual layout keeps its second label.
                    If iGridDisplay > 0 Then
                        Select Case iLoop
                            Case 5, 13, 21, 29, 37, 45, 53, 61
                                iTemp = 1
                        End Select
                    End If
                    ' With p the word's position in its row (0 to 7), options 1 and 2 give columns
                    ' 1, 3, 5, 7, then 10, 12, 14, 16. Options 3 and 4 give 0, 2, …, 14. Each
                    ' value goes in the column after its name.
                    m_iIndex = (iLoop - m_iRow * 8 - 1) * 2 + iGridDisplay + iTemp 'calculate the grid index
                    m_iIndexDisplay = iLoop - 1

                    If m_iAnalogOption = 4 Then
                        m_iIndexDisplay = m_iIndexDisplay + 256
                    End If

                    ' The name is written first because the tag search below compares against that
                    ' cell's text.
                    If f_flgAnalogRefresh Then
                        .Rows(m_iRow).Cells(m_iIndex).Value = sHead & m_iIndexDisplay
                        'tag match AIO and Flag
                        If sHead = "AI" AndAlso m_sAIQSubID <> "" Then
                            For iLoop1 = 0 To UBound(f_arrTagAI)
                                If f_arrTagAI(iLoop1).Category = m_sAIQMainID & m_sAIQSubID AndAlso f_arrTagAI(iLoop1).Tags = .Rows(m_iRow).Cells(m_iIndex).Value Then
                                    bFoundTagAIO = True
                                    If cboDisplayAIO.Text = m_sAlias Then
                                        .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagAI(iLoop1).sAlias
                                    End If
                                    Exit For
                                End If
                            Next
                        ElseIf sHead = "AQ" AndAlso m_sAIQSubID <> "" Then
                            For iLoop1 = 0 To UBound(f_arrTagAQ)
                                If f_arrTagAQ(iLoop1).Category = m_sAIQMainID & m_sAIQSubID AndAlso f_arrTagAQ(iLoop1).Tags = .Rows(m_iRow).Cells(m_iIndex).Value Then
                                    bFoundTagAIO = True
                                    If cboDisplayAIO.Text = m_sAlias Then
                                        .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagAQ(iLoop1).sAlias
                                    End If
                                    Exit For
                                End If
                            Next
                        ElseIf sHead = "AM" AndAlso m_sAFlagSubID <> "" Then
                            For iLoop1 = 0 To UBound(f_arrTagAFlag)
                                If f_arrTagAFlag(iLoop1).Category = m_sAFlagMainID & m_sAFlagSubID AndAlso f_arrTagAFlag(iLoop1).Tags = .Rows(m_iRow).Cells(m_iIndex).Value Then
                                    bFoundTagAIO = True
                                    If cboDisplayAFlag.Text = m_sAlias Then
                                        .Rows(m_iRow).Cells(m_iIndex).Value = f_arrTagAFlag(iLoop1).sAlias
                                    End If
                                    Exit For
                                End If
                            Next
                        End If
                        ' Matched tags colour both the name and value cells; otherwise the colour
                        ' follows the row's label layout.
                        If bFoundTagAIO Then
                            .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_TagMatchBgColor
                            .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_TagMatchBgColor
                        Else
                            ' Option 1 follows the row label's colour: m_GridCellBgColor where the
                            ' label is Lavender, m_GridCellBgColor2 otherwise.
                            If m_iAnalogOption = 1 Then
                                If .Rows(m_iRow).Cells(0).Style.BackColor = Color.Lavender Then
                                    .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                    .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                Else
                                    .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                    .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                End If
                            ElseIf m_iAnalogOption = 2 Then
                                ' Option 2 forms a checkerboard. Index minus 1 of 0 to 6 is the
                                ' left half (columns 1 to 7) and 9 to 15 is the right half
                                ' (columns 10 to 16), swapped on each row to match
                                ' SetDualColumnGridDisplay.
                                Select Case m_iRow
                                    Case 0
                                        Select Case (m_iIndex - 1)
                                            Case 0, 2, 4, 6
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                            Case 9, 11, 13, 15
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                        End Select
                                    Case 1
                                        Select Case (m_iIndex - 1)
                                            Case 0, 2, 4, 6
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                            Case 9, 11, 13, 15
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                        End Select
                                    Case 2
                                        Select Case (m_iIndex - 1)
                                            Case 0, 2, 4, 6
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                            Case 9, 11, 13, 15
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                        End Select
                                    Case 3
                                        Select Case (m_iIndex - 1)
                                            Case 0, 2, 4, 6
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor2
                                            Case 9, 11, 13, 15
                                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor
                                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = m_GridCellBgColor
                                        End Select
                                End Select
                            Else
                                ' Options 3 and 4 use one colour for names and white for values.
                                .Rows(m_iRow).Cells(m_iIndex).Style.BackColor = m_GridCellBgColor2
                                .Rows(m_iRow).Cells(m_iIndex + 1).Style.BackColor = Color.White

                            End If
                        End If
                    End If

                    ' "Hex" shows the raw word with a 0x prefix; any other format goes through
                    ' GetHexValue.
                    If sFormat = "Hex" Then
                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = "0x" & m_sWord
                    Else
                        .Rows(m_iRow).Cells(m_iIndex + 1).Value = GetHexValue(m_sWord)
                    End If

                    ' Show Analog Voltage ==> 1st word of each wire
                    If (f_sModuleType = "5290" Or f_sModuleType = "5390") AndAlso (m_iRow = 0) Then
                        If optAnalogInput.Checked = True Then
                            With GridAIQ
                                ' On the first word an extra two-register read at 340 sets the
                                ' format: 1 if it reads as zero or polling has failed, 3
                                ' otherwise. iAIFormat is then reused for word 2 in the same call.
                                If m_iIndex = 1 Then 'AN1 FSV Voltage
                                    If m_flgPollingErr Then
                                        iAIFormat = 1
                                    Else
                                        If f_sProtocol = "RTU" Then
                                            sAIFormat = Modbus03H_RTU(f_iStation, 340, 2, False)
                                        ElseIf f_sProtocol = "ASCII" Then
                                            sAIFormat = Modbus03H_ASCII(f_iStation, 340, 2, False)
                                        End If

                                        If Val("&H" & sAIFormat) = 0 Then
                                            iAIFormat = 1
                                        Else
                                            iAIFormat = 3
                                        End If
                                    End If
                                    .Rows(0).Cells(1).Value = GetConversion(GetHexValue(m_sWord), iAIFormat, 0)
                                ElseIf m_iIndex = 3 Then 'AN1 Target Voltage
                                    .Rows(1).Cells(1).Value = GetConversion(GetHexValue(m_sWord), iAIFormat, 0)
                                ElseIf m_iIndex = 5 Then ' Ref Voltage
                                    ' Reference voltages use a fixed format of 2, with 1 and 2 as
                                    ' the third argument for the two words.
                                    .Rows(2).Cells(1).Value = GetConversion(GetHexValue(m_sWord), 2, 1)
                                ElseIf m_iIndex = 7 Then
                                    .Rows(3).Cells(1).Value = GetConversion(GetHexValue(m_sWord), 2, 2)
                                End If
                            End With

                        Else
                            With GridAIQ
                                ' Analog output takes its format from register 1108 in the same
                                ' way, applied to words 1 and 2.
                                If m_iIndex = 1 Then ' AIQ1
                                    If m_flgPollingErr Then
                                        iAQFormat = 1
                                    Else
                                        If f_sProtocol = "RTU" Then
                                            sAIFormat = Modbus03H_RTU(f_iStation, 1108, 2, False)
                                        ElseIf f_sProtocol = "ASCII" Then
                                            sAIFormat = Modbus03H_ASCII(f_iStation, 1108, 2, False)
                                        End If

                                        If Val("&H" & sAIFormat) = 0 Then
                                            iAQFormat = 1
                                        Else
                                            iAQFormat = 3
                                        End If
                                    End If
                                    .Rows(0).Cells(1).Value = GetConversion(GetHexValue(m_sWord), iAQFormat, 0)

                                ElseIf m_iIndex = 3 Then
                                    .Rows(1).Cells(1).Value = GetConversion(GetHexValue(m_sWord), iAQFormat, 0)
                                End If
                            End With
                        End If
                    End If
                End With
            End If ' Tag value in which tab AIO
        Next iLoop

        ' Reset the flag for deactivation of checking all tags value
        If f_flgAnalogRefresh Then f_flgAnalogRefresh = False

' Reached directly by the GoTo jumps above, which skip the refresh reset and leave
' f_flgAnalogRefresh set for the next pass.
WriteToDB:
        ' Both flags must be set before anything is written.
        If m_flgWriteToDB = False Then Exit Sub
        If m_flgWriting = False Then Exit Sub

        ' Uses the call's own option, not the displayed one, so a write can run for an option that
        ' is not on screen. Addresses 596 and 852 match the polling bases for options 3 and 4.
        Select Case iAnalogOption
            Case 1
                InsertAnalog(sDate, sTime, 500, 64, "AnalogInput", 1, 1)
                ' If the write left the COM-port disconnected message, the disconnect handler
                ' runs.
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then USBIsDisconnected()
            Case 2
                InsertAnalog(sDate, sTime, 564, 32, "AnalogOutput", 1, 2)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then USBIsDisconnected()
            Case 3
                ' Options 3 and 4 share the "AnalogFlag_" table name and a loop count of 4, and
                ' differ only in start address and option number.
                InsertAnalog(sDate, sTime, 596, 256, "AnalogFlag_", 4, 3)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then USBIsDisconnected()
            Case 4
                InsertAnalog(sDate, sTime, 852, 256, "AnalogFlag_", 4, 4)
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then USBIsDisconnected()
        End Select

    End Sub

    ''' <summary>
    ''' Lays out 8 rows with one label each, "Main" then "Ext.1" to "Ext.7", in alternating colours.
    ''' Column 9 is hidden because option 1 keeps no label there.
    ''' </summary>
    Private Sub SetSingleColumnGridDisplay()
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
        ' Stops DisplayAnalogGrid from relabelling on later passes until the flag is cleared
        ' elsewhere.
        m_flgSetGridAnalogDisplay = True
    End Sub

    ''' <summary>
    ''' Lays out 4 rows with two labels each, in columns 0 and 9, whose colours alternate in a
    ''' checkerboard that the option 2 cell colours follow.
    ''' </summary>
    Private Sub SetDualColumnGridDisplay()
        With GridAnalogDisplay
            .Width = 1083
            ' Column 9 must be visible because the right-hand label of each row sits there.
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
        ' Shares the same flag as the single layout, so switching between options 1 and 2 needs
        ' the flag cleared to relabel.
        m_flgSetGridAnalogDisplay = True
    End Sub

#End Region


End Class
