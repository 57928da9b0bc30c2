' Edits a two-output timer schedule held in a device that is read over Modbus, with a basic, an
' advanced timer and an advanced pulse grid per output, each holding 20 rows and seven day flags
' per time. On load it sizes all six grids, sets the default options and fills both advanced timer
' grids from holding-register reads decoded by ReadAdvance. Row clicks record the selected row in
' f_iSelectedIndex1 or f_iSelectedIndex2, one per output and shared by that output's three grids.
' The up and down buttons swap that row with a neighbour in whichever grid the option buttons
' pick. Double-clicking a basic row copies its times into public fields, opens frmSettingBasic
' modally and writes the result back through SetBasicGrid, and each edit appends an asterisk to
' the title.
Partial Public Class frmWTimer
    Inherits System.Windows.Forms.Form

    Friend WithEvents SSTab As System.Windows.Forms.TabControl
    Friend WithEvents GridBasic1 As System.Windows.Forms.DataGridView
    Friend WithEvents txtTimer1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCycle1 As System.Windows.Forms.TextBox
    Friend WithEvents GridBasic2 As System.Windows.Forms.DataGridView
    Friend WithEvents txtCycle2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTimer2 As System.Windows.Forms.TextBox
    Friend WithEvents GridAdvTimer1 As System.Windows.Forms.DataGridView
    Friend WithEvents GridAdvPulse1 As System.Windows.Forms.DataGridView
    Friend WithEvents opt12hr As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Chooses how ReadAdvance fetches registers, either "RTU" or "ASCII". With any other value the
    ''' combined string stays empty, so all 20 rows are cleared and the read still returns True.
    ''' </summary>
    Public f_sProtocol As String
    ''' <summary>
    ''' Station number passed to every register read in ReadAdvance.
    ''' </summary>
    Public f_iStation As Integer
    Public f_iBaudRate As Integer
    Public f_sSettings As String

    ''' <summary>
    ''' Times and durations of the row being edited, split into hour and minute strings by
    ''' GridBasicCellDoubleClick. Only the set that matches f_sEditAction is filled, and the other
    ''' sets are emptied.
    ''' </summary>
    Public f_sHourOn As String
    Public f_sMinOn As String
    Public f_sHourOff As String
    Public f_sMinOff As String
    Public f_sHourStart As String
    Public f_sMinStart As String
    Public f_sHourStop As String
    Public f_sMinStop As String
    Public f_sDurationHourOn As String
    Public f_sDurationMinOn As String
    Public f_sDurationHourOff As String
    Public f_sDurationMinOff As String
    ''' <summary>
    ''' Set to "New" for an empty row, otherwise to the row's type, "Timer" or "Cycle".
    ''' </summary>
    Public f_sEditAction As String

    ''' <summary>
    ''' Checked after frmSettingBasic closes. When it is True, the grid and the title are left as
    ''' they were.
    ''' </summary>
    Public f_flgCancel As Boolean
    ''' <summary>
    ''' Row last clicked in an output-1 grid or an output-2 grid, in the range 0 to 19. All three
    ''' grids of one output share one index, so the value carries over when the view switches
    ''' between basic, timer and pulse.
    ''' </summary>
    Public f_iSelectedIndex1 As Integer
    Public f_iSelectedIndex2 As Integer
    ''' <summary>
    ''' Start and end times, plus on and off durations for Cycle rows, of all 20 rows of the basic
    ''' grid being edited. Rebuilt on each double-click.
    ''' </summary>
    Public arrTimeInterval() As structInterval

    ''' <summary>
    ''' Mode prefix of the window title. The file name follows it, and an asterisk is appended after
    ''' each edit.
    ''' </summary>
    Private m_sFormTitle As String
    Private m_sTmrFName As String

    ''' <summary>
    ''' Opens on a new, untitled schedule in advanced mode, with both outputs' timer grids read
    ''' from the module (20 slots of 8 registers at 384 and at 544). The caller sets g_flgRedo so
    ''' that the change handlers do not mark the new schedule as changed; it is cleared at the end.
    ''' </summary>
    Private Sub frmWTimer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim GridPass As DataGridView

        ' Every grid gets exactly 20 rows, which the read loop, the up/down bounds of 0 and 19 and
        ' arrTimeInterval all rely on.
        For Each GridPass In New DataGridView() {GridBasic1, GridBasic2, GridAdvTimer1, GridAdvTimer2, GridAdvPulse1, GridAdvPulse2}
            GridPass.RowCount = 20
            SortHeaderNo(GridPass)
        Next

        ' The untitled name is copied into m_sTmrFName, so the title reads "Advanced Mode -
        ' NewFile.tab".
        m_sNewFile = "NewFile.tab"
        m_sTmrFName = m_sNewFile

        optProtectionOff.Checked = True
        opt24hr.Checked = True
        optDSTOff.Checked = True
        optSwitch1.Checked = True
        optTimer1.Checked = True
        optTimer2.Checked = True
        optSecond1.Checked = True
        optSecond2.Checked = True
        txtPulseWidth1.Text = "1"
        txtPulseWidth2.Text = "1"
        f_iSelectedIndex1 = 0
        f_iSelectedIndex2 = 0

        optAdvance.Checked = True
        m_flgOptAdvanced = True
        SetVisibleEasy(False)
        SetCboManualControl(2)
        SetPositionAdvanceTimer1()
        SetPositionAdvanceTimer2()
        m_sFormTitle = "Advanced Mode - "
        Me.Text = m_sFormTitle & m_sTmrFName
        ToolbarInsert.Enabled = False
        ToolbarDelete.Enabled = False
        ProgressBar1.Visible = False

        ' The wait cursor covers the blocking reads. Output 2 is read only if output 1 succeeded,
        ' and on failure the remaining grid keeps its 20 empty rows.
        Me.Cursor = Cursors.WaitCursor
        If ReadAdvance(GridAdvTimer1, txtTimer1, txtCycle1, "Timer", 384) Then
            ReadAdvance(GridAdvTimer2, txtTimer2, txtCycle2, "Timer", 544)
        End If
        Me.Cursor = Cursors.Default

        g_flgRedo = False
    End Sub

    ''' <summary>
    ''' Reads 160 holding registers from iAddr (Modbus function 03) into one hex string, then
    ''' decodes 20 slots of 32 characters into the grid rows; decoding assumes four hex characters
    ''' per register, 640 in all. Returns False as soon as g_strErrMessage is not "OK" after any
    ''' request. Decoding starts only after every request has succeeded, so a failure leaves the
    ''' grid untouched. strType matters only for empty slots.
    ''' </summary>
    Private Function ReadAdvance(ByRef GridPass As DataGridView, ByRef txtTimer As TextBox, ByRef txtCycle As TextBox, ByVal strType As String, ByVal iAddr As Integer) As Boolean
        Dim iTimerAddr As Integer
        Dim sResult As String
        Dim sResult1 As String
        Dim sTmp As String = ""
        Dim sPart As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim sTimerInfo As String
        Dim sTimerInfo2 As String
        Dim sHour As String
        Dim sMin As String


        With GridPass

            If f_sProtocol = "RTU" Then

                ' Two requests of 80 registers each, at iAddr and iAddr+80. For output 1 these are
                ' 384 and 464.
                sResult = Modbus03H_RTU(f_iStation, iAddr, 80, False)
                If g_strErrMessage <> "OK" Then
                    Return False
                End If
                sTmp = sTmp & sResult

                iAddr = iAddr + 80
                sResult = Modbus03H_RTU(f_iStation, iAddr, 80, False)
                If g_strErrMessage <> "OK" Then
                    Return False
                End If
                sTmp = sTmp & sResult

            ElseIf f_sProtocol = "ASCII" Then

                ' Reads the same 160 registers in three requests of 55, 55 and 50. For output 2
                ' they start at 544, 599 and 654, ending at 703.
                sResult = Modbus03H_ASCII(f_iStation, iAddr, 55, False)
                If g_strErrMessage <> "OK" Then
                    Return False
                End If
                sTmp = sTmp & sResult

                iAddr = iAddr + 55
                sResult = Modbus03H_ASCII(f_iStation, iAddr, 55, False)
                If g_strErrMessage <> "OK" Then
                    Return False
                End If
                sTmp = sTmp & sResult

                iAddr = iAddr + 55
                sResult = Modbus03H_ASCII(f_iStation, iAddr, 50, False)
                If g_strErrMessage <> "OK" Then
                    Return False
                End If
                sTmp = sTmp & sResult

            End If

            For i = 0 To 19

                ' Slot i starts at character 32*i+1 of the combined string, because Mid is
                ' 1-based; slot 2, for example, starts at 65. The slot's first four characters are
                ' its type code.
                iTimerAddr = 32 * i + 1
                sResult1 = Mid(sTmp, iTimerAddr, 32)
                sResult = Mid(sResult1, 1, 4)

                ' Type 0000 fills both halves of the row. Register 2 is the first time, with the
                ' hour in the high byte and the minute in the low byte, and register 3 is its day
                ' mask. Registers 4 and 5 are the second time and its day mask. The last three
                ' registers of the slot are not read.
                If sResult = "0000" Then
                    sPart = Mid(sResult1, 5, 4)
                    ' Val of each hex pair gives a number that becomes text and is zero-padded to
                    ' two digits. For example, 081E gives hour 8, written "08", and minute 30, so
                    ' the result is "08:30".
                    sHour = Val("&H" & Mid(sPart, 1, 2))
                    sMin = Val("&H" & Mid(sPart, 3, 2))
                    sTimerInfo = IIf(Len(sHour) = 2, sHour, "0" + sHour) & ":" & IIf(Len(sMin) = 2, sMin, "0" + sMin)
                    ' The 12-hour conversion applies only when opt12hr is checked; Load checks
                    ' opt24hr before reading.
                    If opt12hr.Checked = True Then
                        sTimerInfo = To12hrFormat(sTimerInfo)
                    End If
                    sPart = Mid(sResult1, 9, 4)
                    j = Val("&H" & sPart)

                    sPart = Mid(sResult1, 13, 4)
                    sHour = Val("&H" & Mid(sPart, 1, 2))
                    sMin = Val("&H" & Mid(sPart, 3, 2))
                    sTimerInfo2 = IIf(Len(sHour) = 2, sHour, "0" + sHour) & ":" & IIf(Len(sMin) = 2, sMin, "0" + sMin)
                    If opt12hr.Checked Then
                        sTimerInfo2 = To12hrFormat(sTimerInfo2)
                    End If

                    sPart = Mid(sResult1, 17, 4)
                    k = Val("&H" & sPart)

                    .Rows(i).Cells(1).Value = sTimerInfo
                    ' Clears day cells 2 to 8 and 10 to 16 before setting any bits. Column 9 is
                    ' skipped because it holds the second time's text.
                    For iDay As Integer = 2 To 16
                        If iDay <> 9 Then .Rows(i).Cells(iDay).Value = False
                    Next iDay

                    ' Day flags are bits 64 down to 1 of the register, mapped in that order to
                    ' columns 2 to 8. In this branch day cells are cleared first, then set to True.
                    If (j And 64) = 64 Then
                        .Rows(i).Cells(2).Value = True
                    End If
                    If (j And 32) = 32 Then
                        .Rows(i).Cells(3).Value = True
                    End If
                    If (j And 16) = 16 Then
                        .Rows(i).Cells(4).Value = True
                    End If
                    If (j And 8) = 8 Then
                        .Rows(i).Cells(5).Value = True
                    End If
                    If (j And 4) = 4 Then
                        .Rows(i).Cells(6).Value = True
                    End If
                    If (j And 2) = 2 Then
                        .Rows(i).Cells(7).Value = True
                    End If
                    If (j And 1) = 1 Then
                        .Rows(i).Cells(8).Value = True
                    End If

                    .Rows(i).Cells(9).Value = sTimerInfo2
                    ' The second day mask maps onto columns 10 to 16 in the same bit order. For
                    ' example, k = &H41 (65) has bits 64 and 1 set, which ticks columns 10 and 16.
                    If (k And 64) = 64 Then
                        .Rows(i).Cells(10).Value = True
                    End If
                    If (k And 32) = 32 Then
                        .Rows(i).Cells(11).Value = True
                    End If
                    If (k And 16) = 16 Then
                        .Rows(i).Cells(12).Value = True
                    End If
                    If (k And 8) = 8 Then
                        .Rows(i).Cells(13).Value = True
                    End If
                    If (k And 4) = 4 Then
                        .Rows(i).Cells(14).Value = True
                    End If
                    If (k And 2) = 2 Then
                        .Rows(i).Cells(15).Value = True
                    End If
                    If (k And 1) = 1 Then
                        .Rows(i).Cells(16).Value = True
                    End If

                    ' j is reused as a column counter here, after its day-mask value has been
                    ' applied. Columns 0 to 8 take txtTimer's back colour and columns 9 to 16 take
                    ' txtCycle's, so the two halves are told apart by colour.
                    For j = 0 To 8
                        .Rows(i).Cells(j).Style.BackColor = txtTimer.BackColor
                    Next j
                    For j = 9 To 16
                        .Rows(i).Cells(j).Style.BackColor = txtCycle.BackColor
                    Next j
                ElseIf sResult = "0001" Then
                    sPart = Mid(sResult1, 5, 4)
                    sHour = Val("&H" & Mid(sPart, 1, 2))
                    sMin = Val("&H" & Mid(sPart, 3, 2))
                    sTimerInfo = IIf(Len(sHour) = 2, sHour, "0" + sHour) & ":" & IIf(Len(sMin) = 2, sMin, "0" + sMin)
                    If opt12hr.Checked Then
                        sTimerInfo = To12hrFormat(sTimerInfo)
                    End If
                    sPart = Mid(sResult1, 9, 4)
                    j = Val("&H" & sPart)

                    .Rows(i).Cells(1).Value = sTimerInfo
                    For iDay As Integer = 2 To 8
                        .Rows(i).Cells(iDay).Value = False
                    Next iDay
                    If (j And 64) = 64 Then
                        .Rows(i).Cells(2).Value = True
                    End If
                    If (j And 32) = 32 Then
                        .Rows(i).Cells(3).Value = True
                    End If
                    If (j And 16) = 16 Then
                        .Rows(i).Cells(4).Value = True
                    End If
                    If (j And 8) = 8 Then
                        .Rows(i).Cells(5).Value = True
                    End If
                    If (j And 4) = 4 Then
                        .Rows(i).Cells(6).Value = True
                    End If
                    If (j And 2) = 2 Then
                        .Rows(i).Cells(7).Value = True
                    End If
                    If (j And 1) = 1 Then
                        .Rows(i).Cells(8).Value = True
                    End If
                    For j = 0 To 8
                        .Rows(i).Cells(j).Style.BackColor = txtTimer.BackColor
                    Next j
                Else
                    .Rows(i).Cells(1).Value = ""
                    For j = 2 To 8
                        .Rows(i).Cells(j).Value = False
                    Next j
                    If strType = "Timer" Then
                        .Rows(i).Cells(9).Value = ""
                        For j = 10 To 16
                            .Rows(i).Cells(j).Value = False
                        Next j
                    End If
                End If
            Next i
        End With
        ReadAdvance = True
    End Function

    ''' <summary>
    ''' The grid is chosen by the option buttons in the order basic, timer, pulse. The last argument
    ''' (7, 16 or 8) is the highest column index swapped in that grid. The title gets its asterisk
    ''' even when the row could not move.
    ''' </summary>
    Private Sub cmdUp1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp1.Click
        If optBasic.Checked = True Then
            cmdUp(GridBasic1, f_iSelectedIndex1, 7)
            SortHeaderNo(GridBasic1)
        ElseIf optTimer1.Checked = True Then
            cmdUp(GridAdvTimer1, f_iSelectedIndex1, 16)
            SortHeaderNo(GridAdvTimer1)
        ElseIf optPulse1.Checked = True Then
            cmdUp(GridAdvPulse1, f_iSelectedIndex1, 8)
            SortHeaderNo(GridAdvPulse1)
        End If
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' Same as cmdUp1_Click but for output 2, using f_iSelectedIndex2 and output 2's grids.
    ''' </summary>
    Private Sub cmdUp2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp2.Click
        If optBasic.Checked = True Then
            cmdUp(GridBasic2, f_iSelectedIndex2, 7)
            SortHeaderNo(GridBasic2)
        ElseIf optTimer2.Checked = True Then
            cmdUp(GridAdvTimer2, f_iSelectedIndex2, 16)
            SortHeaderNo(GridAdvTimer2)
        ElseIf optPulse2.Checked = True Then
            cmdUp(GridAdvPulse2, f_iSelectedIndex2, 8)
            SortHeaderNo(GridAdvPulse2)
        End If
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' Swaps the values and back colours of row iSelectedIndex and the row above it for columns 0
    ''' to iColCount. It then decrements the shared index, which is passed ByRef, and selects cell 0
    ''' of the entry's new row, so repeated presses keep moving the same entry. At row 0 nothing
    ''' changes.
    ''' </summary>
    Private Sub cmdUp(ByRef GridPass As DataGridView, ByRef iSelectedIndex As Integer, ByVal iColCount As Integer)
        Dim TempArray(iColCount) As String
        Dim TempColor(iColCount) As Color
        Dim iCol As Integer

        If iSelectedIndex = 0 Then Exit Sub

        For iCol = 0 To iColCount
            TempArray(iCol) = GridPass.Rows(iSelectedIndex - 1).Cells(iCol).Value
            TempColor(iCol) = GridPass.Rows(iSelectedIndex - 1).Cells(iCol).Style.BackColor
            GridPass.Rows(iSelectedIndex - 1).Cells(iCol).Value = GridPass.Rows(iSelectedIndex).Cells(iCol).Value
            GridPass.Rows(iSelectedIndex - 1).Cells(iCol).Style.BackColor = GridPass.Rows(iSelectedIndex).Cells(iCol).Style.BackColor
            GridPass.Rows(iSelectedIndex).Cells(iCol).Value = TempArray(iCol)
            GridPass.Rows(iSelectedIndex).Cells(iCol).Style.BackColor = TempColor(iCol)
        Next iCol

        iSelectedIndex = iSelectedIndex - 1
        GridPass.Rows(iSelectedIndex).Cells(0).Selected = True
    End Sub

    Private Sub cmdDown1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown1.Click
        If optBasic.Checked = True Then
            cmdDown(GridBasic1, f_iSelectedIndex1, 7)
            SortHeaderNo(GridBasic1)
        ElseIf optTimer1.Checked = True Then
            cmdDown(GridAdvTimer1, f_iSelectedIndex1, 16)
            SortHeaderNo(GridAdvTimer1)
        ElseIf optPulse1.Checked = True Then
            cmdDown(GridAdvPulse1, f_iSelectedIndex1, 8)
            SortHeaderNo(GridAdvPulse1)
        End If
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    Private Sub cmdDown2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown2.Click
        If optBasic.Checked = True Then
            cmdDown(GridBasic2, f_iSelectedIndex2, 7)
            SortHeaderNo(GridBasic2)
        ElseIf optTimer2.Checked = True Then
            cmdDown(GridAdvTimer2, f_iSelectedIndex2, 16)
            SortHeaderNo(GridAdvTimer2)
        ElseIf optPulse2.Checked = True Then
            cmdDown(GridAdvPulse2, f_iSelectedIndex2, 8)
            SortHeaderNo(GridAdvPulse2)
        End If
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' Mirror of cmdUp: swaps the selected row with the one below and increments the shared index.
    ''' It stops at row 19, the last of the 20 rows.
    ''' </summary>
    Private Sub cmdDown(ByRef GridPass As DataGridView, ByRef iSelectedIndex As Integer, ByVal iColCount As Integer)
        Dim TempArray(iColCount) As String
        Dim TempColor(iColCount) As Color
        Dim iCol As Integer

        If iSelectedIndex = 19 Then Exit Sub

        For iCol = 0 To iColCount
            TempArray(iCol) = GridPass.Rows(iSelectedIndex + 1).Cells(iCol).Value
            TempColor(iCol) = GridPass.Rows(iSelectedIndex + 1).Cells(iCol).Style.BackColor
            GridPass.Rows(iSelectedIndex + 1).Cells(iCol).Value = GridPass.Rows(iSelectedIndex).Cells(iCol).Value
            GridPass.Rows(iSelectedIndex + 1).Cells(iCol).Style.BackColor = GridPass.Rows(iSelectedIndex).Cells(iCol).Style.BackColor
            GridPass.Rows(iSelectedIndex).Cells(iCol).Value = TempArray(iCol)
            GridPass.Rows(iSelectedIndex).Cells(iCol).Style.BackColor = TempColor(iCol)
        Next iCol

        iSelectedIndex = iSelectedIndex + 1
        GridPass.Rows(iSelectedIndex).Cells(0).Selected = True
    End Sub

    ''' <summary>
    ''' CurrentRow is the row of the clicked cell. Its index becomes the target for output 1's up
    ''' and down buttons and for the double-click editor.
    ''' </summary>
    Private Sub GridBasic1_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridBasic1.CellClick
        f_iSelectedIndex1 = GridBasic1.CurrentRow.Index
    End Sub

    Private Sub GridBasic2_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridBasic2.CellClick
        f_iSelectedIndex2 = GridBasic2.CurrentRow.Index
    End Sub

    Private Sub GridAdvTimer1_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAdvTimer1.CellClick
        f_iSelectedIndex1 = GridAdvTimer1.CurrentRow.Index
    End Sub

    Private Sub GridAdvTimer2_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAdvTimer2.CellClick
        f_iSelectedIndex2 = GridAdvTimer2.CurrentRow.Index
    End Sub

    Private Sub GridAdvPulse1_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAdvPulse1.CellClick
        f_iSelectedIndex1 = GridAdvPulse1.CurrentRow.Index
    End Sub

    Private Sub GridAdvPulse2_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAdvPulse2.CellClick
        f_iSelectedIndex2 = GridAdvPulse2.CurrentRow.Index
    End Sub
    ''' <summary>
    ''' Passes output 1's shared row index and text boxes, so the row edited is the one recorded by
    ''' CellClick.
    ''' </summary>
    Private Sub GridBasic1_CellDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridBasic1.CellDoubleClick
        GridBasicCellDoubleClick(GridBasic1, f_iSelectedIndex1, txtTimer1, txtCycle1)
    End Sub

    Private Sub GridBasic2_CellDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridBasic2.CellDoubleClick
        GridBasicCellDoubleClick(GridBasic2, f_iSelectedIndex2, txtTimer2, txtCycle2)
    End Sub

    Private Sub GridAdvTimer1_CellDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAdvTimer1.CellDoubleClick
        GridAdvTimerCellDoubleClick(GridAdvTimer1, f_iSelectedIndex1, txtTimer1, txtCycle1)
    End Sub

    Private Sub GridAdvTimer2_CellDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAdvTimer2.CellDoubleClick
        GridAdvTimerCellDoubleClick(GridAdvTimer2, f_iSelectedIndex2, txtTimer2, txtCycle2)
    End Sub

    ''' <summary>
    ''' The pulse edit routine receives only the timer text box, not the cycle one.
    ''' </summary>
    Private Sub GridAdvPulse1_CellDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAdvPulse1.CellDoubleClick
        GridAdvPulseCellDoubleClick(GridAdvPulse1, f_iSelectedIndex1, txtTimer1)
    End Sub

    Private Sub GridAdvPulse2_CellDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAdvPulse2.CellDoubleClick
        GridAdvPulseCellDoubleClick(GridAdvPulse2, f_iSelectedIndex2, txtTimer2)
    End Sub

    ''' <summary>
    ''' Gathers every row's intervals into arrTimeInterval and loads the selected row into the
    ''' public fields, with f_sEditAction naming its type. It then shows frmSettingBasic modally
    ''' and, unless f_flgCancel is set, writes the result back through SetBasicGrid and marks the
    ''' title. iSelectedIndex is passed by value here, so this routine never moves the selection.
    ''' </summary>
    Private Sub GridBasicCellDoubleClick(ByRef GridPass As DataGridView, ByVal iSelectedIndex As Integer, ByRef txtTimer As TextBox, ByRef txtCycle As TextBox)
        Dim arrStr() As String
        Dim i As Integer

        ' ReDim without Preserve creates 20 fresh entries on every call. Rows that are neither
        ' Timer nor Cycle therefore keep empty default entries.
        ReDim arrTimeInterval(19)

        For i = 0 To 19
            ' Timer rows hold their on and off times in columns 2 and 3 as hour:minute text, so
            ' "08:30" gives "08" and "30". The text must contain a colon, because the part after
            ' it is read as arrStr(1).
            If GridPass.Rows(i).Cells(1).Value = "Timer" Then
                arrStr = Split(GridPass.Rows(i).Cells(2).Value, ":")
                arrTimeInterval(i).sHourFrom = arrStr(0)
                arrTimeInterval(i).sMinFrom = arrStr(1)
                arrStr = Split(GridPass.Rows(i).Cells(3).Value, ":")
                arrTimeInterval(i).sHourTo = arrStr(0)
                arrTimeInterval(i).sMinTo = arrStr(1)
            ElseIf GridPass.Rows(i).Cells(1).Value = "Cycle" Then
                arrStr = Split(GridPass.Rows(i).Cells(4).Value, ":")
                arrTimeInterval(i).sHourFrom = arrStr(0)
                arrTimeInterval(i).sMinFrom = arrStr(1)

                arrStr = Split(GridPass.Rows(i).Cells(5).Value, ":")
                arrTimeInterval(i).sHourTo = arrStr(0)
                arrTimeInterval(i).sMinTo = arrStr(1)

                arrStr = Split(GridPass.Rows(i).Cells(6).Value, ":")
                arrTimeInterval(i).sDurationHourOn = arrStr(0)
                arrTimeInterval(i).sDurationMinOn = arrStr(1)

                arrStr = Split(GridPass.Rows(i).Cells(7).Value, ":")
                arrTimeInterval(i).sDurationHourOff = arrStr(0)
                arrTimeInterval(i).sDurationMinOff = arrStr(1)
            End If
        Next i

        ' The selected row decides what the dialog gets. An empty type starts a new entry with
        ' every field cleared. A type that is none of the three leaves the fields and
        ' f_sEditAction as they were after the last edit.
        If GridPass.Rows(iSelectedIndex).Cells(1).Value = "" Then
            f_sHourOn = ""
            f_sMinOn = ""
            f_sHourOff = ""
            f_sMinOff = ""
            f_sHourStart = ""
            f_sMinStart = ""
            f_sHourStop = ""
            f_sMinStop = ""
            f_sDurationHourOn = ""
            f_sDurationMinOn = ""
            f_sDurationHourOff = ""
            f_sDurationMinOff = ""
            f_sEditAction = "New"
        ElseIf GridPass.Rows(iSelectedIndex).Cells(1).Value = "Timer" Then
            arrStr = Split(GridPass.Rows(iSelectedIndex).Cells(2).Value, ":")
            f_sHourOn = arrStr(0)
            f_sMinOn = arrStr(1)

            arrStr = Split(GridPass.Rows(iSelectedIndex).Cells(3).Value, ":")
            f_sHourOff = arrStr(0)
            f_sMinOff = arrStr(1)

            f_sHourStart = ""
            f_sMinStart = ""
            f_sHourStop = ""
            f_sMinStop = ""
            f_sDurationHourOn = ""
            f_sDurationMinOn = ""
            f_sDurationHourOff = ""
            f_sDurationMinOff = ""

            f_sEditAction = "Timer"
        ElseIf GridPass.Rows(iSelectedIndex).Cells(1).Value = "Cycle" Then
            f_sHourOn = ""
            f_sMinOn = ""
            f_sHourOff = ""
            f_sMinOff = ""
            arrStr = Split(GridPass.Rows(iSelectedIndex).Cells(4).Value, ":")
            f_sHourStart = arrStr(0)
            f_sMinStart = arrStr(1)

            arrStr = Split(GridPass.Rows(iSelectedIndex).Cells(5).Value, ":")
            f_sHourStop = arrStr(0)
            f_sMinStop = arrStr(1)

            arrStr = Split(GridPass.Rows(iSelectedIndex).Cells(6).Value, ":")
            f_sDurationHourOn = arrStr(0)
            f_sDurationMinOn = arrStr(1)

            arrStr = Split(GridPass.Rows(iSelectedIndex).Cells(7).Value, ":")
            f_sDurationHourOff = arrStr(0)
            f_sDurationMinOff = arrStr(1)

            f_sEditAction = "Cycle"
        End If
        ' The dialog is given the active tab's name before it is shown. ShowDialog blocks until
        ' the dialog closes, so f_flgCancel is read only afterwards.
        frmSettingBasic.f_sPageName = SSTab.SelectedTab.Name
        frmSettingBasic.ShowDialog()


        If f_flgCancel = True Then Exit Sub

        ' SetBasicGrid receives the edited row index and the output's timer and cycle text boxes.
        SetBasicGrid(GridPass, iSelectedIndex, txtTimer, txtCycle)
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

End Class
