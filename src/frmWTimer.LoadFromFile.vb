' Parses a timer settings file that has already been split into lines, checks every line and then
' fills the form in one of two layouts. LoadFromFileBasic reads the basic layout: comma-separated
' rows for two schedule grids and three sets of day checkboxes. LoadFromFileAdvanced reads the
' advanced layout, where a mode line for each output chooses a timer grid or a pulse grid. Both
' store each parsed line in the shared arrFileRows array while validating and read those columns
' back when filling, so validation has to run first. Both return False at the first bad line, and
' arrFileRows then keeps the lines already split.
Imports System.Data.OleDb
Imports System.Math
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Windows.Forms.Form
Imports System.Windows.Forms.Control
Imports System.Management
Partial Public Class frmWTimer
    Inherits System.Windows.Forms.Form

#Region "    LoadFromFileBasic"
    Private Function LoadFromFileBasic(ByRef arrRow() As String) As Boolean
        Dim k As Integer
        Dim i As Integer
        Dim j As Integer
        Dim color_back As Color
        ' Holds the eight values of one grid row before they are written; index 0 is the row
        ' number.
        Dim Cells(7) As String
        Dim gridCh2 As DataGridView
        Dim gridCh1 As DataGridView

        arrFileRows(1).sCol = Split(arrRow(1), " ")
        If arrFileRows(1).sCol(0) <> "KeyProtection" Then
            Return False
        End If
        If arrFileRows(1).sCol(1) <> "On" And arrFileRows(1).sCol(1) <> "Off" Then
            Return False
        End If
        arrFileRows(2).sCol = Split(arrRow(2), " ")
        If arrFileRows(2).sCol(0) <> "ManualControl1" Then
            Return False
        End If
        ' ManualControl accepts one of three words, which become codes 0-2 further down.
        If arrFileRows(2).sCol(1) <> "Auto" And arrFileRows(2).sCol(1) <> "On" And arrFileRows(2).sCol(1) <> "Off" Then
            Return False
        End If
        arrFileRows(3).sCol = Split(arrRow(3), " ")
        If arrFileRows(3).sCol(0) <> "ManualControl2" Then
            Return False
        End If
        If arrFileRows(3).sCol(1) <> "Auto" And arrFileRows(3).sCol(1) <> "On" And arrFileRows(3).sCol(1) <> "Off" Then
            Return False
        End If
        arrFileRows(4).sCol = Split(arrRow(4), " ")
        If arrFileRows(4).sCol(0) <> "HourFormat" Then
            Return False
        End If
        If arrFileRows(4).sCol(1) <> "12" And arrFileRows(4).sCol(1) <> "24" Then
            Return False
        End If
        arrFileRows(5).sCol = Split(arrRow(5), " ")
        If arrFileRows(5).sCol(0) <> "DST" Then
            Return False
        End If
        If arrFileRows(5).sCol(1) <> "On" And arrFileRows(5).sCol(1) <> "Off" Then
            Return False
        End If
        arrFileRows(6).sCol = Split(arrRow(6), " ")
        If arrFileRows(6).sCol(0) <> "Switch" Then
            Return False
        End If
        If arrFileRows(6).sCol(1) <> "1" And arrFileRows(6).sCol(1) <> "2" Then
            Return False
        End If
        If arrRow(7) <> "None" And arrRow(7) <> "Sun" Then
            Return False
        End If
        If arrRow(8) <> "None" And arrRow(8) <> "Mon" Then
            Return False
        End If
        If arrRow(9) <> "None" And arrRow(9) <> "Tue" Then
            Return False
        End If
        If arrRow(10) <> "None" And arrRow(10) <> "Wed" Then
            Return False
        End If
        If arrRow(11) <> "None" And arrRow(11) <> "Thu" Then
            Return False
        End If
        If arrRow(12) <> "None" And arrRow(12) <> "Fri" Then
            Return False
        End If
        If arrRow(13) <> "None" And arrRow(13) <> "Sat" Then
            Return False
        End If
        If arrRow(14) <> "None" And arrRow(14) <> "Sun" Then
            Return False
        End If
        If arrRow(15) <> "None" And arrRow(15) <> "Mon" Then
            Return False
        End If
        If arrRow(16) <> "None" And arrRow(16) <> "Tue" Then
            Return False
        End If
        If arrRow(17) <> "None" And arrRow(17) <> "Wed" Then
            Return False
        End If
        If arrRow(18) <> "None" And arrRow(18) <> "Thu" Then
            Return False
        End If
        If arrRow(19) <> "None" And arrRow(19) <> "Fri" Then
            Return False
        End If
        If arrRow(20) <> "None" And arrRow(20) <> "Sat" Then
            Return False
        End If
        k = 0
        For i = 21 To 40
            arrFileRows(i).sCol = Split(arrRow(i), ",")
            k = k + 1
            ' IsNumeric is tested first, so the next comparison never meets non-numeric text; VB
            ' compares that text with the Integer k as a number.
            If IsNumeric(arrFileRows(i).sCol(0)) = False Then
                Return False
            ElseIf arrFileRows(i).sCol(0) <> k Then
                Return False
            ElseIf UBound(arrFileRows(i).sCol) < 7 Then
                Return False
            ElseIf arrFileRows(i).sCol(1) = "Timer" Then
                If VerifyTime(arrFileRows(i).sCol(2), 23, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(3), 23, 59) = False Then
                    Return False
                End If
            ElseIf arrFileRows(i).sCol(1) = "Cycle" Then
                If VerifyTime(arrFileRows(i).sCol(4), 23, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(5), 23, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(6), 11, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(7), 11, 59) = False Then
                    Return False
                End If
            ElseIf arrFileRows(i).sCol(1) <> "" Then
                Return False
            End If
        Next i
        If arrRow(41) <> "None" And arrRow(41) <> "Sun" Then
            Return False
        End If
        If arrRow(42) <> "None" And arrRow(42) <> "Mon" Then
            Return False
        End If
        If arrRow(43) <> "None" And arrRow(43) <> "Tue" Then
            Return False
        End If
        If arrRow(44) <> "None" And arrRow(44) <> "Wed" Then
            Return False
        End If
        If arrRow(45) <> "None" And arrRow(45) <> "Thu" Then
            Return False
        End If
        If arrRow(46) <> "None" And arrRow(46) <> "Fri" Then
            Return False
        End If
        If arrRow(47) <> "None" And arrRow(47) <> "Sat" Then
            Return False
        End If
        k = 0
        For i = 48 To 67
            arrFileRows(i).sCol = Split(arrRow(i), ",")
            k = k + 1
            If IsNumeric(arrFileRows(i).sCol(0)) = False Then
                Return False
            ElseIf arrFileRows(i).sCol(0) <> k Then
                Return False
            ElseIf UBound(arrFileRows(i).sCol) < 7 Then
                Return False
            ElseIf arrFileRows(i).sCol(1) = "Timer" Then
                If VerifyTime(arrFileRows(i).sCol(2), 23, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(3), 23, 59) = False Then
                    Return False
                End If
            ElseIf arrFileRows(i).sCol(1) = "Cycle" Then
                If VerifyTime(arrFileRows(i).sCol(4), 23, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(5), 23, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(6), 11, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(7), 11, 59) = False Then
                    Return False
                End If
            ElseIf arrFileRows(i).sCol(1) <> "" Then
                Return False
            End If
        Next i
        ' Reached only when every line is valid; the basic controls are positioned and made
        ' visible before any value is put into them.
        SetPositionBasic()
        SetVisibleEasy(True)
        ' These four groups are disabled in basic mode, but the values read from the file are
        ' still written into their controls below.
        Me.grpDisplayMode.Enabled = False
        Me.grpDST.Enabled = False
        Me.grpSwitch.Enabled = False
        Me.grpHolidays.Enabled = False
        ' The title joins the mode name with m_sTmrFName, which this function does not set.
        m_sFormTitle = "Basic Mode" & " - "
        Me.Text = m_sFormTitle & m_sTmrFName
        f_iSelectedIndex1 = 0
        f_iSelectedIndex1 = 0
        ' Puts the selection on the first cell of each grid.
        Me.GridBasic1.Rows(0).Cells(0).Selected = True
        Me.GridBasic2.Rows(0).Cells(0).Selected = True
        optBasic.Checked = True
        If arrFileRows(1).sCol(1) = "On" Then
            Me.optProtectionOn.Checked = True
        ElseIf arrFileRows(1).sCol(1) = "Off" Then
            Me.optProtectionOff.Checked = True
        End If
        ' Auto, Off and On become codes 0, 1 and 2, the same codes the advanced loader gives these
        ' three words; validation ensures that one case always matches.
        Select Case arrFileRows(2).sCol(1)
            Case "Auto"
                Me.m_iManualControlBasic1 = 0
            Case "Off"
                Me.m_iManualControlBasic1 = 1
            Case "On"
                Me.m_iManualControlBasic1 = 2
        End Select
        Select Case arrFileRows(3).sCol(1)
            Case "Auto"
                Me.m_iManualControlBasic2 = 0
            Case "Off"
                Me.m_iManualControlBasic2 = 1
            Case "On"
                Me.m_iManualControlBasic2 = 2
        End Select
        ' g_flgRedo is True only during the SetCboManualControl(1) call and is lowered straight
        ' after it.
        g_flgRedo = True
        SetCboManualControl(1)
        g_flgRedo = False
        ' Validation has limited each of these values to the two words tested, so exactly one
        ' option button of each pair is checked.
        If arrFileRows(4).sCol(1) = "12" Then
            Me.opt12hr.Checked = True
        ElseIf arrFileRows(4).sCol(1) = "24" Then
            Me.opt24hr.Checked = True
        End If
        If arrFileRows(5).sCol(1) = "On" Then
            optDSTOn.Checked = True
        ElseIf arrFileRows(5).sCol(1) = "Off" Then
            optDSTOff.Checked = True
        End If
        If arrFileRows(6).sCol(1) = "1" Then
            Me.optSwitch1.Checked = True
        ElseIf arrFileRows(6).sCol(1) = "2" Then
            Me.optSwitch2.Checked = True
        End If
        ' A checkbox is checked only for the exact day name, and "None" clears it, so every
        ' checkbox is overwritten and no earlier state remains.
        If arrRow(7) = "Sun" Then
            Me.chkSun.Checked = True
        Else
            Me.chkSun.Checked = False
        End If
        If arrRow(8) = "Mon" Then
            Me.chkMon.Checked = True
        Else
            Me.chkMon.Checked = False
        End If
        If arrRow(9) = "Tue" Then
            Me.chkTue.Checked = True
        Else
            Me.chkTue.Checked = False
        End If
        If arrRow(10) = "Wed" Then
            Me.chkWed.Checked = True
        Else
            Me.chkWed.Checked = False
        End If
        If arrRow(11) = "Thu" Then
            Me.chkThu.Checked = True
        Else
            Me.chkThu.Checked = False
        End If
        If arrRow(12) = "Fri" Then
            Me.chkFri.Checked = True
        Else
            Me.chkFri.Checked = False
        End If
        If arrRow(13) = "Sat" Then
            Me.chkSat.Checked = True
        Else
            Me.chkSat.Checked = False
        End If
        If arrRow(14) = "Sun" Then
            Me.chkSun1.Checked = True
        Else
            Me.chkSun1.Checked = False
        End If
        If arrRow(15) = "Mon" Then
            Me.chkMon1.Checked = True
        Else
            Me.chkMon1.Checked = False
        End If
        If arrRow(16) = "Tue" Then
            Me.chkTue1.Checked = True
        Else
            Me.chkTue1.Checked = False
        End If
        If arrRow(17) = "Wed" Then
            Me.chkWed1.Checked = True
        Else
            Me.chkWed1.Checked = False
        End If
        If arrRow(18) = "Thu" Then
            Me.chkThu1.Checked = True
        Else
            Me.chkThu1.Checked = False
        End If
        If arrRow(19) = "Fri" Then
            Me.chkFri1.Checked = True
        Else
            Me.chkFri1.Checked = False
        End If
        If arrRow(20) = "Sat" Then
            Me.chkSat1.Checked = True
        Else
            Me.chkSat1.Checked = False
        End If
        ' j = 21 gives row number 1 in cell 0 and grid row index 0, and j = 40 gives number 20 at
        ' index 19.
        For j = 21 To 40
            Cells(0) = j - 20
            ' Cells is cleared for each row, so a row with an empty type shows only its number and
            ' keeps no values from the row before.
            For i = 1 To 7
                Cells(i) = ""
            Next i
            If arrFileRows(j).sCol(1) = "Timer" Then
                Cells(1) = "Timer"
                Cells(2) = arrFileRows(j).sCol(2)
                Cells(3) = arrFileRows(j).sCol(3)
                Cells(4) = ""
                Cells(5) = ""
                Cells(6) = ""
                Cells(7) = ""
                ' Timer rows take txtTimer1's BackColor, so the grid matches that box; Cycle rows
                ' take txtCycle1's colour and unused rows are white.
                color_back = txtTimer1.BackColor
            ElseIf arrFileRows(j).sCol(1) = "Cycle" Then
                Cells(1) = "Cycle"
                Cells(2) = ""
                Cells(3) = ""
                Cells(4) = arrFileRows(j).sCol(4)
                Cells(5) = arrFileRows(j).sCol(5)
                Cells(6) = arrFileRows(j).sCol(6)
                Cells(7) = arrFileRows(j).sCol(7)
                color_back = txtCycle1.BackColor
            Else
                color_back = Color.White
            End If
            ' All eight cells of the row, the number included, get the same colour; GridBasic1
            ' must have at least 20 rows and 8 columns.
            For i = 0 To 7
                gridCh1 = Me.GridBasic1
                gridCh1.Rows(j - 21).Cells(i).Style.BackColor = color_back
                gridCh1.Rows(j - 21).Cells(i).Value = Cells(i)
            Next i
        Next j
        If arrRow(41) = "Sun" Then
            Me.chkSun2.Checked = True
        Else
            Me.chkSun2.Checked = False
        End If
        If arrRow(42) = "Mon" Then
            Me.chkMon2.Checked = True
        Else
            Me.chkMon2.Checked = False
        End If
        If arrRow(43) = "Tue" Then
            Me.chkTue2.Checked = True
        Else
            Me.chkTue2.Checked = False
        End If
        If arrRow(44) = "Wed" Then
            Me.chkWed2.Checked = True
        Else
            Me.chkWed2.Checked = False
        End If
        If arrRow(45) = "Thu" Then
            Me.chkThu2.Checked = True
        Else
            Me.chkThu2.Checked = False
        End If
        If arrRow(46) = "Fri" Then
            Me.chkFri2.Checked = True
        Else
            Me.chkFri2.Checked = False
        End If
        If arrRow(47) = "Sat" Then
            Me.chkSat2.Checked = True
        Else
            Me.chkSat2.Checked = False
        End If
        For j = 48 To 67
            Cells(0) = j - 47
            For i = 1 To 7
                Cells(i) = ""
            Next i
            If arrFileRows(j).sCol(1) = "Timer" Then
                Cells(1) = "Timer"
                Cells(2) = arrFileRows(j).sCol(2)
                Cells(3) = arrFileRows(j).sCol(3)
                Cells(4) = ""
                Cells(5) = ""
                Cells(6) = ""
                Cells(7) = ""
                color_back = txtTimer2.BackColor
            ElseIf arrFileRows(j).sCol(1) = "Cycle" Then
                Cells(1) = "Cycle"
                Cells(2) = ""
                Cells(3) = ""
                Cells(4) = arrFileRows(j).sCol(4)
                Cells(5) = arrFileRows(j).sCol(5)
                Cells(6) = arrFileRows(j).sCol(6)
                Cells(7) = arrFileRows(j).sCol(7)
                color_back = txtCycle2.BackColor
            Else
                color_back = Color.White
            End If
            For i = 0 To 7
                gridCh2 = Me.GridBasic2
                gridCh2.Rows(j - 48).Cells(i).Style.BackColor = color_back
                gridCh2.Rows(j - 48).Cells(i).Value = Cells(i)
            Next i
        Next j
        ' Records that the form now holds a basic-mode schedule.
        m_flgOptAdvanced = False
        Return True
    End Function

