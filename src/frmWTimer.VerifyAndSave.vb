Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Text
Imports System.IO
Imports System.Io.Ports
Imports Microsoft.Win32
Imports System.Drawing.Printing
Partial Public Class frmWTimer
	Inherits System.Windows.Forms.Form

	'****************************************************************************************
	'Program Name : frmWTimer
	'Comments     : Timer form

	'VERSION 1.0.0
	'****************************************************************************************

#Region "DECLARATIONS, CONSTANTS AND VARIABLES"
	''' <summary>
	''' Set True just before UpdateBasic or UpdateAdvance runs in ToolbarDownload_Click, and set
	''' back to False on both the success and the failure path.
	''' </summary>
	Private m_isDownloading As Boolean
	''' <summary>
	''' ToolbarSave_Click compares m_sTmrFName with this value; when they are equal the file has no
	''' chosen name yet, so Save first asks for one.
	''' </summary>
	Private m_sNewFile As String
#End Region

	Friend WithEvents ToolbarExit As System.Windows.Forms.ToolStripButton
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	''' <summary>
	''' SaveBasic writes seven day lines for each of three sets in this order: the unsuffixed boxes,
	''' then the 1 boxes before the channel 1 grid, then the 2 boxes before the channel 2 grid.
	''' SaveAdvanced writes only the unsuffixed set.
	''' </summary>
	Friend WithEvents chkSat1 As System.Windows.Forms.CheckBox
	Friend WithEvents chkFri1 As System.Windows.Forms.CheckBox
	Friend WithEvents chkThu1 As System.Windows.Forms.CheckBox
	Friend WithEvents chkWed1 As System.Windows.Forms.CheckBox
	Friend WithEvents chkTue1 As System.Windows.Forms.CheckBox
	Friend WithEvents chkSun1 As System.Windows.Forms.CheckBox
	Friend WithEvents chkMon1 As System.Windows.Forms.CheckBox
	Friend WithEvents chkSat2 As System.Windows.Forms.CheckBox
	Friend WithEvents chkFri2 As System.Windows.Forms.CheckBox
	Friend WithEvents chkThu2 As System.Windows.Forms.CheckBox
	Friend WithEvents chkWed2 As System.Windows.Forms.CheckBox
	Friend WithEvents chkTue2 As System.Windows.Forms.CheckBox
	Friend WithEvents chkSun2 As System.Windows.Forms.CheckBox
	Friend WithEvents chkMon2 As System.Windows.Forms.CheckBox
	''' <summary>
	''' In advanced mode this text is copied as is after "Pulse Minute " or "Pulse Second " on the
	''' channel 1 header line.
	''' </summary>
	Friend WithEvents txtPulseWidth1 As System.Windows.Forms.TextBox
	Friend WithEvents optMinute1 As System.Windows.Forms.RadioButton
	Friend WithEvents optSecond1 As System.Windows.Forms.RadioButton
	Friend WithEvents optProtectionOff As System.Windows.Forms.RadioButton
	Friend WithEvents optProtectionOn As System.Windows.Forms.RadioButton
	Friend WithEvents chkSat As System.Windows.Forms.CheckBox
	Friend WithEvents chkFri As System.Windows.Forms.CheckBox
	Friend WithEvents chkThu As System.Windows.Forms.CheckBox
	Friend WithEvents chkWed As System.Windows.Forms.CheckBox
	Friend WithEvents chkTue As System.Windows.Forms.CheckBox
	Friend WithEvents chkSun As System.Windows.Forms.CheckBox
	Friend WithEvents chkMon As System.Windows.Forms.CheckBox
	Friend WithEvents optSwitch1 As System.Windows.Forms.RadioButton
	Friend WithEvents optDSTOff As System.Windows.Forms.RadioButton
	Friend WithEvents optDSTOn As System.Windows.Forms.RadioButton
	Friend WithEvents cboManualControl2 As System.Windows.Forms.ComboBox
	Friend WithEvents cboManualControl1 As System.Windows.Forms.ComboBox
	''' <summary>
	''' Visible only while ToolbarDownload_Click runs an update.
	''' </summary>
	Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

	Private Function VerifyLoadingTimer(ByRef arrRow() As String, ByVal iChannel As Integer) As Boolean
		'****************************************************************************************
		'Program Name : frmWTimer
		'Subroutine   : VerifyLoadingTimer
		'Comments     : Verify loading timer file

		'Parameters   :  ByRef arrRow() As String    = array row of the file
		'*****************************************************************************************
		Dim i As Integer
		Dim iCount As Integer
		Dim sTime As String
		Dim sTmpVal As String
		Dim iMaxRow As Integer
		Dim iRowSt As Integer
		Dim sHourFormat As String

		' Preset to True so that a clean pass through all 20 rows returns True.
		VerifyLoadingTimer = True

		If iChannel = 1 Then
			iMaxRow = 15
		Else
			iMaxRow = 36
		End If

		i = 0
		' i runs from 1 to 20 beside iRowSt. For example, channel 1 row index 17 is the third row,
		' so its column 0 must read 3.
		For iRowSt = iMaxRow To iMaxRow + 19

			arrFileRows(iRowSt).sCol = VB.Split(arrRow(iRowSt), ",")
			i = i + 1

			' verify number must be numeric
			If Not VB.IsNumeric(arrFileRows(iRowSt).sCol(0)) Then
				VerifyLoadingTimer = False
				Exit Function
			ElseIf CDbl(arrFileRows(iRowSt).sCol(0)) <> i Then 'verify day number
				VerifyLoadingTimer = False
				Exit Function
			End If

			' SaveAdvanced ends each of cells 0–16 with a comma, so a timer row splits into 18
			' fields (the last one empty), which gives UBound 17. Any shorter row is rejected
			' before columns up to 16 are indexed.
			If UBound(arrFileRows(iRowSt).sCol) < 17 Then
				VerifyLoadingTimer = False
				Exit Function
			End If

			' Taken from the HourFormat line. If it is neither "12" nor "24", no time column is
			' checked and only the flag columns are tested.
			sHourFormat = arrFileRows(4).sCol(1)
			'Verify on time column-----------------------------------------------------
			If sHourFormat = "12" Then

				sTime = arrFileRows(iRowSt).sCol(1)
				' A 12-hour entry must be exactly 8 characters, such as "07:30 PM". The check
				' reads the last two characters and the first five ("07:30"), and the hour is
				' accepted only from 00 to 11.
				If VB.Len(sTime) = 8 Then
					If VB.Right(sTime, 2) <> "AM" And VB.Right(sTime, 2) <> "PM" Then
						VerifyLoadingTimer = False
						Exit Function
					End If

					sTime = VB.Left(sTime, 5) 'just get the hh:mm

					If Not VerifyTime(sTime, 11, 59) Then
						VerifyLoadingTimer = False
						Exit Function
					End If
				ElseIf Not VB.Len(sTime) = 0 Then
					VerifyLoadingTimer = False
					Exit Function
				End If

				'Verify off time column-----------------------------------------------------
				sTmpVal = arrFileRows(iRowSt).sCol(9)
				If VB.Len(sTmpVal) = 8 Then
					If VB.Right(sTmpVal, 2) <> "AM" And VB.Right(sTmpVal, 2) <> "PM" Then
						VerifyLoadingTimer = False
						Exit Function
					End If
					sTmpVal = VB.Left(sTmpVal, 5)

					If Not VerifyTime(sTmpVal, 11, 59) Then
						VerifyLoadingTimer = False
						Exit Function
					End If
				ElseIf Not VB.Len(sTmpVal) = 0 Then
					VerifyLoadingTimer = False
					Exit Function
				End If

			ElseIf sHourFormat = "24" Then

				sTime = arrFileRows(iRowSt).sCol(1)
				' A 24-hour entry must be exactly "hh:mm", with the hour from 00 to 23.
				If VB.Len(sTime) = 5 Then
					If Not VerifyTime(sTime, 23, 59) Then
						VerifyLoadingTimer = False
						Exit Function
					End If
				ElseIf Not VB.Len(sTime) = 0 Then
					VerifyLoadingTimer = False
					Exit Function
				End If

				'Verify off time column-----------------------------------------------------
				sTmpVal = arrFileRows(iRowSt).sCol(9)
				If VB.Len(sTmpVal) = 5 Then
					If Not VerifyTime(sTmpVal, 23, 59) Then
						VerifyLoadingTimer = False
						Exit Function
					End If
				ElseIf Not VB.Len(sTmpVal) = 0 Then
					VerifyLoadingTimer = False
					Exit Function
				End If

			End If

			' Each on-day flag must trim to exactly "0" or "1". SaveAdvanced writes check cells in
			' this form.
			For iCount = 2 To 8
				If Not VB.Trim(arrFileRows(iRowSt).sCol(iCount)) = "0" And _
					Not VB.Trim(arrFileRows(iRowSt).sCol(iCount)) = "1" Then
					VerifyLoadingTimer = False
					Exit Function
				End If
			Next

			' The off-day flags in columns 10–16 follow the same rule. Column 17 is only required
			' to exist.
			For iCount = 10 To 16
				If Not VB.Trim(arrFileRows(iRowSt).sCol(iCount)) = "0" And _
					Not VB.Trim(arrFileRows(iRowSt).sCol(iCount)) = "1" Then
					VerifyLoadingTimer = False
					Exit Function
				End If
			Next

		Next

	End Function


	''' <summary>
	''' Works like VerifyLoadingTimer, but for pulse rows. Only the sequence number, the on time in
	''' column 1 and the flags in columns 2–8 are checked. Column 9 must exist but is not examined.
	''' The result is set to True only after all 20 rows pass.
	''' </summary>
	Private Function VerifyLoadingPulse(ByRef arrRow() As String, ByVal iChannel As Integer) As Boolean
		'****************************************************************************************
		'Program Name : frmWTimer
		'Subroutine   : VerifyLoadingPulse
		'Comments     : Verify loading pulse file
		'Parameters   :  ByRef arrRow() As String    = array row of the file
		'				 ByVal iChannel          = channel number
		'****************************************************************************************
		Dim i As Integer
		Dim iCount As Integer
		Dim sTime As String
		Dim iMaxRow As Integer
		Dim iRowSt As Integer
		Dim sHourFormat As String

		If iChannel = 1 Then
			iMaxRow = 15
		Else
			iMaxRow = 36
		End If

		i = 0
		For iRowSt = iMaxRow To iMaxRow + 19

			arrFileRows(iRowSt).sCol = VB.Split(arrRow(iRowSt), ",")
			i = i + 1

			' verify number must be numeric
			If Not VB.IsNumeric(arrFileRows(iRowSt).sCol(0)) Then
				VerifyLoadingPulse = False
				Exit Function
			ElseIf CDbl(arrFileRows(iRowSt).sCol(0)) <> i Then 'verify day number
				VerifyLoadingPulse = False
				Exit Function
			End If

			' SaveAdvanced writes pulse cells 0–8, each followed by a comma, which gives 10 fields
			' and UBound 9.
			If UBound(arrFileRows(iRowSt).sCol) < 9 Then
				VerifyLoadingPulse = False
				Exit Function
			End If

			sHourFormat = arrFileRows(4).sCol(1)
			'Verify on time column-----------------------------------------------------
			If sHourFormat = "12" Then

				sTime = arrFileRows(iRowSt).sCol(1)
				If VB.Len(sTime) = 8 Then
					If VB.Right(sTime, 2) <> "AM" And VB.Right(sTime, 2) <> "PM" Then
						VerifyLoadingPulse = False
						Exit Function
					End If

					sTime = VB.Left(sTime, 5) 'just get the hh:mm

					If Not VerifyTime(sTime, 11, 59) Then
						VerifyLoadingPulse = False
						Exit Function
					End If
				ElseIf Not VB.Len(sTime) = 0 Then
					VerifyLoadingPulse = False
					Exit Function
				End If
			ElseIf sHourFormat = "24" Then

				sTime = arrFileRows(iRowSt).sCol(1)
				If VB.Len(sTime) = 5 Then
					If Not VerifyTime(sTime, 23, 59) Then
						VerifyLoadingPulse = False
						Exit Function
					End If
				ElseIf Not VB.Len(sTime) = 0 Then
					VerifyLoadingPulse = False
					Exit Function
				End If

			End If

			For iCount = 2 To 8
				If Not VB.Trim(arrFileRows(iRowSt).sCol(iCount)) = "0" And _
					Not VB.Trim(arrFileRows(iRowSt).sCol(iCount)) = "1" Then
					VerifyLoadingPulse = False
					Exit Function
				End If
			Next
		Next
		' Reached only when no row exited early.
		VerifyLoadingPulse = True

	End Function

	''' <summary>
	''' Accepts only "hh:mm" with exactly two digits on each side, no part below zero, and parts no
	''' greater than iHour and iMinute. For example, with limits 23 and 59, "23:59" passes, "7:30"
	''' fails the length test, "24:00" fails the hour limit and "-1:00" fails the split.
	''' </summary>
	Private Function VerifyTime(ByVal sTimeParam As String, ByVal iHour As Integer, ByVal iMinute As Integer) As Boolean
		'****************************************************************************************
		'Program Name : frmWTimer
		'Subroutine   : VerifyTime
		'Comments     : Verify time of timer on/off columns
		'Parameters   :  ByVal sTimeParam As String  = turn on/off time
		'				 ByVal iHour As Integer     = maximum hour
		'				 ByVal iMinute As Integer   = maximum minute
		'****************************************************************************************
		Dim sTime() As String

		sTime = VB.Split(sTimeParam, ":")

		' Exactly one colon must be present. "12:30:00" gives UBound 2 and fails.
		If UBound(sTime) <> 1 Then
			VerifyTime = False
			Exit Function
		ElseIf Not VB.Len(sTime(0)) = 2 Or Not VB.Len(sTime(1)) = 2 Then
			VerifyTime = False
			Exit Function
		ElseIf Not VB.IsNumeric(sTime(0)) Or Not VB.IsNumeric(sTime(1)) Then
			VerifyTime = False
			Exit Function
		ElseIf CDbl(sTime(0)) < 0 Or CDbl(sTime(1)) < 0 Then
			VerifyTime = False
			Exit Function
		ElseIf CDbl(sTime(0)) > iHour Or CDbl(sTime(1)) > iMinute Then
			VerifyTime = False
			Exit Function
		End If

		VerifyTime = True
	End Function

	''' <summary>
	''' m_flgCancel ends True only when the user cancels the name dialog. In every other path it
	''' ends False.
	''' </summary>
	Private Sub ToolbarSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolbarSave.Click

		m_flgCancel = False
		' A file that still has the new-file name is handled like Save As: the user picks a path
		' first, and cancelling writes nothing.
		If m_sTmrFName = m_sNewFile Then
			With SaveFileDialog1
				.Title = LoadLangString("9019") 'Save a Timer file
				.AddExtension = True
				.Filter = "tmr Files (*.tmr)|*.tmr"
				.FileName = "NewFile.tmr"
				.CreatePrompt = False
				.OverwritePrompt = True
				If .ShowDialog() = DialogResult.Cancel Then
					m_flgCancel = True
					Exit Sub
				End If
				m_flgCancel = False
				m_sTmrFName = .FileName
			End With
		End If

		' The mode options choose the file layout. Only one of the two save routines runs.
		If optBasic.Checked = True Then
			SaveBasic()
		ElseIf optAdvance.Checked = True Then
			SaveAdvanced()
		End If


		' The title is rebuilt from the path, which also drops the "*" that ToolbarDelete_Click
		' appends.
		Text = m_sFormTitle & m_sTmrFName
		VB.MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "DRADETO")

	End Sub

	''' <summary>
	''' Writes the basic layout, one line per item: Type, KeyProtection, ManualControl1,
	''' ManualControl2, HourFormat, DST, Switch, seven day lines, seven channel 1 day lines, 20
	''' GridBasic1 rows, seven channel 2 day lines and 20 GridBasic2 rows. A reader must depend on
	''' line position. If neither protection option or neither hour format option is checked, that
	''' line is left out and every later line moves up.
	''' </summary>
	Private Sub SaveBasic()
		'**********************************************************************
		'Program Name : frmWTimer
		'Function     : SaveBasic
		'Description  : "Save basic timer file."
		'**********************************************************************

		Dim iIndex As Integer
		Dim iRow As Integer
		Dim sRowData As String
		Dim sContents As String

		sContents = "Type Basic" & vbNewLine

		If optProtectionOn.Checked = True Then
			sContents = sContents & "KeyProtection On" & vbNewLine
		ElseIf optProtectionOff.Checked = True Then
			sContents = sContents & "KeyProtection Off" & vbNewLine
		End If

		sContents = sContents & "ManualControl1 " & cboManualControl1.Text & vbNewLine
		sContents = sContents & "ManualControl2 " & cboManualControl2.Text & vbNewLine

		If opt12hr.Checked = True Then
			sContents = sContents & "HourFormat 12" & vbNewLine
		ElseIf opt24hr.Checked = True Then
			sContents = sContents & "HourFormat 24" & vbNewLine
		End If

		If optDSTOn.Checked = True Then
			sContents = sContents & "DST On" & vbNewLine
		ElseIf optDSTOff.Checked = True Then
			sContents = sContents & "DST Off" & vbNewLine
		End If

		' Anything other than optSwitch1 is saved as Switch 2.
		If optSwitch1.Checked = True Then
			sContents = sContents & "Switch 1" & vbNewLine
		Else
			sContents = sContents & "Switch 2" & vbNewLine
		End If

		' Each day writes either its name or "None", so every set always takes exactly seven
		' lines.
		If chkSun.Checked Then
			sContents = sContents & "Sun" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkMon.Checked Then
			sContents = sContents & "Mon" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkTue.Checked Then
			sContents = sContents & "Tue" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkWed.Checked Then
			sContents = sContents & "Wed" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkThu.Checked Then
			sContents = sContents & "Thu" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkFri.Checked Then
			sContents = sContents & "Fri" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkSat.Checked Then
			sContents = sContents & "Sat" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If

		If chkSun1.Checked Then
			sContents = sContents & "Sun" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkMon1.Checked Then
			sContents = sContents & "Mon" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkTue1.Checked Then
			sContents = sContents & "Tue" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkWed1.Checked Then
			sContents = sContents & "Wed" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkThu1.Checked Then
			sContents = sContents & "Thu" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkFri1.Checked Then
			sContents = sContents & "Fri" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkSat1.Checked Then
			sContents = sContents & "Sat" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If

		'Save channel 1 --------------------------------------------------------------------------------
		For iRow = 0 To 19
			sRowData = ""
			For iIndex = 0 To 7
				sRowData = sRowData & Trim(GridBasic1.Rows(iRow).Cells(iIndex).Value) & ","
			Next iIndex
			sContents = sContents & sRowData & vbNewLine
		Next iRow

		If chkSun2.Checked Then
			sContents = sContents & "Sun" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkMon2.Checked Then
			sContents = sContents & "Mon" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkTue2.Checked Then
			sContents = sContents & "Tue" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkWed2.Checked Then
			sContents = sContents & "Wed" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkThu2.Checked Then
			sContents = sContents & "Thu" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkFri2.Checked Then
			sContents = sContents & "Fri" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkSat2.Checked Then
			sContents = sContents & "Sat" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If

		'Save channel 2 ---------------------------------------------------------------------------------
		For iRow = 0 To 19
			sRowData = ""
			For iIndex = 0 To 7
				sRowData = sRowData & Trim(GridBasic2.Rows(iRow).Cells(iIndex).Value) & ","
			Next iIndex
			sContents = sContents & sRowData & vbNewLine
		Next iRow

		' Append is False, so any existing file is replaced rather than extended.
		My.Computer.FileSystem.WriteAllText(m_sTmrFName, sContents, False, Encoding.Default)

	End Sub

	''' <summary>
	''' Writes the advanced layout: Type, KeyProtection, ManualControl1, ManualControl2, HourFormat,
	''' DST, Switch and seven day lines. Then, for each channel, comes a header line ("Timer", or
	''' "Pulse Minute n" / "Pulse Second n") and 20 grid rows. VerifyLoadingTimer and
	''' VerifyLoadingPulse read this format at rows 15 and 36.
	''' </summary>
	Public Sub SaveAdvanced()
		'**********************************************************************
		'Program Name : frmWTimer
		'Function     : SaveAdvanced
		'Description  : "Save advanced timer file."
		'**********************************************************************

		Dim g As DataGridView
		Dim iIndex As Integer
		Dim iRow As Integer
		Dim sRowData As String
		Dim sContents As String
		Dim iHourVal As Integer

		sContents = "Type Advanced" & vbNewLine

		If optProtectionOn.Checked = True Then
			sContents = sContents & "KeyProtection On" & vbNewLine
		ElseIf optProtectionOff.Checked = True Then
			sContents = sContents & "KeyProtection Off" & vbNewLine
		End If

		sContents = sContents & "ManualControl1 " & cboManualControl1.Text & vbNewLine
		sContents = sContents & "ManualControl2 " & cboManualControl2.Text & vbNewLine

		' Unlike SaveBasic, this uses Else, so the HourFormat and DST lines are always written and
		' later lines keep their positions.
		If opt12hr.Checked = True Then
			sContents = sContents & "HourFormat 12" & vbNewLine
		Else
			sContents = sContents & "HourFormat 24" & vbNewLine
		End If

		If optDSTOn.Checked = True Then
			sContents = sContents & "DST On" & vbNewLine
		Else
			sContents = sContents & "DST Off" & vbNewLine
		End If

		If optSwitch1.Checked = True Then
			sContents = sContents & "Switch 1" & vbNewLine
		Else
			sContents = sContents & "Switch 2" & vbNewLine
		End If

		If chkSun.Checked Then
			sContents = sContents & "Sun" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkMon.Checked Then
			sContents = sContents & "Mon" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkTue.Checked Then
			sContents = sContents & "Tue" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkWed.Checked Then
			sContents = sContents & "Wed" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkThu.Checked Then
			sContents = sContents & "Thu" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkFri.Checked Then
			sContents = sContents & "Fri" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If
		If chkSat.Checked Then
			sContents = sContents & "Sat" & vbNewLine
		Else
			sContents = sContents & "None" & vbNewLine
		End If


		' Timer mode saves cells 0–16 of the timer grid. Pulse mode saves cells 0–8 of the pulse
		' grid and puts the width unit and value on its header line.
		If optTimer1.Checked Then
			g = GridAdvTimer1
			sContents = sContents & "Timer" & vbNewLine
			iHourVal = 16
		Else
			g = GridAdvPulse1
			sContents = sContents & "Pulse "
			If optMinute1.Checked Then
				sContents = sContents & "Minute " & txtPulseWidth1.Text & vbNewLine
			ElseIf optSecond1.Checked Then
				sContents = sContents & "Second " & txtPulseWidth1.Text & vbNewLine
			End If
			iHourVal = 8
		End If


		For iRow = 0 To 19
			sRowData = ""
			For iIndex = 0 To iHourVal

				' Cells 0, 1 and 9 (number, on time, off time) are written as they stand. Every
				' other cell goes through CBool and is written as 1 or 0, and an empty (Nothing)
				' cell becomes 0. For example, a row numbered 3 that turns on at 07:30 PM on
				' Sunday starts "3,07:30 PM,1,0,".
				If iIndex = 0 Or iIndex = 1 Or iIndex = 9 Then
					sRowData = sRowData & g.Rows(iRow).Cells(iIndex).Value & ","
				Else
					sRowData = sRowData & IIf(CBool(g.Rows(iRow).Cells(iIndex).Value), 1, 0) & ","
				End If
			Next iIndex
			sContents = sContents & sRowData & vbNewLine
		Next iRow


		' Channel 2 repeats the same steps with its own grids, options and width box.
		If optTimer2.Checked Then
			g = GridAdvTimer2
			sContents = sContents & "Timer" & vbNewLine
			iHourVal = 16
		Else
			g = GridAdvPulse2
			sContents = sContents & "Pulse "
			If optMinute2.Checked Then
				sContents = sContents & "Minute " & txtPulseWidth2.Text & vbNewLine
			ElseIf optSecond2.Checked Then
				sContents = sContents & "Second " & txtPulseWidth2.Text & vbNewLine
			End If
			iHourVal = 8
		End If

		For iRow = 0 To 19
			sRowData = ""
			For iIndex = 0 To iHourVal

				If iIndex = 0 Or iIndex = 1 Or iIndex = 9 Then
					sRowData = sRowData & g.Rows(iRow).Cells(iIndex).Value & ","
				Else
					sRowData = sRowData & IIf(CBool(g.Rows(iRow).Cells(iIndex).Value), 1, 0) & ","
				End If
			Next iIndex
			sContents = sContents & sRowData & vbNewLine
		Next iRow

		' The file is replaced in one write using the system's default ANSI encoding.
		My.Computer.FileSystem.WriteAllText(m_sTmrFName, sContents, False, Encoding.Default)

	End Sub


	''' <summary>
	''' Always asks for a path, starting from the current name. Cancelling leaves m_sTmrFName as it
	''' was and does not change m_flgCancel.
	''' </summary>
	Private Sub ToolbarSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolbarSaveAs.Click

		With SaveFileDialog1
			.Title = LoadLangString("9020") 'Save file as
			.AddExtension = True
			.Filter = "tmr Files (*.tmr)|*.tmr"
			.FileName = m_sTmrFName
			.CreatePrompt = False
			.OverwritePrompt = True
			If .ShowDialog() = DialogResult.Cancel Then
				Exit Sub
			Else
				m_sTmrFName = .FileName
			End If
		End With

		If optBasic.Checked = True Then
			SaveBasic()
		ElseIf optAdvance.Checked = True Then
			SaveAdvanced()
		End If


		Text = m_sFormTitle & m_sTmrFName
		VB.MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "DRADETO")

	End Sub

	''' <summary>
	''' Reuses the double-click handler of the grid that is showing, passing cell (0,0) arguments.
	''' The tab is matched by its Name string, so renaming TabPage1 or TabPage2 turns this button
	''' into a no-op.
	''' </summary>
	Private Sub ToolbarInsert_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolbarInsert.Click

		If SSTab.SelectedTab.Name = "TabPage1" Then
			If optBasic.Checked = True Then
				GridBasic1_CellDoubleClick(eventSender, New DataGridViewCellEventArgs(0, 0))
			ElseIf optTimer1.Checked = True Then
				GridAdvTimer1_CellDoubleClick(eventSender, New DataGridViewCellEventArgs(0, 0))
			ElseIf optPulse1.Checked = True Then
				GridAdvPulse1_CellDoubleClick(eventSender, New DataGridViewCellEventArgs(0, 0))
			End If
		ElseIf SSTab.SelectedTab.Name = "TabPage2" Then
			If optBasic.Checked = True Then
				GridBasic2_CellDoubleClick(eventSender, New DataGridViewCellEventArgs(0, 0))
			ElseIf optTimer2.Checked = True Then
				GridAdvTimer2_CellDoubleClick(eventSender, New DataGridViewCellEventArgs(0, 0))
			ElseIf optPulse2.Checked = True Then
				GridAdvPulse2_CellDoubleClick(eventSender, New DataGridViewCellEventArgs(0, 0))
			End If
		End If

	End Sub

	''' <summary>
	''' Blanks the selected row of the grid that is showing. f_iSelectedIndex1 or f_iSelectedIndex2
	''' chooses the row, and iCols is the last column index to clear: 7 for basic, 16 for timer, 8
	''' for pulse.
	''' </summary>
	Private Sub ToolbarDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolbarDelete.Click
		Dim iCount As Integer

		' If no tab or mode branch matches, g stays GridBasic1 while iCols and iRows stay 0, so
		' only cell 0 of row 0 has its colour reset.
		Dim g As DataGridView = GridBasic1
		Dim iCols As Integer
		Dim iRows As Integer

		If SSTab.SelectedTab.Name = "TabPage1" Then
			If optBasic.Checked = True Then
				g = GridBasic1
				iCols = 7
			ElseIf optTimer1.Checked = True Then
				g = GridAdvTimer1
				iCols = 16
			ElseIf optPulse1.Checked = True Then
				g = GridAdvPulse1
				iCols = 8
			End If
			iRows = f_iSelectedIndex1
		ElseIf SSTab.SelectedTab.Name = "TabPage2" Then
			If optBasic.Checked = True Then
				g = GridBasic2
				iCols = 7
			ElseIf optTimer2.Checked = True Then
				g = GridAdvTimer2
				iCols = 16
			ElseIf optPulse2.Checked = True Then
				g = GridAdvPulse2
				iCols = 8
			End If
			iRows = f_iSelectedIndex2
		End If

		With g

			' Cell 0 only gets its colour reset. Its value is kept, so the row keeps its sequence
			' number.
			.Rows(iRows).Cells(0).Style.BackColor = Color.White

			For iCount = 1 To iCols
				.Rows(iRows).Cells(iCount).Style.BackColor = Color.White

				' Cells whose type name contains "Text" are emptied. All others, such as check box
				' cells, are set to False.
				If InStr(TypeName(.Rows(iRows).Cells(iCount)), "Text") > 0 Then
					.Rows(iRows).Cells(iCount).Value = ""
				Else
					.Rows(iRows).Cells(iCount).Value = False
				End If
			Next iCount
		End With

		' The trailing "*" marks unsaved changes until a save rebuilds the title.
		Text = m_sFormTitle & m_sTmrFName & "*"
	End Sub

	Private Sub ToolbarDownload_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolbarDownload.Click
		Dim fRet As Boolean

		' Nothing is sent while the write-in field on frmMain reads "Off".
		If frmMain.txtWriteIn.Text = "Off" Then
			VB.MsgBox("The write-in is off." & Space(6) & vbNewLine & _
				"Unable to update." & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
			Exit Sub
		End If

		' Exit stays disabled and the wait cursor stays on for the whole update. Both result
		' branches below undo these settings before showing a message.
		ToolbarExit.Enabled = False
		m_isDownloading = True
		Cursor = Cursors.WaitCursor
		ProgressBar1.Visible = True

		If optBasic.Checked = True Then
			fRet = UpdateBasic()
		ElseIf optAdvance.Checked = True Then
			fRet = UpdateAdvance()
		End If

		ProgressBar1.Visible = False
		' fRet starts False, so if neither mode option is checked no update runs and the error
		' message is shown.
		If Not fRet Then
			ToolbarExit.Enabled = True
			m_isDownloading = False
			Cursor = Cursors.Default
			VB.MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
		Else
			ToolbarExit.Enabled = True
			m_isDownloading = False
			Cursor = Cursors.Default
			VB.MsgBox(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "DRADETO")
		End If

	End Sub


End Class
