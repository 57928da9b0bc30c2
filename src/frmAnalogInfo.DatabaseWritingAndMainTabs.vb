' Handles the database tab's controls, starting and stopping timed database writes, teardown after
' a USB disconnect, and one-time setup of each main tab on first selection. Every combo-box
' DropDown handler checks m_flgExportingToExcel, so filters cannot be changed during an Excel
' export. cmdDBWrite_Click and cmdDBStop_Click toggle the same set of controls in opposite
' directions. They share m_flgWriteToDB, m_flgResetWriting and m_iIntervalSecond with the rest of
' the form. SSTabMain_SelectedIndexChanged uses the per-tab loaded flags so that each tab's
' arrays, combo boxes and layout are built only once.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Management

Partial Public Class frmAnalogInfo
	Inherits System.Windows.Forms.Form

#Region "Database"
	''' <summary>
	''' While an Excel export is running, turning Enabled off and back on interrupts the list that
	''' is opening, and Focus returns focus to the box. The selection therefore cannot change
	''' mid-export. When no export is running, the list opens as normal.
	''' </summary>
	Private Sub cboDBDayFrom_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDBDayFrom.DropDown
		If m_flgExportingToExcel = True Then
			cboDBDayFrom.Enabled = False
			cboDBDayFrom.Enabled = True
			cboDBDayFrom.Focus()
		End If
	End Sub
    ''' <summary>
    ''' The same export guard as the other DBDay and DBMonth boxes, applied to the "to" year.
    ''' </summary>
    Private Sub cboDBYearTo_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDBYearTo.DropDown
        If m_flgExportingToExcel = True Then
            cboDBYearTo.Enabled = False
            cboDBYearTo.Enabled = True
            cboDBYearTo.Focus()
        End If
    End Sub

	''' <summary>
	''' The export guard for the "to" month box. It suppresses the list only while
	''' m_flgExportingToExcel is True.
	''' </summary>
	Private Sub cboDBMonthTo_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDBMonthTo.DropDown
        If m_flgExportingToExcel = True Then
			cboDBMonthTo.Enabled = False
			cboDBMonthTo.Enabled = True
			cboDBMonthTo.Focus()
		End If
	End Sub
	
	''' <summary>
	''' The export guard for the "to" day box.
	''' </summary>
	Private Sub cboDBDayTo_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDBDayTo.DropDown
		If m_flgExportingToExcel = True Then
			cboDBDayTo.Enabled = False
			cboDBDayTo.Enabled = True
			cboDBDayTo.Focus()
		End If
	End Sub
	
	''' <summary>
	''' The export guard for the "from" hour box. The hour and minute boxes use the same
	''' toggle-and-focus pattern as the date boxes.
	''' </summary>
	Private Sub cboDBHourFrom_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDBHourFrom.DropDown
		If m_flgExportingToExcel = True Then
			cboDBHourFrom.Enabled = False
			cboDBHourFrom.Enabled = True
			cboDBHourFrom.Focus()
		End If
	End Sub

	''' <summary>
	''' The export guard for the "from" minute box.
	''' </summary>
	Private Sub cboDBMinFrom_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDBMinFrom.DropDown
		If m_flgExportingToExcel = True Then
			cboDBMinFrom.Enabled = False
			cboDBMinFrom.Enabled = True
			cboDBMinFrom.Focus()
		End If
	End Sub

	''' <summary>
	''' The export guard for the "to" hour box.
	''' </summary>
	Private Sub cboDBHourTo_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDBHourTo.DropDown
		If m_flgExportingToExcel = True Then
			cboDBHourTo.Enabled = False
			cboDBHourTo.Enabled = True
			cboDBHourTo.Focus()
		End If
	End Sub

	''' <summary>
	''' The export guard for the "to" minute box.
	''' </summary>
	Private Sub cboDBMinTo_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDBMinTo.DropDown
		If m_flgExportingToExcel = True Then
			cboDBMinTo.Enabled = False
			cboDBMinTo.Enabled = True
			cboDBMinTo.Focus()
		End If
	End Sub

	''' <summary>
	''' The export guard for the COM filter box.
	''' </summary>
	Private Sub cboDBCOM_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDBCOM.DropDown
		If m_flgExportingToExcel = True Then
			cboDBCOM.Enabled = False
			cboDBCOM.Enabled = True
			cboDBCOM.Focus()
		End If
	End Sub
	
	''' <summary>
	''' The export guard for the ID filter box.
	''' </summary>
	Private Sub cboDBID_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDBID.DropDown
		If m_flgExportingToExcel = True Then
			cboDBID.Enabled = False
			cboDBID.Enabled = True
			cboDBID.Focus()
		End If
	End Sub

	''' <summary>
	''' The export guard for cboDBStatus. The handler name differs from the control name, but the
	''' Handles clause binds it to the right control.
	''' </summary>
	Private Sub cboStatus_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDBStatus.DropDown
		If m_flgExportingToExcel = True Then
			cboDBStatus.Enabled = False
			cboDBStatus.Enabled = True
			cboDBStatus.Focus()
		End If
	End Sub

	''' <summary>
	''' The export guard for cboDBSettings, bound through its Handles clause.
	''' </summary>
	Private Sub cboSettings_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDBSettings.DropDown
		If m_flgExportingToExcel = True Then
			cboDBSettings.Enabled = False
			cboDBSettings.Enabled = True
			cboDBSettings.Focus()
		End If
	End Sub

	''' <summary>
	''' The export guard for cboDBProtocol, bound through its Handles clause.
	''' </summary>
	Private Sub cboProtocol_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDBProtocol.DropDown
		If m_flgExportingToExcel = True Then
			cboDBProtocol.Enabled = False
			cboDBProtocol.Enabled = True
			cboDBProtocol.Focus()
		End If
	End Sub

	''' <summary>
	''' Stops timed writing by clearing both flags that cmdDBWrite_Click set. It then restores every
	''' control that handler disabled, so the interval can be edited and the database opened again.
	''' </summary>
	Private Sub cmdDBStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDBStop.Click
		m_flgWriteToDB = False
		m_flgResetWriting = False
		
		cmdDBWrite.Enabled = True
		cmdDBStop.Enabled = False
		cmdOpenDB.Enabled = True
		txtInterval.Enabled = True
		cboInterval.Enabled = True
		Status2.Text = ""
		
		' m_flgMandatoryStop marks a stop the user did not request. The message is shown for that
		' case only. The flag is then cleared so that a later manual stop stays silent.
		If m_flgMandatoryStop Then
			MsgBox(g_strDBStopInsert & Space(6), MsgBoxStyle.Exclamation, "ATC")
			m_flgMandatoryStop = False
		End If
	End Sub
	
	''' <summary>
	''' Starts timed writing. It checks the size of the ARAnalog database first, sets the write
	''' flags, locks the interval and open controls, and converts the interval text into
	''' m_iIntervalSecond.
	''' </summary>
	Private Sub cmdDBWrite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDBWrite.Click
		CheckDBSize("ARAnalog")
		m_flgWriteToDB = True
		m_flgResetWriting = True
		
		cmdDBWrite.Enabled = False
		cmdDBStop.Enabled = True
		cmdOpenDB.Enabled = False
		txtInterval.Enabled = False
		cboInterval.Enabled = False

		' Val keeps only the leading number in the text. For example, "3abc" becomes 3, and text
		' with no leading number becomes 0. The box then always holds a number that CInt can read.
		txtInterval.Text = Val(txtInterval.Text)
		' In seconds mode the interval is raised to at least 5. Entering 2 gives 5 seconds and
		' entering 12 gives 12 seconds. CInt rounds, so 7.6 gives 8.
		If cboInterval.Text = "sec" Then
			If CInt(txtInterval.Text) < 5 Then
				txtInterval.Text = 5
			End If
			m_iIntervalSecond = CInt(txtInterval.Text)
		Else
			' In minutes mode a 0 becomes 1, and the value is multiplied by 60. Entering 0 gives
			' 60 seconds, and entering 3 gives 180 seconds.
			If CInt(txtInterval.Text) = 0 Then
				txtInterval.Text = 1
			End If
			m_iIntervalSecond = CInt(txtInterval.Text) * 60
		End If
		' Status2 shows the inserting message until cmdDBStop_Click clears it.
		Status2.Text = g_strDBInsertData
	End Sub
#End Region

	''' <summary>
	''' Clears the controller-signal flag before closing and disposing the form. ComIsDisconnected
	''' is called last, after the form has been torn down.
	''' </summary>
	Private Sub USBIsDisconnected()
		g_flgSignalFromController = False
		ExitForm()
		Me.Dispose()
		ComIsDisconnected()
	End Sub

#Region "Special"
	''' <summary>
	''' Builds a tab's controls and arrays the first time it is selected. The eventSender members
	''' are resolved at run time (Option Strict Off), and the tab is identified by its Name.
	''' </summary>
	Private Sub SSTabMain_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTabMain.SelectedIndexChanged
		Dim strSQL As String
		Dim i, j As Integer
		
		' m_flgExitTabChanged lets code elsewhere change the selected tab without running any of
		' this setup.
		If m_flgExitTabChanged Then Exit Sub
		
        If eventSender.TabPages(eventSender.SelectedIndex).Name = "TabController" Then
            ' Do nothing here.

        ElseIf eventSender.TabPages(eventSender.SelectedIndex).Name = "TabDatabase" Then
            Status2.Text = ""
            ' Once the database tab has been built, revisiting it only resets _auxMemBank to 0 and
            ' skips the rebuild.
            If m_flgTabDatabaseLoaded Then
                _auxMemBank = 0
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' LockWindowUpdate freezes painting of the form while the grid and combo boxes are
            ' rebuilt. Each branch releases the lock with LockWindowUpdate(0) on its normal path.
            LockWindowUpdate(CLng(Me.Handle))
            ' A WHERE False query returns no rows, so QuerySysInfo can set up the grid columns
            ' from the Main table's schema without loading any data.
            strSQL = "Select * From Main Where False" 'Init the GridDataBase
            ' m_flgJustLoaded stays True only during this setup, and is reset once the grid and
            ' combo boxes are filled.
            m_flgJustLoaded = True
            m_sStatsMsg = ""
            Status2.Text = ""
            cmdDBWrite.Enabled = True
            cmdDBStop.Enabled = False
            Call InitComboBox("Database")
            Call QuerySysInfo(strSQL)
            ' Column sorting is turned off after QuerySysInfo has created the columns. Setting it
            ' earlier would have no columns to apply to.
            For i = 0 To GridDatabase.ColumnCount - 1
                GridDatabase.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            m_flgJustLoaded = False
            m_flgLoadHasDone = True
            g_flgSignalFromController = True
            ' SetDBLayout runs after the load flags are set, and m_flgTabDatabaseLoaded is set
            ' only after the layout is done.
            Call SetDBLayout()
            Me.Cursor = Cursors.Default
            m_flgTabDatabaseLoaded = True
            LockWindowUpdate(0)

        ElseIf eventSender.TabPages(eventSender.SelectedIndex).Name = "TabHistTrend" Then
            ' The historical-trend tab is set up only once. Unlike the database tab, later visits
            ' change nothing.
            If m_flgTabHistTrendLoaded Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            LockWindowUpdate(CLng(Me.Handle))
            ' The pen checkboxes are mapped once, by index. Slots 1 and 2 hold the AQ channels,
            ' and slots 3 to 10 hold AI0 through AI7. Slot 0 is not assigned here.
            If m_arrHistPen(1) Is Nothing Then
                m_arrHistPen(1) = chkAQ0
                m_arrHistPen(2) = chkAQ1
                m_arrHistPen(3) = chkAI0
                m_arrHistPen(4) = chkAI1
                m_arrHistPen(5) = chkAI2
                m_arrHistPen(6) = chkAI3
                m_arrHistPen(7) = chkAI4
                m_arrHistPen(8) = chkAI5
                m_arrHistPen(9) = chkAI6
                m_arrHistPen(10) = chkAI7
            End If
            ' The display scrollbar starts with a Maximum of 0, and the trend length is set to 30
            ' before the layout is applied.
            hscDisplay.Maximum = 0
            m_iHistTrendLength = 30
            m_flgJustLoaded = False
            m_flgLoadHasDone = True
            g_flgSignalFromController = True
            Call InitComboBox("HistTrend")
            Call SetHistTrendLayout()
            Me.Cursor = Cursors.Default
            m_flgTabHistTrendLoaded = True
            LockWindowUpdate(0)

        ElseIf eventSender.TabPages(eventSender.SelectedIndex).Name = "TabRTTrend" Then
            Status2.Text = ""
            ' The real-time tab is built once. Status2 is still cleared on every visit, because
            ' that line comes before the early exit.
            If m_flgTabRTTrendLoaded Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            LockWindowUpdate(CLng(Me.Handle))

            ' arrLight is a jagged array starting at index 1. Rows 1 to 10 each receive ten slots,
            ' indexed 0 to 9. Row 0 is not sized here.
            ReDim arrLight(1)(9) 'Analog16--Start at 1
            ReDim arrLight(2)(9)
            ReDim arrLight(3)(9)
            ReDim arrLight(4)(9)
            ReDim arrLight(5)(9)
            ReDim arrLight(6)(9)
            ReDim arrLight(7)(9)
            ReDim arrLight(8)(9)
            ReDim arrLight(9)(9)
            ReDim arrLight(10)(9)

            ' Row n holds the lamp controls named Pen n0 to Pen n9. For example, row 4, slot 7
            ' holds Pen47.
            arrLight(1)(0) = Pen10
            arrLight(1)(1) = Pen11
            arrLight(1)(2) = Pen12
            arrLight(1)(3) = Pen13
            arrLight(1)(4) = Pen14
            arrLight(1)(5) = Pen15
            arrLight(1)(6) = Pen16
            arrLight(1)(7) = Pen17
            arrLight(1)(8) = Pen18
            arrLight(1)(9) = Pen19

            arrLight(2)(0) = Pen20
            arrLight(2)(1) = Pen21
            arrLight(2)(2) = Pen22
            arrLight(2)(3) = Pen23
            arrLight(2)(4) = Pen24
            arrLight(2)(5) = Pen25
            arrLight(2)(6) = Pen26
            arrLight(2)(7) = Pen27
            arrLight(2)(8) = Pen28
            arrLight(2)(9) = Pen29

            arrLight(3)(0) = Pen30
            arrLight(3)(1) = Pen31
            arrLight(3)(2) = Pen32
            arrLight(3)(3) = Pen33
            arrLight(3)(4) = Pen34
            ' In row 3, slots 5 to 8 hold PenPanel controls instead of Pen controls. Slots 0 to 4
            ' and slot 9 follow the usual Pen naming.
            arrLight(3)(5) = PenPanel35
            arrLight(3)(6) = PenPanel36
            arrLight(3)(7) = PenPanel37
            arrLight(3)(8) = PenPanel38
            arrLight(3)(9) = Pen39

            arrLight(4)(0) = Pen40
            arrLight(4)(1) = Pen41
            arrLight(4)(2) = Pen42
            arrLight(4)(3) = Pen43
            arrLight(4)(4) = Pen44
            arrLight(4)(5) = Pen45
            arrLight(4)(6) = Pen46
            arrLight(4)(7) = Pen47
            arrLight(4)(8) = Pen48
            arrLight(4)(9) = Pen49

            arrLight(5)(0) = Pen50
            arrLight(5)(1) = Pen51
            arrLight(5)(2) = Pen52
            arrLight(5)(3) = Pen53
            arrLight(5)(4) = Pen54
            arrLight(5)(5) = Pen55
            arrLight(5)(6) = Pen56
            arrLight(5)(7) = Pen57
            arrLight(5)(8) = Pen58
            arrLight(5)(9) = Pen59

            arrLight(6)(0) = Pen60
            arrLight(6)(1) = Pen61
            arrLight(6)(2) = Pen62
            arrLight(6)(3) = Pen63
            arrLight(6)(4) = Pen64
            arrLight(6)(5) = Pen65
            arrLight(6)(6) = Pen66
            arrLight(6)(7) = Pen67
            arrLight(6)(8) = Pen68
            arrLight(6)(9) = Pen69

            arrLight(7)(0) = Pen70
            arrLight(7)(1) = Pen71
            arrLight(7)(2) = Pen72
            arrLight(7)(3) = Pen73
            arrLight(7)(4) = Pen74
            arrLight(7)(5) = Pen75
            arrLight(7)(6) = Pen76
            arrLight(7)(7) = Pen77
            arrLight(7)(8) = Pen78
            arrLight(7)(9) = Pen79


            arrLight(8)(0) = Pen80
            arrLight(8)(1) = Pen81
            arrLight(8)(2) = Pen82
            arrLight(8)(3) = Pen83
            arrLight(8)(4) = Pen84
            arrLight(8)(5) = Pen85
            arrLight(8)(6) = Pen86
            arrLight(8)(7) = Pen87
            arrLight(8)(8) = Pen88
            arrLight(8)(9) = Pen89

            arrLight(9)(0) = Pen90
            arrLight(9)(1) = Pen91
            arrLight(9)(2) = Pen92
            arrLight(9)(3) = Pen93
            arrLight(9)(4) = Pen94
            arrLight(9)(5) = Pen95
            arrLight(9)(6) = Pen96
            arrLight(9)(7) = Pen97
            arrLight(9)(8) = Pen98
            arrLight(9)(9) = Pen99

            ' Row 10 follows the same pattern, with Pen100 to Pen109 in slots 0 to 9.
            arrLight(10)(0) = Pen100
            arrLight(10)(1) = Pen101
            arrLight(10)(2) = Pen102
            arrLight(10)(3) = Pen103
            arrLight(10)(4) = Pen104
            arrLight(10)(5) = Pen105
            arrLight(10)(6) = Pen106
            arrLight(10)(7) = Pen107
            arrLight(10)(8) = Pen108
            arrLight(10)(9) = Pen109
            '--------------------------------------------------------------------
            AxChartPens(1) = AxChartPen1
            AxChartPens(2) = AxChartPen2
            AxChartPens(3) = AxChartPen3
            AxChartPens(4) = AxChartPen4
            AxChartPens(5) = AxChartPen5
            AxChartPens(6) = AxChartPen6
            AxChartPens(7) = AxChartPen7
            AxChartPens(8) = AxChartPen8
            AxChartPens(9) = AxChartPen9
            AxChartPens(10) = AxChartPen10

            ' AxChartPens above, and the label and button arrays below, are filled from index 1 to
            ' 10. The same index i therefore selects the chart pen and the readouts of one
            ' channel. Index 0 of each array is left unassigned.
            lblDataLeft(1) = lblDataL1
            lblDataLeft(2) = lblDataL2
            lblDataLeft(3) = lblDataL3
            lblDataLeft(4) = lblDataL4
            lblDataLeft(5) = lblDataL5
            lblDataLeft(6) = lblDataL6
            lblDataLeft(7) = lblDataL7
            lblDataLeft(8) = lblDataL8
            lblDataLeft(9) = lblDataL9
            lblDataLeft(10) = lblDataL10

            lblMaxLeft(1) = lblMaxL1
            lblMaxLeft(2) = lblMaxL2
            lblMaxLeft(3) = lblMaxL3
            lblMaxLeft(4) = lblMaxL4
            lblMaxLeft(5) = lblMaxL5
            lblMaxLeft(6) = lblMaxL6
            lblMaxLeft(7) = lblMaxL7
            lblMaxLeft(8) = lblMaxL8
            lblMaxLeft(9) = lblMaxL9
            lblMaxLeft(10) = lblMaxL10

            lblValLeft(1) = lblValL1
            lblValLeft(2) = lblValL2
            lblValLeft(3) = lblValL3
            lblValLeft(4) = lblValL4
            lblValLeft(5) = lblValL5
            lblValLeft(6) = lblValL6
            lblValLeft(7) = lblValL7
            lblValLeft(8) = lblValL8
            lblValLeft(9) = lblValL9
            lblValLeft(10) = lblValL10

            lblHighLeft(1) = lblHighL1
            lblHighLeft(2) = lblHighL2
            lblHighLeft(3) = lblHighL3
            lblHighLeft(4) = lblHighL4
            lblHighLeft(5) = lblHighL5
            lblHighLeft(6) = lblHighL6
            lblHighLeft(7) = lblHighL7
            lblHighLeft(8) = lblHighL8
            lblHighLeft(9) = lblHighL9
            lblHighLeft(10) = lblHighL10

            lblLowLeft(1) = lblLowL1
            lblLowLeft(2) = lblLowL2
            lblLowLeft(3) = lblLowL3
            lblLowLeft(4) = lblLowL4
            lblLowLeft(5) = lblLowL5
            lblLowLeft(6) = lblLowL6
            lblLowLeft(7) = lblLowL7
            lblLowLeft(8) = lblLowL8
            lblLowLeft(9) = lblLowL9
            lblLowLeft(10) = lblLowL10

            lblPercentLeft(1) = lblPercentL1
            lblPercentLeft(2) = lblPercentL2
            lblPercentLeft(3) = lblPercentL3
            lblPercentLeft(4) = lblPercentL4
            lblPercentLeft(5) = lblPercentL5
            lblPercentLeft(6) = lblPercentL6
            lblPercentLeft(7) = lblPercentL7
            lblPercentLeft(8) = lblPercentL8
            lblPercentLeft(9) = lblPercentL9
            lblPercentLeft(10) = lblPercentL10

            ' The right-side readout arrays mirror the left-side ones, index for index.
            lblDataRight(1) = lblDataR1
            lblDataRight(2) = lblDataR2
            lblDataRight(3) = lblDataR3
            lblDataRight(4) = lblDataR4
            lblDataRight(5) = lblDataR5
            lblDataRight(6) = lblDataR6
            lblDataRight(7) = lblDataR7
            lblDataRight(8) = lblDataR8
            lblDataRight(9) = lblDataR9
            lblDataRight(10) = lblDataR10

            lblMaxRight(1) = lblMaxR1
            lblMaxRight(2) = lblMaxR2
            lblMaxRight(3) = lblMaxR3
            lblMaxRight(4) = lblMaxR4
            lblMaxRight(5) = lblMaxR5
            lblMaxRight(6) = lblMaxR6
            lblMaxRight(7) = lblMaxR7
            lblMaxRight(8) = lblMaxR8
            lblMaxRight(9) = lblMaxR9
            lblMaxRight(10) = lblMaxR10

            lblValRight(1) = lblValR1
            lblValRight(2) = lblValR2
            lblValRight(3) = lblValR3
            lblValRight(4) = lblValR4
            lblValRight(5) = lblValR5
            lblValRight(6) = lblValR6
            lblValRight(7) = lblValR7
            lblValRight(8) = lblValR8
            lblValRight(9) = lblValR9
            lblValRight(10) = lblValR10

            lblHighRight(1) = lblHighR1
            lblHighRight(2) = lblHighR2
            lblHighRight(3) = lblHighR3
            lblHighRight(4) = lblHighR4
            lblHighRight(5) = lblHighR5
            lblHighRight(6) = lblHighR6
            lblHighRight(7) = lblHighR7
            lblHighRight(8) = lblHighR8
            lblHighRight(9) = lblHighR9
            lblHighRight(10) = lblHighR10

            lblLowRight(1) = lblLowR1
            lblLowRight(2) = lblLowR2
            lblLowRight(3) = lblLowR3
            lblLowRight(4) = lblLowR4
            lblLowRight(5) = lblLowR5
            lblLowRight(6) = lblLowR6
            lblLowRight(7) = lblLowR7
            lblLowRight(8) = lblLowR8
            lblLowRight(9) = lblLowR9
            lblLowRight(10) = lblLowR10

            lblPercentRight(1) = lblPercentR1
            lblPercentRight(2) = lblPercentR2
            lblPercentRight(3) = lblPercentR3
            lblPercentRight(4) = lblPercentR4
            lblPercentRight(5) = lblPercentR5
            lblPercentRight(6) = lblPercentR6
            lblPercentRight(7) = lblPercentR7
            lblPercentRight(8) = lblPercentR8
            lblPercentRight(9) = lblPercentR9
            lblPercentRight(10) = lblPercentR10

            ' The switch, pen and alarm buttons for each channel use the same index from 1 to 10
            ' as the labels above.
            cmdSwitch(1) = cmdSwitch1
            cmdSwitch(2) = cmdSwitch2
            cmdSwitch(3) = cmdSwitch3
            cmdSwitch(4) = cmdSwitch4
            cmdSwitch(5) = cmdSwitch5
            cmdSwitch(6) = cmdSwitch6
            cmdSwitch(7) = cmdSwitch7
            cmdSwitch(8) = cmdSwitch8
            cmdSwitch(9) = cmdSwitch9
            cmdSwitch(10) = cmdSwitch10

            cmdPen(1) = cmdPen1
            cmdPen(2) = cmdPen2
            cmdPen(3) = cmdPen3
            cmdPen(4) = cmdPen4
            cmdPen(5) = cmdPen5
            cmdPen(6) = cmdPen6
            cmdPen(7) = cmdPen7
            cmdPen(8) = cmdPen8
            cmdPen(9) = cmdPen9
            cmdPen(10) = cmdPen10

            cmdAlarm(1) = cmdAlarm1
            cmdAlarm(2) = cmdAlarm2
            cmdAlarm(3) = cmdAlarm3
            cmdAlarm(4) = cmdAlarm4
            cmdAlarm(5) = cmdAlarm5
            cmdAlarm(6) = cmdAlarm6
            cmdAlarm(7) = cmdAlarm7
            cmdAlarm(8) = cmdAlarm8
            cmdAlarm(9) = cmdAlarm9
            cmdAlarm(10) = cmdAlarm10

            ' Each channel from 1 to 10 gets four buffers of m_iRealTimeTrendLength points,
            ' indexed 0 to length−1. With a length of 60, X is filled with 0, 1, …, 59 and every
            ' value is set to 0. The high and low buffers are sized but not explicitly filled.
            For i = 1 To 10
                ReDim m_arrRealTimeX(i)(m_iRealTimeTrendLength - 1)
                ReDim m_arrRealTimeValue(i)(m_iRealTimeTrendLength - 1)
                ReDim m_arrHighValue(i)(m_iRealTimeTrendLength - 1)
                ReDim m_arrLowValue(i)(m_iRealTimeTrendLength - 1)
                For j = 0 To m_iRealTimeTrendLength - 1
                    m_arrRealTimeX(i)(j) = j
                    m_arrRealTimeValue(i)(j) = 0
                Next
            Next

            ' The flags are set before SetRTTrendLayout runs, in the same order as the other
            ' branches. m_flgTabRTTrendLoaded is set only after the layout has completed.
            m_flgJustLoaded = False
            m_flgLoadHasDone = True
            g_flgSignalFromController = True
            Call SetRTTrendLayout()
            Me.Cursor = Cursors.Default
            m_flgTabRTTrendLoaded = True
            LockWindowUpdate(0)
        End If
    End Sub
#End Region
End Class
