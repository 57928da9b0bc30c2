' Handles the timer form's option buttons, day check boxes, pulse-width boxes, manual-control
' combo boxes and tab strip, and fills rows of the advanced timer and pulse grids from the f_
' values. Switching between basic and advanced mode swaps which grid, day groups and output-mode
' groups are shown and rebuilds both manual-control lists. Basic mode disables the display-mode,
' DST, switch and holiday groups, and advanced mode enables them. Most handlers end by setting the
' caption to the mode title, the file name and a trailing asterisk. m_flgOptAdvanced and the four
' manual-control fields carry state between handlers, while g_flgRedo and m_isDownloading make the
' text-change and tab handlers skip their work. Option Strict Off lets Object cell values be
' compared with strings and passed to the format functions without casts.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmWTimer
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can attach to these toolbar buttons, this
    ''' label and these groups.
    ''' </summary>
    Friend WithEvents ToolbarInsert As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblUnit1 As System.Windows.Forms.Label
    Friend WithEvents grpDisplayMode As System.Windows.Forms.GroupBox
    Friend WithEvents grpHolidays As System.Windows.Forms.GroupBox
    Friend WithEvents grpSwitch As System.Windows.Forms.GroupBox
    Friend WithEvents grpDST As System.Windows.Forms.GroupBox
#End Region

#Region "Structure"
    ''' <summary>
    ''' Holds one row as an array of column strings; the array has no size here, so it must be
    ''' allocated with ReDim before any element is set.
    ''' </summary>
    Structure FileRows
        Dim sCol() As String
    End Structure
    ''' <summary>
    ''' Keeps a from/to time and an on/off duration as separate hour and minute strings; every part
    ''' is text, so it must be converted before any arithmetic.
    ''' </summary>
    Structure structInterval
        Dim sHourFrom As String
        Dim sMinFrom As String
        Dim sHourTo As String
        Dim sMinTo As String
        Dim sDurationHourOn As String
        Dim sDurationMinOn As String
        Dim sDurationHourOff As String
        Dim sDurationMinOff As String
    End Structure
