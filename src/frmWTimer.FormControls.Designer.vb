''' <summary>
''' Designer part of frmWTimer: creates the controls the form's code declares and uses, and the
''' few containers that hold them (tool strip, status strip, group boxes). Positions that change
''' with the mode are set again by SetPositionBasic, SetVisibleEasy and the SetPositionAdvance*
''' routines.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWTimer
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolbarOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarSaveAs As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents grpProtection As System.Windows.Forms.GroupBox
    Friend WithEvents grpManualControl As System.Windows.Forms.GroupBox
    Friend WithEvents optSwitch2 As System.Windows.Forms.RadioButton
    Friend WithEvents grpDays1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpDays2 As System.Windows.Forms.GroupBox
    Friend WithEvents grpPulseWidth1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdUp1 As System.Windows.Forms.Button
    Friend WithEvents cmdDown1 As System.Windows.Forms.Button
    Friend WithEvents cmdUp2 As System.Windows.Forms.Button
    Friend WithEvents cmdDown2 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lblManualControl1 As New System.Windows.Forms.Label
        Dim lblManualControl2 As New System.Windows.Forms.Label
        Me.components = New System.ComponentModel.Container
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolbarOpen = New System.Windows.Forms.ToolStripButton
        Me.ToolbarSave = New System.Windows.Forms.ToolStripButton
        Me.ToolbarSaveAs = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolbarInsert = New System.Windows.Forms.ToolStripButton
        Me.ToolbarDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolbarDownload = New System.Windows.Forms.ToolStripButton
        Me.ToolbarExit = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SSTab = New System.Windows.Forms.TabControl
        Me.TabPageMain = New System.Windows.Forms.TabPage
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.optBasic = New System.Windows.Forms.RadioButton
        Me.optAdvance = New System.Windows.Forms.RadioButton
        Me.grpProtection = New System.Windows.Forms.GroupBox
        Me.optProtectionOn = New System.Windows.Forms.RadioButton
        Me.optProtectionOff = New System.Windows.Forms.RadioButton
        Me.grpManualControl = New System.Windows.Forms.GroupBox
        Me.cboManualControl1 = New System.Windows.Forms.ComboBox
        Me.cboManualControl2 = New System.Windows.Forms.ComboBox
        Me.grpDisplayMode = New System.Windows.Forms.GroupBox
        Me.opt12hr = New System.Windows.Forms.RadioButton
        Me.opt24hr = New System.Windows.Forms.RadioButton
        Me.grpDST = New System.Windows.Forms.GroupBox
        Me.optDSTOn = New System.Windows.Forms.RadioButton
        Me.optDSTOff = New System.Windows.Forms.RadioButton
        Me.grpSwitch = New System.Windows.Forms.GroupBox
        Me.optSwitch1 = New System.Windows.Forms.RadioButton
        Me.optSwitch2 = New System.Windows.Forms.RadioButton
        Me.grpHolidays = New System.Windows.Forms.GroupBox
        Me.chkSun = New System.Windows.Forms.CheckBox
        Me.chkMon = New System.Windows.Forms.CheckBox
        Me.chkTue = New System.Windows.Forms.CheckBox
        Me.chkWed = New System.Windows.Forms.CheckBox
        Me.chkThu = New System.Windows.Forms.CheckBox
        Me.chkFri = New System.Windows.Forms.CheckBox
        Me.chkSat = New System.Windows.Forms.CheckBox
        Me.grpDays1 = New System.Windows.Forms.GroupBox
        Me.chkSun1 = New System.Windows.Forms.CheckBox
        Me.chkMon1 = New System.Windows.Forms.CheckBox
        Me.chkTue1 = New System.Windows.Forms.CheckBox
        Me.chkWed1 = New System.Windows.Forms.CheckBox
        Me.chkThu1 = New System.Windows.Forms.CheckBox
        Me.chkFri1 = New System.Windows.Forms.CheckBox
        Me.chkSat1 = New System.Windows.Forms.CheckBox
        Me.grpDays2 = New System.Windows.Forms.GroupBox
        Me.chkSun2 = New System.Windows.Forms.CheckBox
        Me.chkMon2 = New System.Windows.Forms.CheckBox
        Me.chkTue2 = New System.Windows.Forms.CheckBox
        Me.chkWed2 = New System.Windows.Forms.CheckBox
        Me.chkThu2 = New System.Windows.Forms.CheckBox
        Me.chkFri2 = New System.Windows.Forms.CheckBox
        Me.chkSat2 = New System.Windows.Forms.CheckBox
        Me.grpOutputMode1 = New System.Windows.Forms.GroupBox
        Me.optTimer1 = New System.Windows.Forms.RadioButton
        Me.optPulse1 = New System.Windows.Forms.RadioButton
        Me.grpOutputMode2 = New System.Windows.Forms.GroupBox
        Me.optTimer2 = New System.Windows.Forms.RadioButton
        Me.optPulse2 = New System.Windows.Forms.RadioButton
        Me.grpPulseWidth1 = New System.Windows.Forms.GroupBox
        Me.txtPulseWidth1 = New System.Windows.Forms.TextBox
        Me.lblUnit1 = New System.Windows.Forms.Label
        Me.optSecond1 = New System.Windows.Forms.RadioButton
        Me.optMinute1 = New System.Windows.Forms.RadioButton
        Me.grpPulseWidth2 = New System.Windows.Forms.GroupBox
        Me.txtPulseWidth2 = New System.Windows.Forms.TextBox
        Me.lblUnit2 = New System.Windows.Forms.Label
        Me.optSecond2 = New System.Windows.Forms.RadioButton
        Me.optMinute2 = New System.Windows.Forms.RadioButton
        Me.GridBasic1 = New System.Windows.Forms.DataGridView
        Me.GridBasic2 = New System.Windows.Forms.DataGridView
        Me.GridAdvTimer1 = New System.Windows.Forms.DataGridView
        Me.GridAdvTimer2 = New System.Windows.Forms.DataGridView
        Me.GridAdvPulse1 = New System.Windows.Forms.DataGridView
        Me.GridAdvPulse2 = New System.Windows.Forms.DataGridView
        Me.txtTimer1 = New System.Windows.Forms.TextBox
        Me.txtCycle1 = New System.Windows.Forms.TextBox
        Me.txtTimer2 = New System.Windows.Forms.TextBox
        Me.txtCycle2 = New System.Windows.Forms.TextBox
        Me.cmdUp1 = New System.Windows.Forms.Button
        Me.cmdDown1 = New System.Windows.Forms.Button
        Me.cmdUp2 = New System.Windows.Forms.Button
        Me.cmdDown2 = New System.Windows.Forms.Button
        Me.ValueColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PulseSlot1Text = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PulseSlot2Text = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PulseSlot3Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PulseSlot4Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PulseSlot5Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PulseSlot6Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PulseSlot7Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PulseSlot8Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PulseSlot9Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PulseSlot10Text = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PulseSlot11Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PulseSlot12Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PulseSlot13Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PulseSlot14Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PulseSlot15Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PulseSlot16Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PulseSlot17Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TimerSlot1Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TimerSlot2Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TimerSlot3Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TimerSlot4Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TimerSlot5Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TimerSlot6Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TimerSlot7Text = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TimerSlot8Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TimerSlot9Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TimerSlot10Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TimerSlot11Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TimerSlot12Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TimerSlot13Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TimerSlot14Check = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.OutputText1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OutputText2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OutputCheck1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.OutputCheck2 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.OutputCheck3 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.OutputCheck4 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.OutputCheck5 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.OutputCheck6 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.OutputCheck7 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolbarOpen.Text = "Open"
        Me.ToolbarSave.Text = "Save"
        Me.ToolbarSaveAs.Text = "Save As"
        Me.ToolbarInsert.Text = "Insert"
        Me.ToolbarDelete.Text = "Delete"
        Me.ToolbarDownload.Text = "Download"
        Me.ToolbarExit.Text = "Exit"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolbarOpen, Me.ToolbarSave, Me.ToolbarSaveAs, Me.ToolStripSeparator2, Me.ToolbarInsert, Me.ToolbarDelete, Me.ToolbarDownload, Me.ToolbarExit})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'StatusStrip1
        '
        Me.ProgressBar1.Size = New System.Drawing.Size(300, 16)
        Me.ProgressBar1.Visible = False
        Me.StatusStrip1.Items.Add(Me.ProgressBar1)
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'TabPageMain
        '
        SetBox(Me.GroupBox2, " Mode ", 10, 10, 200, 80)
        SetItem(Me.GroupBox2, Me.optBasic, "Basic", 15, 22, 150)
        SetItem(Me.GroupBox2, Me.optAdvance, "Advanced", 15, 48, 150)
        SetBox(Me.grpProtection, " Key Protection ", 220, 10, 200, 80)
        SetItem(Me.grpProtection, Me.optProtectionOn, "On", 15, 22, 150)
        SetItem(Me.grpProtection, Me.optProtectionOff, "Off", 15, 48, 150)
        SetBox(Me.grpManualControl, " Manual Control ", 430, 10, 330, 80)
        SetItem(Me.grpManualControl, lblManualControl1, "Output 1", 15, 25, 70)
        SetItem(Me.grpManualControl, Me.cboManualControl1, "", 90, 21, 120)
        SetItem(Me.grpManualControl, lblManualControl2, "Output 2", 15, 51, 70)
        SetItem(Me.grpManualControl, Me.cboManualControl2, "", 90, 47, 120)
        SetBox(Me.grpDisplayMode, " Display Mode ", 10, 100, 200, 80)
        SetItem(Me.grpDisplayMode, Me.opt12hr, "12 Hour", 15, 22, 150)
        SetItem(Me.grpDisplayMode, Me.opt24hr, "24 Hour", 15, 48, 150)
        SetBox(Me.grpDST, " Daylight Saving Time ", 220, 100, 200, 80)
        SetItem(Me.grpDST, Me.optDSTOn, "On", 15, 22, 150)
        SetItem(Me.grpDST, Me.optDSTOff, "Off", 15, 48, 150)
        SetBox(Me.grpSwitch, " Switch ", 430, 100, 330, 80)
        SetItem(Me.grpSwitch, Me.optSwitch1, "Switch 1", 15, 22, 150)
        SetItem(Me.grpSwitch, Me.optSwitch2, "Switch 2", 15, 48, 150)
        SetBox(Me.grpHolidays, " Holidays ", 10, 190, 750, 55)
        SetDays(Me.grpHolidays, New System.Windows.Forms.CheckBox() {Me.chkSun, Me.chkMon, Me.chkTue, Me.chkWed, Me.chkThu, Me.chkFri, Me.chkSat})
        Me.TabPageMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox2, Me.grpProtection, Me.grpManualControl, Me.grpDisplayMode, Me.grpDST, Me.grpSwitch, Me.grpHolidays})
        Me.TabPageMain.Name = "TabPageMain"
        Me.TabPageMain.Text = "Main"
        Me.TabPageMain.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        SetBox(Me.grpDays1, " Days ", 10, 6, 560, 48)
        SetDays(Me.grpDays1, New System.Windows.Forms.CheckBox() {Me.chkSun1, Me.chkMon1, Me.chkTue1, Me.chkWed1, Me.chkThu1, Me.chkFri1, Me.chkSat1})
        SetBox(Me.grpOutputMode1, " Output Mode ", 10, 6, 200, 48)
        SetItem(Me.grpOutputMode1, Me.optTimer1, "Timer", 15, 20, 80)
        SetItem(Me.grpOutputMode1, Me.optPulse1, "Pulse", 100, 20, 80)
        SetBox(Me.grpPulseWidth1, " Pulse Width ", 220, 6, 350, 48)
        SetItem(Me.grpPulseWidth1, Me.txtPulseWidth1, "", 15, 18, 50)
        SetItem(Me.grpPulseWidth1, Me.lblUnit1, "Second", 70, 21, 60)
        SetItem(Me.grpPulseWidth1, Me.optSecond1, "Second", 150, 19, 90)
        SetItem(Me.grpPulseWidth1, Me.optMinute1, "Minute", 245, 19, 90)
        SetGrid(Me.GridBasic1, New System.Windows.Forms.DataGridViewColumn() {New System.Windows.Forms.DataGridViewTextBoxColumn, New System.Windows.Forms.DataGridViewTextBoxColumn, New System.Windows.Forms.DataGridViewTextBoxColumn, New System.Windows.Forms.DataGridViewTextBoxColumn, New System.Windows.Forms.DataGridViewTextBoxColumn, New System.Windows.Forms.DataGridViewTextBoxColumn, New System.Windows.Forms.DataGridViewTextBoxColumn, New System.Windows.Forms.DataGridViewTextBoxColumn}, "Basic")
        SetGrid(Me.GridAdvTimer1, New System.Windows.Forms.DataGridViewColumn() {Me.PulseSlot1Text, Me.PulseSlot2Text, Me.PulseSlot3Check, Me.PulseSlot4Check, Me.PulseSlot5Check, Me.PulseSlot6Check, Me.PulseSlot7Check, Me.PulseSlot8Check, Me.PulseSlot9Check, Me.PulseSlot10Text, Me.PulseSlot11Check, Me.PulseSlot12Check, Me.PulseSlot13Check, Me.PulseSlot14Check, Me.PulseSlot15Check, Me.PulseSlot16Check, Me.PulseSlot17Check}, "Timer")
        SetGrid(Me.GridAdvPulse1, New System.Windows.Forms.DataGridViewColumn() {New System.Windows.Forms.DataGridViewTextBoxColumn, New System.Windows.Forms.DataGridViewTextBoxColumn, New System.Windows.Forms.DataGridViewCheckBoxColumn, New System.Windows.Forms.DataGridViewCheckBoxColumn, New System.Windows.Forms.DataGridViewCheckBoxColumn, New System.Windows.Forms.DataGridViewCheckBoxColumn, New System.Windows.Forms.DataGridViewCheckBoxColumn, New System.Windows.Forms.DataGridViewCheckBoxColumn, New System.Windows.Forms.DataGridViewCheckBoxColumn}, "Pulse")
        SetLegend(Me.txtTimer1, "Timer", System.Drawing.Color.PaleGreen, 680, 60)
        SetLegend(Me.txtCycle1, "Cycle", System.Drawing.Color.LightSkyBlue, 680, 90)
        SetButton(Me.cmdUp1, "Up", 680, 200)
        SetButton(Me.cmdDown1, "Down", 680, 240)
        Me.TabPage1.Controls.AddRange(New System.Windows.Forms.Control() {Me.grpDays1, Me.grpOutputMode1, Me.grpPulseWidth1, Me.GridBasic1, Me.GridAdvTimer1, Me.GridAdvPulse1, Me.txtTimer1, Me.txtCycle1, Me.cmdUp1, Me.cmdDown1})
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Output 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        SetBox(Me.grpDays2, " Days ", 10, 6, 560, 48)
        SetDays(Me.grpDays2, New System.Windows.Forms.CheckBox() {Me.chkSun2, Me.chkMon2, Me.chkTue2, Me.chkWed2, Me.chkThu2, Me.chkFri2, Me.chkSat2})
        SetBox(Me.grpOutputMode2, " Output Mode ", 10, 6, 200, 48)
        SetItem(Me.grpOutputMode2, Me.optTimer2, "Timer", 15, 20, 80)
        SetItem(Me.grpOutputMode2, Me.optPulse2, "Pulse", 100, 20, 80)
        SetBox(Me.grpPulseWidth2, " Pulse Width ", 220, 6, 350, 48)
        SetItem(Me.grpPulseWidth2, Me.txtPulseWidth2, "", 15, 18, 50)
        SetItem(Me.grpPulseWidth2, Me.lblUnit2, "Second", 70, 21, 60)
        SetItem(Me.grpPulseWidth2, Me.optSecond2, "Second", 150, 19, 90)
        SetItem(Me.grpPulseWidth2, Me.optMinute2, "Minute", 245, 19, 90)
        SetGrid(Me.GridBasic2, New System.Windows.Forms.DataGridViewColumn() {New System.Windows.Forms.DataGridViewTextBoxColumn, Me.ValueColumn11, Me.ValueColumn12, Me.ValueColumn13, Me.ValueColumn14, Me.ValueColumn15, Me.ValueColumn16, Me.ValueColumn17}, "Basic")
        SetGrid(Me.GridAdvTimer2, New System.Windows.Forms.DataGridViewColumn() {New System.Windows.Forms.DataGridViewTextBoxColumn, New System.Windows.Forms.DataGridViewTextBoxColumn, New System.Windows.Forms.DataGridViewCheckBoxColumn, Me.TimerSlot1Check, Me.TimerSlot2Check, Me.TimerSlot3Check, Me.TimerSlot4Check, Me.TimerSlot5Check, Me.TimerSlot6Check, Me.TimerSlot7Text, Me.TimerSlot8Check, Me.TimerSlot9Check, Me.TimerSlot10Check, Me.TimerSlot11Check, Me.TimerSlot12Check, Me.TimerSlot13Check, Me.TimerSlot14Check}, "Timer")
        SetGrid(Me.GridAdvPulse2, New System.Windows.Forms.DataGridViewColumn() {Me.OutputText1, Me.OutputText2, Me.OutputCheck1, Me.OutputCheck2, Me.OutputCheck3, Me.OutputCheck4, Me.OutputCheck5, Me.OutputCheck6, Me.OutputCheck7}, "Pulse")
        SetLegend(Me.txtTimer2, "Timer", System.Drawing.Color.PaleGreen, 680, 60)
        SetLegend(Me.txtCycle2, "Cycle", System.Drawing.Color.LightSkyBlue, 680, 90)
        SetButton(Me.cmdUp2, "Up", 680, 200)
        SetButton(Me.cmdDown2, "Down", 680, 240)
        Me.TabPage2.Controls.AddRange(New System.Windows.Forms.Control() {Me.grpDays2, Me.grpOutputMode2, Me.grpPulseWidth2, Me.GridBasic2, Me.GridAdvTimer2, Me.GridAdvPulse2, Me.txtTimer2, Me.txtCycle2, Me.cmdUp2, Me.cmdDown2})
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Output 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.TabPageMain)
        Me.SSTab.Controls.Add(Me.TabPage1)
        Me.SSTab.Controls.Add(Me.TabPage2)
        Me.SSTab.Location = New System.Drawing.Point(8, 32)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(784, 520)
        '
        'frmWTimer
        '
        Me.ClientSize = New System.Drawing.Size(800, 580)
        Me.Controls.Add(Me.SSTab)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWTimer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Time Switch"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' Places a group box; its text is the caption.
    ''' </summary>
    Private Sub SetBox(ByVal grp As System.Windows.Forms.GroupBox, ByVal sText As String, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
        grp.Text = sText
        grp.SetBounds(x, y, w, h)
    End Sub

    ''' <summary>
    ''' Places a control inside a container. A text box or combo box keeps an empty text.
    ''' </summary>
    Private Sub SetItem(ByVal parent As System.Windows.Forms.Control, ByVal ctl As System.Windows.Forms.Control, ByVal sText As String, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer)
        If sText <> "" Then ctl.Text = sText
        ctl.Location = New System.Drawing.Point(x, y)
        ctl.Width = w
        parent.Controls.Add(ctl)
    End Sub

    ''' <summary>
    ''' Puts the seven weekday check boxes, Sunday first, in one row of a group box.
    ''' </summary>
    Private Sub SetDays(ByVal grp As System.Windows.Forms.GroupBox, ByVal chk() As System.Windows.Forms.CheckBox)
        Dim sDays() As String = {"Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat"}
        Dim i As Integer
        For i = 0 To 6
            SetItem(grp, chk(i), sDays(i), 15 + i * 75, 19, 65)
        Next i
    End Sub

    ''' <summary>
    ''' Columns of a schedule grid. "Basic": No., Type, On, Off, Start, Stop, On/Off duration.
    ''' "Timer": No., on time and its weekdays, off time and its weekdays. "Pulse": No., time and
    ''' its weekdays. Editing goes through the row dialogs, so the grid is read-only.
    ''' </summary>
    Private Sub SetGrid(ByVal grid As System.Windows.Forms.DataGridView, ByVal cols() As System.Windows.Forms.DataGridViewColumn, ByVal sKind As String)
        Dim sDays() As String = {"Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat"}
        Dim sHeader() As String
        Dim i As Integer
        If sKind = "Basic" Then
            sHeader = New String() {"No.", "Type", "On", "Off", "Start", "Stop", "On Duration", "Off Duration"}
        Else
            ReDim sHeader(cols.Length - 1)
            sHeader(0) = "No."
            sHeader(1) = IIf(sKind = "Timer", "On Time", "Time")
            For i = 0 To 6
                sHeader(2 + i) = sDays(i)
                If sKind = "Timer" Then sHeader(10 + i) = sDays(i)
            Next i
            If sKind = "Timer" Then sHeader(9) = "Off Time"
        End If
        For i = 0 To cols.Length - 1
            cols(i).HeaderText = sHeader(i)
            cols(i).SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
            If TypeOf cols(i) Is System.Windows.Forms.DataGridViewCheckBoxColumn Then
                cols(i).Width = 32
            ElseIf i = 0 Then
                cols(i).Width = 35
            Else
                cols(i).Width = IIf(sKind = "Basic", 80, 75)
            End If
        Next i
        grid.Columns.AddRange(cols)
        grid.AllowUserToAddRows = False
        grid.AllowUserToDeleteRows = False
        grid.AllowUserToResizeRows = False
        grid.RowHeadersVisible = False
        grid.MultiSelect = False
        grid.ReadOnly = True
        grid.SetBounds(10, 60, 660, 420)
    End Sub

    ''' <summary>
    ''' A legend box: its back colour is the colour given to the grid rows of that kind.
    ''' </summary>
    Private Sub SetLegend(ByVal txt As System.Windows.Forms.TextBox, ByVal sText As String, ByVal clr As System.Drawing.Color, ByVal x As Integer, ByVal y As Integer)
        txt.Text = sText
        txt.BackColor = clr
        txt.ReadOnly = True
        txt.TabStop = False
        txt.SetBounds(x, y, 80, 21)
    End Sub

    Private Sub SetButton(ByVal cmd As System.Windows.Forms.Button, ByVal sText As String, ByVal x As Integer, ByVal y As Integer)
        cmd.Text = sText
        cmd.SetBounds(x, y, 80, 30)
        cmd.UseVisualStyleBackColor = True
    End Sub

End Class