#End Region

#Region "    LoadFromFileAdvanced"
    ''' <summary>
    ''' The advanced-mode twin of LoadFromFileBasic, for the layout SaveAdvanced writes: 6 setting
    ''' lines, 7 holiday lines, then per output a mode line ("Timer", or "Pulse Minute n" / "Pulse
    ''' Second n") and 20 rows (lines 14-34 and 35-55). All lines are checked before any control
    ''' changes, so a bad file returns False and leaves the form as it was.
    ''' </summary>
    Private Function LoadFromFileAdvanced(ByRef arrRow() As String) As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim iCols As Integer
        Dim iRowSt As Integer
        Dim sDays() As String = {"Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat"}
        ' Only words in this array pass validation, because Array.IndexOf returns -1 for any other
        ' word.
        Dim sManual() As String = {"Auto", "Off", "On", "Off_Return", "On_Return"}
        ' Only the first set of day checkboxes is used here; this function does not touch the
        ' chkSun1 or chkSun2 sets.
        Dim chkHolidays() As CheckBox = {chkSun, chkMon, chkTue, chkWed, chkThu, chkFri, chkSat}
        ' Each pair is indexed by k, 0 for output 1 and 1 for output 2, so one loop body handles
        ' both outputs.
        Dim optTimer() As RadioButton = {optTimer1, optTimer2}
        Dim optPulse() As RadioButton = {optPulse1, optPulse2}
        Dim optMinute() As RadioButton = {optMinute1, optMinute2}
        Dim optSecond() As RadioButton = {optSecond1, optSecond2}
        Dim lblUnit() As Label = {lblUnit1, lblUnit2}
        Dim txtPulseWidth() As TextBox = {txtPulseWidth1, txtPulseWidth2}
        Dim txtTimer() As TextBox = {txtTimer1, txtTimer2}
        Dim txtCycle() As TextBox = {txtCycle1, txtCycle2}
        Dim GridTimer() As DataGridView = {GridAdvTimer1, GridAdvTimer2}
        Dim GridPulse() As DataGridView = {GridAdvPulse1, GridAdvPulse2}
        Dim g As DataGridView
        Dim color_back As Color

        arrFileRows(1).sCol = Split(arrRow(1), " ")
        If arrFileRows(1).sCol(0) <> "KeyProtection" Then
            Return False
        End If
        If arrFileRows(1).sCol(1) <> "On" And arrFileRows(1).sCol(1) <> "Off" Then
            Return False
        End If
        arrFileRows(2).sCol = Split(arrRow(2), " ")
        If arrFileRows(2).sCol(0) <> "ManualControl1" Then
            Return False
        End If
        ' All five manual words are accepted here, against three in the basic layout.
        If Array.IndexOf(sManual, arrFileRows(2).sCol(1)) < 0 Then
            Return False
        End If
        arrFileRows(3).sCol = Split(arrRow(3), " ")
        If arrFileRows(3).sCol(0) <> "ManualControl2" Then
            Return False
        End If
        If Array.IndexOf(sManual, arrFileRows(3).sCol(1)) < 0 Then
            Return False
        End If
        arrFileRows(4).sCol = Split(arrRow(4), " ")
        If arrFileRows(4).sCol(0) <> "HourFormat" Then
            Return False
        End If
        If arrFileRows(4).sCol(1) <> "12" And arrFileRows(4).sCol(1) <> "24" Then
            Return False
        End If
        arrFileRows(5).sCol = Split(arrRow(5), " ")
        If arrFileRows(5).sCol(0) <> "DST" Then
            Return False
        End If
        If arrFileRows(5).sCol(1) <> "On" And arrFileRows(5).sCol(1) <> "Off" Then
            Return False
        End If
        arrFileRows(6).sCol = Split(arrRow(6), " ")
        If arrFileRows(6).sCol(0) <> "Switch" Then
            Return False
        End If
        If arrFileRows(6).sCol(1) <> "1" And arrFileRows(6).sCol(1) <> "2" Then
            Return False
        End If
        For i = 0 To 6
            If arrRow(7 + i) <> "None" And arrRow(7 + i) <> sDays(i) Then
                Return False
            End If
        Next i
        ' The mode line of output 1 is line 14 and that of output 2 is line 35; the 20 rows
        ' follow each one.
        For k = 0 To 1
            iRowSt = 14 + k * 21
            ' The mode line is split on spaces: "Pulse Minute 5" gives sCol = {"Pulse", "Minute",
            ' "5"}, so sCol(2) is the pulse width.
            arrFileRows(iRowSt).sCol = Split(arrRow(iRowSt), " ")
            If arrFileRows(iRowSt).sCol(0) = "Timer" Then
                ' VerifyLoadingTimer receives every line and the output number, 1 or 2; if it
                ' returns False, the whole file is rejected.
                If VerifyLoadingTimer(arrRow, k + 1) = False Then
                    Return False
                End If
            ElseIf arrFileRows(iRowSt).sCol(0) = "Pulse" Then
                ' A pulse mode line needs three words, so "Pulse Minute" alone is rejected before
                ' sCol(2) is read.
                If UBound(arrFileRows(iRowSt).sCol) < 2 Then
                    Return False
                End If
                If arrFileRows(iRowSt).sCol(1) <> "Minute" And arrFileRows(iRowSt).sCol(1) <> "Second" Then
                    Return False
                End If
                ' The width only has to be numeric; its text goes unchanged into txtPulseWidth
                ' below.
                If IsNumeric(arrFileRows(iRowSt).sCol(2)) = False Then
                    Return False
                End If
                If VerifyLoadingPulse(arrRow, k + 1) = False Then
                    Return False
                End If
            Else
                Return False
            End If
        Next k

        ' From here on the file is known to be valid, so the form is switched to advanced mode
        ' and filled.
        g_flgRedo = True
        optAdvance.Checked = True
        SetVisibleEasy(False)
        Me.grpDisplayMode.Enabled = True
        Me.grpDST.Enabled = True
        Me.grpSwitch.Enabled = True
        Me.grpHolidays.Enabled = True
        m_sFormTitle = "Advanced Mode" & " - "
        Me.Text = m_sFormTitle & m_sTmrFName
        f_iSelectedIndex1 = 0
        f_iSelectedIndex2 = 0
        ' The Else branches are enough because validation left only two possible values for each
        ' of these settings.
        If arrFileRows(1).sCol(1) = "On" Then
            Me.optProtectionOn.Checked = True
        Else
            Me.optProtectionOff.Checked = True
        End If
        ' The list position is the stored code: Auto 0, Off 1, On 2, Off_Return 3, On_Return 4.
        m_iManualControlAdv1 = Array.IndexOf(sManual, arrFileRows(2).sCol(1))
        m_iManualControlAdv2 = Array.IndexOf(sManual, arrFileRows(3).sCol(1))
        SetCboManualControl(2)
        If arrFileRows(4).sCol(1) = "12" Then
            Me.opt12hr.Checked = True
        Else
            Me.opt24hr.Checked = True
        End If
        If arrFileRows(5).sCol(1) = "On" Then
            optDSTOn.Checked = True
        Else
            optDSTOff.Checked = True
        End If
        If arrFileRows(6).sCol(1) = "1" Then
            Me.optSwitch1.Checked = True
        Else
            Me.optSwitch2.Checked = True
        End If
        For i = 0 To 6
            ' Checked is True only for the exact day name; "None" gives False.
            chkHolidays(i).Checked = (arrRow(7 + i) = sDays(i))
        Next i

        For k = 0 To 1
            iRowSt = 14 + k * 21
            ' The mode word stored in arrFileRows during validation picks the grid. iCols is the
            ' last cell index, so a timer row fills cells 0-16 and a pulse row fills cells 0-8.
            If arrFileRows(iRowSt).sCol(0) = "Timer" Then
                optTimer(k).Checked = True
                g = GridTimer(k)
                iCols = 16
                If k = 0 Then SetPositionAdvanceTimer1() Else SetPositionAdvanceTimer2()
            Else
                optPulse(k).Checked = True
                g = GridPulse(k)
                iCols = 8
                If arrFileRows(iRowSt).sCol(1) = "Minute" Then
                    optMinute(k).Checked = True
                    lblUnit(k).Text = "Minute"
                Else
                    optSecond(k).Checked = True
                    lblUnit(k).Text = "Second"
                End If
                ' The width is copied exactly as written, for example "5" from "Pulse Minute 5".
                txtPulseWidth(k).Text = arrFileRows(iRowSt).sCol(2)
                If k = 0 Then SetPositionAdvancePulse1() Else SetPositionAdvancePulse2()
            End If
            ' Cells 0, 1 and 9 hold the row number and the times; the others are day flags saved
            ' as 1 or 0. A filled row takes the legend colours, on side and off side.
            For j = 0 To 19
                ' Rows come from lines iRowSt + 1 to iRowSt + 20, for example 15-34 for output 1.
                ' This function does not split those lines itself, so their sCol must already be
                ' set, with at least iCols + 1 fields, when this loop runs.
                For i = 0 To iCols
                    If i = 0 Or i = 1 Or i = 9 Then
                        g.Rows(j).Cells(i).Value = arrFileRows(iRowSt + 1 + j).sCol(i)
                    Else
                        ' A flag cell is True only when the trimmed text is exactly "1": " 1"
                        ' gives True, while "0", "" or "yes" give False.
                        g.Rows(j).Cells(i).Value = (Trim(arrFileRows(iRowSt + 1 + j).sCol(i)) = "1")
                    End If
                    ' A row whose field 1 is empty is shown all white. In a pulse grid i stops at
                    ' 8, so every filled cell there takes the txtTimer colour.
                    If arrFileRows(iRowSt + 1 + j).sCol(1) = "" Then
                        color_back = Color.White
                    ElseIf i <= 8 Then
                        color_back = txtTimer(k).BackColor
                    Else
                        color_back = txtCycle(k).BackColor
                    End If
                    g.Rows(j).Cells(i).Style.BackColor = color_back
                Next i
            Next j
        Next k
        g_flgRedo = False
        ' Records that the form now holds an advanced-mode schedule.
        m_flgOptAdvanced = True
        Return True
    End Function

#End Region

End Class