#End Region

    ''' <summary>
    ''' True while the advanced layout is active; both mode handlers test it first, so a click on
    ''' the mode already shown does nothing.
    ''' </summary>
    Private m_flgOptAdvanced As Boolean
    ''' <summary>
    ''' Manual-control index of output 1 and output 2 in basic mode (0 Auto, 1 Off, 2 On), kept
    ''' apart from the advanced values so each mode restores its own choice.
    ''' </summary>
    Private m_iManualControlBasic1, m_iManualControlBasic2 As Integer
    ''' <summary>
    ''' Same for advanced mode, where indices 3 and 4 add Off_Return and On_Return.
    ''' </summary>
    Private m_iManualControlAdv1, m_iManualControlAdv2 As Integer

    ''' <summary>
    ''' Writes the on time, the off time and the fourteen day flags held in the f_ fields into one
    ''' row of an advanced timer grid. The on half (columns 0 to 8) takes the timer legend's colour
    ''' and the off half (columns 9 to 16) takes the cycle legend's colour. iSelectedIndex must be a
    ''' valid row index or the Rows indexer throws.
    ''' </summary>
    Private Sub SetAdvTimerGrid(ByRef GridPass As DataGridView, ByVal iSelectedIndex As Integer, ByRef txtTimer As TextBox, ByRef txtCycle As TextBox)
        Dim sTimer, sCycle As String
        sTimer = ""
        sCycle = ""

        ' Example in 12-hour mode: f_sHourOn "07", f_sMinOn "30" and f_sTailOn "PM" give "07:30
        ' PM", and 24-hour mode drops the tail. If neither option is checked, both strings stay
        ' empty and the row's time cells are blanked.
        If opt12hr.Checked = True Then
            sTimer = f_sHourOn & ":" & f_sMinOn & " " & f_sTailOn
            sCycle = f_sHourOff & ":" & f_sMinOff & " " & f_sTailOff
        ElseIf opt24hr.Checked = True Then
            sTimer = f_sHourOn & ":" & f_sMinOn
            sCycle = f_sHourOff & ":" & f_sMinOff
        End If

        With GridPass
            ' Column 0 only gets a colour here; SortHeaderNo writes the row numbers into it.
            .Rows(iSelectedIndex).Cells(0).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(1).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(1).Value = sTimer
            .Rows(iSelectedIndex).Cells(2).Style.BackColor = txtTimer.BackColor
            ' Columns 2 to 8 take the on-day flags from Sunday through Saturday in that order, and
            ' columns 10 to 16 repeat that order for the off days.
            .Rows(iSelectedIndex).Cells(2).Value = f_chkSunOn
            .Rows(iSelectedIndex).Cells(3).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(3).Value = f_chkMonOn
            .Rows(iSelectedIndex).Cells(4).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(4).Value = f_chkTueOn
            .Rows(iSelectedIndex).Cells(5).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(5).Value = f_chkWedOn
            .Rows(iSelectedIndex).Cells(6).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(6).Value = f_chkThuOn
            .Rows(iSelectedIndex).Cells(7).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(7).Value = f_chkFriOn
            .Rows(iSelectedIndex).Cells(8).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(8).Value = f_chkSatOn
            .Rows(iSelectedIndex).Cells(9).Style.BackColor = txtCycle.BackColor
            .Rows(iSelectedIndex).Cells(9).Value = sCycle
            .Rows(iSelectedIndex).Cells(10).Style.BackColor = txtCycle.BackColor
            .Rows(iSelectedIndex).Cells(10).Value = f_chkSunOff
            .Rows(iSelectedIndex).Cells(11).Style.BackColor = txtCycle.BackColor
            .Rows(iSelectedIndex).Cells(11).Value = f_chkMonOff
            .Rows(iSelectedIndex).Cells(12).Style.BackColor = txtCycle.BackColor
            .Rows(iSelectedIndex).Cells(12).Value = f_chkTueOff
            .Rows(iSelectedIndex).Cells(13).Style.BackColor = txtCycle.BackColor
            .Rows(iSelectedIndex).Cells(13).Value = f_chkWedOff
            .Rows(iSelectedIndex).Cells(14).Style.BackColor = txtCycle.BackColor
            .Rows(iSelectedIndex).Cells(14).Value = f_chkThuOff
            .Rows(iSelectedIndex).Cells(15).Style.BackColor = txtCycle.BackColor
            .Rows(iSelectedIndex).Cells(15).Value = f_chkFriOff
            .Rows(iSelectedIndex).Cells(16).Style.BackColor = txtCycle.BackColor
            .Rows(iSelectedIndex).Cells(16).Value = f_chkSatOff
        End With
    End Sub

    ''' <summary>
    ''' Pulse counterpart of SetAdvTimerGrid. A pulse row has only a start time and one set of day
    ''' flags, so it fills columns 0 to 8 and uses only the timer legend's colour. The same
    ''' 12/24-hour formatting and row-index rule apply.
    ''' </summary>
    Private Sub SetAdvPulseGrid(ByRef GridPass As DataGridView, ByVal iSelectedIndex As Integer, ByRef txtTimer As TextBox)
        Dim sTimer As String
        sTimer = ""

        If opt12hr.Checked = True Then
            sTimer = f_sHourOn & ":" & f_sMinOn & " " & f_sTailOn
        ElseIf opt24hr.Checked = True Then
            sTimer = f_sHourOn & ":" & f_sMinOn
        End If

        With GridPass
            .Rows(iSelectedIndex).Cells(0).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(1).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(1).Value = sTimer
            .Rows(iSelectedIndex).Cells(2).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(2).Value = f_chkSunOn
            .Rows(iSelectedIndex).Cells(3).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(3).Value = f_chkMonOn
            .Rows(iSelectedIndex).Cells(4).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(4).Value = f_chkTueOn
            .Rows(iSelectedIndex).Cells(5).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(5).Value = f_chkWedOn
            .Rows(iSelectedIndex).Cells(6).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(6).Value = f_chkThuOn
            .Rows(iSelectedIndex).Cells(7).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(7).Value = f_chkFriOn
            .Rows(iSelectedIndex).Cells(8).Style.BackColor = txtTimer.BackColor
            .Rows(iSelectedIndex).Cells(8).Value = f_chkSatOn
        End With
    End Sub

    ''' <summary>
    ''' Writes 1 to 20 into column 0 of the first 20 rows, so row index 0 gets 1 and row index 19
    ''' gets 20. The grid must have at least 20 rows or Rows(ii - 1) throws, and any rows past the
    ''' twentieth are left unnumbered.
    ''' </summary>
    Private Sub SortHeaderNo(ByRef GridPass As DataGridView)
        Dim ii As Int32
        For ii = 1 To 20
            GridPass.Rows(ii - 1).Cells(0).Value = ii
        Next ii
    End Sub

    ''' <summary>
    ''' Switches to basic mode only when the advanced layout is active. The layout is swapped first,
    ''' then the manual-control lists are rebuilt from the basic indices, and then the advanced-only
    ''' groups are disabled.
    ''' </summary>
    Private Sub optBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBasic.Click
        If m_flgOptAdvanced = False Then
            'Do nothing
        Else
            SetPositionBasic()
            SetVisibleEasy(True)
            ' Setting the combo boxes' Text here raises their TextChanged handlers, which store
            ' the resulting index under whichever mode option is then checked.
            SetCboManualControl(1)

            grpDisplayMode.Enabled = False
            grpDST.Enabled = False
            grpSwitch.Enabled = False
            grpHolidays.Enabled = False

            m_flgOptAdvanced = False

            m_sFormTitle = "Basic Mode - "
            Me.Text = m_sFormTitle & m_sTmrFName & "*"

            ' From here on, errors are ignored. CurrentRow is Nothing when a grid has no current
            ' row, and reading Index would then throw; instead, the stored index keeps its old
            ' value.
            On Error Resume Next

            f_iSelectedIndex1 = GridBasic1.CurrentRow.Index
            f_iSelectedIndex2 = GridBasic2.CurrentRow.Index
        End If
    End Sub

    ''' <summary>
    ''' Switches to advanced mode only when the flag is False and output 1's output-mode group is
    ''' hidden, which SetVisibleEasy(True) leaves it.
    ''' </summary>
    Private Sub optAdvance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAdvance.Click
        If m_flgOptAdvanced = True Then
            'here do nothing
        Else

            If grpOutputMode1.Visible = True Then
                'here do nothing
            Else
                SetVisibleEasy(False)
                SetCboManualControl(2)

                grpDisplayMode.Enabled = True
                grpDST.Enabled = True
                grpSwitch.Enabled = True
                grpHolidays.Enabled = True

                m_flgOptAdvanced = True

                m_sFormTitle = "Advanced Mode - "
                Me.Text = m_sFormTitle & m_sTmrFName & "*"

                ' From here on, errors are ignored so that a grid without a current row does not
                ' stop the remaining outputs from being laid out; this also covers the layout
                ' calls.
                On Error Resume Next

                ' For each output, the checked Timer or Pulse option picks which advanced grid is
                ' shown and whose current row becomes the selected index. Output 1 fills
                ' f_iSelectedIndex1 and output 2 fills f_iSelectedIndex2.
                If optTimer1.Checked = True Then Call SetPositionAdvanceTimer1()
                If optTimer1.Checked = True Then f_iSelectedIndex1 = GridAdvTimer1.CurrentRow.Index
                If optPulse1.Checked = True Then Call SetPositionAdvancePulse1()
                If optPulse1.Checked = True Then f_iSelectedIndex1 = GridAdvPulse1.CurrentRow.Index

                If optTimer2.Checked = True Then Call SetPositionAdvanceTimer2()
                If optTimer2.Checked = True Then f_iSelectedIndex2 = GridAdvTimer2.CurrentRow.Index
                If optPulse2.Checked = True Then Call SetPositionAdvancePulse2()
                If optPulse2.Checked = True Then f_iSelectedIndex2 = GridAdvPulse2.CurrentRow.Index
            End If
        End If
    End Sub


    ''' <summary>
    ''' Changing the protection option only appends the asterisk to the caption; no other state is
    ''' touched here.
    ''' </summary>
    Private Sub optProtectionOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optProtectionOn.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    Private Sub optProtectionOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optProtectionOff.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' Rebuilds both manual-control lists for a mode (1 for basic, 2 for advanced) and selects the
    ''' item that matches the stored index for that mode. The order of the items defines the index
    ''' mapping, so adding or reordering items changes what the stored integers mean. A stored value
    ''' outside the mapped range makes no Text assignment.
    ''' </summary>
    Private Sub SetCboManualControl(ByVal iType As Integer)
        'Reason:  Calling the procedure to enable the assignment of the manual control status

        cboManualControl1.Items.Clear()
        cboManualControl2.Items.Clear()

        cboManualControl1.Items.Add("Auto")
        cboManualControl1.Items.Add("Off")
        cboManualControl1.Items.Add("On")

        cboManualControl2.Items.Add("Auto")
        cboManualControl2.Items.Add("Off")
        cboManualControl2.Items.Add("On")

        If iType = 1 Then
            If m_iManualControlBasic1 = 0 Then
                cboManualControl1.Text = "Auto"
            ElseIf m_iManualControlBasic1 = 1 Then
                cboManualControl1.Text = "Off"
            ElseIf m_iManualControlBasic1 = 2 Then
                cboManualControl1.Text = "On"
            End If

            If m_iManualControlBasic2 = 0 Then
                cboManualControl2.Text = "Auto"
            ElseIf m_iManualControlBasic2 = 1 Then
                cboManualControl2.Text = "Off"
            ElseIf m_iManualControlBasic2 = 2 Then
                cboManualControl2.Text = "On"
            End If

        ElseIf iType = 2 Then
            ' Advanced mode appends two items after the basic three, so indices 0 to 2 mean the
            ' same thing in both modes.
            cboManualControl1.Items.Add("Off_Return")
            cboManualControl1.Items.Add("On_Return")

            cboManualControl2.Items.Add("Off_Return")
            cboManualControl2.Items.Add("On_Return")

            If m_iManualControlAdv1 = 0 Then
                cboManualControl1.Text = "Auto"
            ElseIf m_iManualControlAdv1 = 1 Then
                cboManualControl1.Text = "Off"
            ElseIf m_iManualControlAdv1 = 2 Then
                cboManualControl1.Text = "On"
            ElseIf m_iManualControlAdv1 = 3 Then
                cboManualControl1.Text = "Off_Return"
            ElseIf m_iManualControlAdv1 = 4 Then
                cboManualControl1.Text = "On_Return"
            End If

            If m_iManualControlAdv2 = 0 Then
                cboManualControl2.Text = "Auto"
            ElseIf m_iManualControlAdv2 = 1 Then
                cboManualControl2.Text = "Off"
            ElseIf m_iManualControlAdv2 = 2 Then
                cboManualControl2.Text = "On"
            ElseIf m_iManualControlAdv2 = 3 Then
                cboManualControl2.Text = "Off_Return"
            ElseIf m_iManualControlAdv2 = 4 Then
                cboManualControl2.Text = "On_Return"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Converts the times of the advanced grid chosen by each output's checked Timer or Pulse
    ''' option. Grids of an unchecked option are not converted here.
    ''' </summary>
    Private Sub opt12hr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt12hr.Click

        If optTimer1.Checked = True Then
            AdjustGridDisplayMode(GridAdvTimer1, "Timer")
        End If

        If optTimer2.Checked = True Then
            AdjustGridDisplayMode(GridAdvTimer2, "Timer")
        End If

        If optPulse1.Checked = True Then
            AdjustGridDisplayMode(GridAdvPulse1, "Pulse")
        End If

        If optPulse2.Checked = True Then
            AdjustGridDisplayMode(GridAdvPulse2, "Pulse")
        End If
    End Sub

    ''' <summary>
    ''' Makes the same selection as opt12hr_Click. AdjustGridDisplayMode reads which format option
    ''' is checked, so both handlers pass the same arguments.
    ''' </summary>
    Private Sub opt24hr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt24hr.Click
        If optTimer1.Checked = True Then
            AdjustGridDisplayMode(GridAdvTimer1, "Timer")
        End If

        If optTimer2.Checked = True Then
            AdjustGridDisplayMode(GridAdvTimer2, "Timer")
        End If

        If optPulse1.Checked = True Then
            AdjustGridDisplayMode(GridAdvPulse1, "Pulse")
        End If

        If optPulse2.Checked = True Then
            AdjustGridDisplayMode(GridAdvPulse2, "Pulse")
        End If
    End Sub

    ''' <summary>
    ''' The DST and switch options only append the asterisk to the caption.
    ''' </summary>
    Private Sub optDSTOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDSTOn.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    Private Sub optDSTOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDSTOff.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    Private Sub optSwitch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSwitch1.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    Private Sub optSwitch2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSwitch2.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' Rewrites rows 0 to 19 in the format of the checked 12/24-hour option by passing the time
    ''' strings through To12hrFormat or To24hrFormat. Column 1 holds the on time, and column 9, the
    ''' off time, is converted only when sType is exactly "Timer". A row whose column 1 is blank is
    ''' skipped whole, off time included. The grid must have at least 20 rows.
    ''' </summary>
    Private Sub AdjustGridDisplayMode(ByRef GridPass As DataGridView, ByVal sType As String)
        Dim i As Integer
        For i = 0 To 19
            If opt12hr.Checked = True Then
                ' With Option Strict Off, this compares the Object cell value with "" late-bound.
                If GridPass.Rows(i).Cells(1).Value <> "" Then
                    GridPass.Rows(i).Cells(1).Value = To12hrFormat(GridPass.Rows(i).Cells(1).Value)

                    If sType = "Timer" Then
                        GridPass.Rows(i).Cells(9).Value = To12hrFormat(GridPass.Rows(i).Cells(9).Value)
                    End If
                End If
            ElseIf opt24hr.Checked = True Then
                If GridPass.Rows(i).Cells(1).Value <> "" Then
                    GridPass.Rows(i).Cells(1).Value = To24hrFormat(GridPass.Rows(i).Cells(1).Value)

                    If sType = "Timer" Then
                        GridPass.Rows(i).Cells(9).Value = To24hrFormat(GridPass.Rows(i).Cells(9).Value)
                    End If
                End If
            End If
        Next i
        ' The caption is marked even when every row was blank and nothing changed.
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' Records the current row of output 1's timer grid, then shows that grid. With errors ignored,
    ''' a grid with no current row keeps the old index and the layout still switches.
    ''' </summary>
    Private Sub optTimer1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTimer1.Click

        On Error Resume Next

        f_iSelectedIndex1 = GridAdvTimer1.CurrentRow.Index
        Call SetPositionAdvanceTimer1()
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' Same as optTimer1_Click, for output 1's pulse grid.
    ''' </summary>
    Private Sub optPulse1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPulse1.Click

        On Error Resume Next

        f_iSelectedIndex1 = GridAdvPulse1.CurrentRow.Index
        Call SetPositionAdvancePulse1()
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' Same as optTimer1_Click, for output 2's timer grid and f_iSelectedIndex2.
    ''' </summary>
    Private Sub optTimer2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTimer2.Click

        On Error Resume Next

        f_iSelectedIndex2 = GridAdvTimer2.CurrentRow.Index
        Call SetPositionAdvanceTimer2()
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' Same as optTimer1_Click, for output 2's pulse grid and f_iSelectedIndex2.
    ''' </summary>
    Private Sub optPulse2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPulse2.Click

        On Error Resume Next

        f_iSelectedIndex2 = GridAdvPulse2.CurrentRow.Index
        Call SetPositionAdvancePulse2()
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' Seconds allow at most 59 while minutes allow 60, so a width of 60 kept from minute mode is
    ''' lowered to 59.
    ''' </summary>
    Private Sub optSecond1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSecond1.Click
        lblUnit1.Text = "Second"
        If txtPulseWidth1.Text = "60" Then
            txtPulseWidth1.Text = "59"
        End If
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' Minute mode allows up to 60, so the current width needs no change.
    ''' </summary>
    Private Sub optMinute1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMinute1.Click
        lblUnit1.Text = "Minute"
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub


    Private Sub optSecond2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSecond2.Click
        lblUnit2.Text = "Second"
        If txtPulseWidth2.Text = "60" Then
            txtPulseWidth2.Text = "59"
        End If
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    Private Sub optMinute2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMinute2.Click
        lblUnit2.Text = "Minute"
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub


    ''' <summary>
    ''' Caps the pulse width as it is typed: 59 in second mode and 60 in minute mode. Val reads the
    ''' leading number, so "75" gives 75, which exceeds 59; the text becomes "59" and a message
    ''' shows. That assignment re-enters this handler with 59, which passes. While g_flgRedo is set,
    ''' both the cap and the caption mark are skipped.
    ''' </summary>
    Private Sub txtPulseWidth1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPulseWidth1.TextChanged

        If g_flgRedo Then Exit Sub

        If optSecond1.Checked = True Then
            If Val(txtPulseWidth1.Text) > 59 Then
                txtPulseWidth1.Text = "59"
                MsgBox("The maximum value is 59." & VB.Space(6), MsgBoxStyle.Information, "ATC")
            End If

        ElseIf optMinute1.Checked = True Then
            If Val(txtPulseWidth1.Text) > 60 Then
                txtPulseWidth1.Text = "60"
                MsgBox("The maximum value is 60." & VB.Space(6), MsgBoxStyle.Information, "ATC")
            End If
        End If
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' Normalises the width when focus leaves. Val turns "007" into 7 and an empty box into 0, and
    ''' a 0 is raised to 1, so the box never keeps a zero or a blank. Each assignment raises
    ''' TextChanged, which applies the cap and marks the caption.
    ''' </summary>
    Private Sub txtPulseWidth1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPulseWidth1.Leave

        txtPulseWidth1.Text = Val(txtPulseWidth1.Text)
        If txtPulseWidth1.Text = 0 Then
            txtPulseWidth1.Text = 1
        End If
    End Sub

    ''' <summary>
    ''' Lets through only Backspace (code 8) and the digits 0 to 9 (codes 48 to 57). Any other key
    ''' is replaced by Chr(0), so it inserts nothing. Text that is pasted or set by code bypasses
    ''' this filter, and the other handlers read only its leading number through Val.
    ''' </summary>
    Private Sub txtPulseWidth1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPulseWidth1.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Output 2 copy of the output 1 width cap, with the same limits and the same g_flgRedo guard.
    ''' </summary>
    Private Sub txtPulseWidth2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPulseWidth2.TextChanged
        If g_flgRedo Then Exit Sub

        If optSecond2.Checked = True Then
            If Val(txtPulseWidth2.Text) > 59 Then
                txtPulseWidth2.Text = "59"
                MsgBox("The maximum value is 59." & VB.Space(6), MsgBoxStyle.Information, "ATC")
            End If
        ElseIf optMinute2.Checked = True Then
            If Val(txtPulseWidth2.Text) > 60 Then
                txtPulseWidth2.Text = "60"
                MsgBox("The maximum value is 60." & VB.Space(6), MsgBoxStyle.Information, "ATC")
            End If
        End If
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' Output 2 copy of the Leave normalisation, in which a blank or zero becomes 1.
    ''' </summary>
    Private Sub txtPulseWidth2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPulseWidth2.Leave
        txtPulseWidth2.Text = Val(txtPulseWidth2.Text)
        If txtPulseWidth2.Text = 0 Then
            txtPulseWidth2.Text = 1
        End If
    End Sub

    ''' <summary>
    ''' Same digit-and-Backspace filter as for output 1.
    ''' </summary>
    Private Sub txtPulseWidth2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPulseWidth2.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Insert and Delete are enabled only on the two output tabs and disabled on the main tab. Tab
    ''' pages with any other name leave the buttons as they were, and nothing changes while
    ''' m_isDownloading is set.
    ''' </summary>
    Private Sub SSTab_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTab.SelectedIndexChanged
        If m_isDownloading Then Exit Sub
        If (SSTab.TabPages(SSTab.SelectedIndex).Name = "TabPageMain") Then
            ToolbarInsert.Enabled = False
            ToolbarDelete.Enabled = False

        ElseIf (SSTab.TabPages(SSTab.SelectedIndex).Name = "TabPage1") OrElse (SSTab.TabPages(SSTab.SelectedIndex).Name = "TabPage2") Then
            ToolbarInsert.Enabled = True
            ToolbarDelete.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Every key is swallowed, so the manual control can only be changed by picking an item from
    ''' the list.
    ''' </summary>
    Private Sub cboManualControl1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboManualControl1.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Saves the picked index under the mode whose option is checked, keeping the basic and
    ''' advanced choices apart so SetCboManualControl can restore each. SelectedIndex is -1 when no
    ''' item is selected, and it is stored as it is.
    ''' </summary>
    Private Sub cboManualControl1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboManualControl1.TextChanged
        If g_flgRedo Then Exit Sub

        If optBasic.Checked Then
            m_iManualControlBasic1 = cboManualControl1.SelectedIndex
        ElseIf optAdvance.Checked Then
            m_iManualControlAdv1 = cboManualControl1.SelectedIndex
        End If
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    Private Sub cboManualControl2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboManualControl2.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Output 2 copy of the handler above.
    ''' </summary>
    Private Sub cboManualControl2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboManualControl2.TextChanged
        If g_flgRedo Then Exit Sub

        If optBasic.Checked Then
            m_iManualControlBasic2 = cboManualControl2.SelectedIndex
        ElseIf optAdvance.Checked Then
            m_iManualControlAdv2 = cboManualControl2.SelectedIndex
        End If
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' The day check boxes only mark the caption; their checked state is not copied anywhere here.
    ''' </summary>
    Private Sub chkSun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSun.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    Private Sub chkMon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMon.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    Private Sub chkTue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTue.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    Private Sub chkWed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWed.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    Private Sub chkThu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThu.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    Private Sub chkFri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFri.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    Private Sub chkSat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSat.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' Same for the second set of day boxes.
    ''' </summary>
    Private Sub chkSun1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSun1.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub


    Private Sub chkMon1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMon1.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub


    Private Sub chkTue1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTue1.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub


    Private Sub chkWed1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWed1.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub


    Private Sub chkThu1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThu1.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub


    Private Sub chkFri1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFri1.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub


    Private Sub chkSat1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSat1.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub


    ''' <summary>
    ''' Same for the third set of day boxes.
    ''' </summary>
    Private Sub chkSun2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSun2.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub


    Private Sub chkMon2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMon2.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub


    Private Sub chkTue2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTue2.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub


    Private Sub chkWed2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWed2.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub


    Private Sub chkThu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThu2.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub


    Private Sub chkFri2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFri2.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub


    Private Sub chkSat2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSat2.Click
        Me.Text = m_sFormTitle & m_sTmrFName & "*"
    End Sub

    ''' <summary>
    ''' Basic mode shows the basic grid of each output; the advanced grids and pulse widths hide.
    ''' </summary>
    Private Sub SetPositionBasic()
        ' All grids of both outputs share the same bounds, so whichever grid is made visible
        ' occupies the same place.
        GridBasic1.SetBounds(10, 60, 660, 420)
        GridBasic1.Visible = True
        GridAdvTimer1.Visible = False
        GridAdvPulse1.Visible = False
        grpPulseWidth1.Visible = False
        ' The cycle legend is shown again because the pulse layouts hide it.
        txtCycle1.Visible = True

        GridBasic2.SetBounds(10, 60, 660, 420)
        GridBasic2.Visible = True
        GridAdvTimer2.Visible = False
        GridAdvPulse2.Visible = False
        grpPulseWidth2.Visible = False
        txtCycle2.Visible = True
    End Sub

    ''' <summary>
    ''' True shows what only the basic (easy) mode uses, the days of each output; False shows the
    ''' output mode groups of the advanced mode instead. The legends name the row kinds.
    ''' </summary>
    Private Sub SetVisibleEasy(ByVal flgVisible As Boolean)
        grpDays1.Visible = flgVisible
        grpDays2.Visible = flgVisible
        grpOutputMode1.Visible = Not flgVisible
        grpOutputMode2.Visible = Not flgVisible
        If flgVisible Then
            txtTimer1.Text = "Timer" : txtCycle1.Text = "Cycle"
            txtTimer2.Text = "Timer" : txtCycle2.Text = "Cycle"
        Else
            txtTimer1.Text = "On" : txtCycle1.Text = "Off"
            txtTimer2.Text = "On" : txtCycle2.Text = "Off"
        End If
    End Sub

    ''' <summary>
    ''' Shows output 1's advanced timer grid in the shared bounds and hides the other two grids and
    ''' the pulse-width group. The off legend stays visible because timer rows have an off half.
    ''' </summary>
    Private Sub SetPositionAdvanceTimer1()
        GridAdvTimer1.SetBounds(10, 60, 660, 420)
        GridAdvTimer1.Visible = True
        GridBasic1.Visible = False
        GridAdvPulse1.Visible = False
        grpPulseWidth1.Visible = False
        txtCycle1.Visible = True
    End Sub

    ''' <summary>
    ''' Pulse layout for output 1, in which the pulse-width group appears together with the pulse
    ''' grid.
    ''' </summary>
    Private Sub SetPositionAdvancePulse1()
        GridAdvPulse1.SetBounds(10, 60, 660, 420)
        GridAdvPulse1.Visible = True
        GridBasic1.Visible = False
        GridAdvTimer1.Visible = False
        grpPulseWidth1.Visible = True
        ' A pulse row has only a start time, so there is no off colour to show.
        txtCycle1.Visible = False
    End Sub

    ''' <summary>
    ''' Output 2 counterpart of SetPositionAdvanceTimer1.
    ''' </summary>
    Private Sub SetPositionAdvanceTimer2()
        GridAdvTimer2.SetBounds(10, 60, 660, 420)
        GridAdvTimer2.Visible = True
        GridBasic2.Visible = False
        GridAdvPulse2.Visible = False
        grpPulseWidth2.Visible = False
        txtCycle2.Visible = True
    End Sub

    ''' <summary>
    ''' Output 2 counterpart of SetPositionAdvancePulse1, which hides the off legend in the same
    ''' way.
    ''' </summary>
    Private Sub SetPositionAdvancePulse2()
        GridAdvPulse2.SetBounds(10, 60, 660, 420)
        GridAdvPulse2.Visible = True
        GridBasic2.Visible = False
        GridAdvTimer2.Visible = False
        grpPulseWidth2.Visible = True
        txtCycle2.Visible = False
    End Sub

End Class
