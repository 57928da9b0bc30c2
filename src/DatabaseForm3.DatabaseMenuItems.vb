' Event handlers for the database form's controls. GridDatabase_Sorted recolours the grid rows by
' their connection status after a sort. The DropDown handlers refuse to open any filter list while
' m_flgExportingToExcel is set. cmdDBWrite_Click and cmdDBStop_Click are mirror images: one sets
' m_flgWriteToDB, m_flgResetWriting and m_iIntervalSecond and locks the interval controls, and the
' other clears the flags and unlocks the controls, so each button is enabled only while the other
' is disabled. The remaining menu handlers each set lblSelection to a data block and enable or
' disable the hex/decimal group and the category combos for that block.
Option Strict Off
Option Explicit On
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after the user sorts the grid and repaints every row from the seventh column (Cells
    ''' index 6 is zero-based). A row whose value there is exactly "Disconnected" turns red. Every
    ''' other row, including one with an empty cell, is set back to black. Setting black explicitly
    ''' matters because it resets a row that was red before its status changed.
    ''' </summary>
    Private Sub GridDatabase_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDatabase.Sorted
        With GridDatabase
            If .RowCount > 0 Then
                ' Each row's DefaultCellStyle is set directly, so the colour belongs to the row
                ' object, not to a column or to the grid's default style.
                For i = 0 To .RowCount - 1
                    If .Rows(i).Cells(6).Value = "Disconnected" Then
                        .Rows(i).DefaultCellStyle.ForeColor = Drawing.Color.Red
                    Else
                        .Rows(i).DefaultCellStyle.ForeColor = Drawing.Color.Black
                    End If
                Next i
            End If
        End With
    End Sub

	''' <summary>
	''' While an Excel export is running, switching the combo off and on again closes the list that
	''' is opening, and Focus puts the cursor back on the combo. The filter value therefore cannot
	''' change mid-export. When the flag is clear, nothing happens and the list opens normally.
	''' </summary>
	Private Sub cboDBYearFrom_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBYearFrom.DropDown
		If m_flgExportingToExcel Then
			cboDBYearFrom.Enabled = False
			' Re-enabling at once leaves the combo usable as soon as the export flag clears,
			' without any other code having to restore it.
			cboDBYearFrom.Enabled = True
			cboDBYearFrom.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Same export guard as cboDBYearFrom_DropDown, applied to the month of the "from" date.
	''' </summary>
	Private Sub cboDBMonthFrom_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBMonthFrom.DropDown
		If m_flgExportingToExcel Then
			cboDBMonthFrom.Enabled = False
			cboDBMonthFrom.Enabled = True
			cboDBMonthFrom.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Same export guard, applied to the day of the "from" date.
	''' </summary>
	Private Sub cboDBDayFrom_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBDayFrom.DropDown
		If m_flgExportingToExcel Then
			cboDBDayFrom.Enabled = False
			cboDBDayFrom.Enabled = True
			cboDBDayFrom.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Same export guard, applied to the year of the "to" date.
	''' </summary>
	Private Sub cboDBYearTo_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBYearTo.DropDown
		If m_flgExportingToExcel Then
			cboDBYearTo.Enabled = False
			cboDBYearTo.Enabled = True
			cboDBYearTo.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Same export guard, applied to the month of the "to" date.
	''' </summary>
	Private Sub cboDBMonthTo_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBMonthTo.DropDown
		If m_flgExportingToExcel Then
			cboDBMonthTo.Enabled = False
			cboDBMonthTo.Enabled = True
			cboDBMonthTo.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Same export guard, applied to the day of the "to" date.
	''' </summary>
	Private Sub cboDBDayTo_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBDayTo.DropDown
		If m_flgExportingToExcel Then
			cboDBDayTo.Enabled = False
			cboDBDayTo.Enabled = True
			cboDBDayTo.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Same export guard for the "from" hour; the time fields are protected the same way as the
	''' date fields.
	''' </summary>
	Private Sub cboDBHourFrom_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBHourFrom.DropDown
		If m_flgExportingToExcel Then
			cboDBHourFrom.Enabled = False
			cboDBHourFrom.Enabled = True
			cboDBHourFrom.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Same export guard for the "from" minute.
	''' </summary>
	Private Sub cboDBMinFrom_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBMinFrom.DropDown
		If m_flgExportingToExcel Then
			cboDBMinFrom.Enabled = False
			cboDBMinFrom.Enabled = True
			cboDBMinFrom.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Same export guard for the "to" hour.
	''' </summary>
	Private Sub cboDBHourTo_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBHourTo.DropDown
		If m_flgExportingToExcel Then
			cboDBHourTo.Enabled = False
			cboDBHourTo.Enabled = True
			cboDBHourTo.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Same export guard for the "to" minute.
	''' </summary>
	Private Sub cboDBMinTo_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBMinTo.DropDown
		If m_flgExportingToExcel Then
			cboDBMinTo.Enabled = False
			cboDBMinTo.Enabled = True
			cboDBMinTo.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Same export guard for the COM selection filter.
	''' </summary>
	Private Sub cboDBCOM_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBCOM.DropDown
		If m_flgExportingToExcel Then
			cboDBCOM.Enabled = False
			cboDBCOM.Enabled = True
			cboDBCOM.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Same export guard for the ID filter.
	''' </summary>
	Private Sub cboDBID_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBID.DropDown
		If m_flgExportingToExcel Then
			cboDBID.Enabled = False
			cboDBID.Enabled = True
			cboDBID.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Same export guard for the status filter.
	''' </summary>
	Private Sub cboDBStatus_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBStatus.DropDown
		If m_flgExportingToExcel Then
			cboDBStatus.Enabled = False
			cboDBStatus.Enabled = True
			cboDBStatus.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Same export guard for the settings filter.
	''' </summary>
	Private Sub cboDBSettings_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBSettings.DropDown
		If m_flgExportingToExcel Then
			cboDBSettings.Enabled = False
			cboDBSettings.Enabled = True
			cboDBSettings.Focus()
		End If
	End Sub
	
	''' <summary>
	''' Same export guard for the protocol filter; all fifteen DropDown handlers in this file differ
	''' only in which combo they touch.
	''' </summary>
	Private Sub cboDBProtocol_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBProtocol.DropDown
		If m_flgExportingToExcel Then
			cboDBProtocol.Enabled = False
			cboDBProtocol.Enabled = True
			cboDBProtocol.Focus()
		End If
	End Sub
	
    ''' <summary>
    ''' Undoes everything cmdDBWrite_Click set. It clears both write flags, turns Write, Open and
    ''' the interval controls back on, turns Stop off, puts the hidden tab back and empties the
    ''' status text. When m_flgMandatoryStop is set, it also warns the user.
    ''' </summary>
    Private Sub cmdDBStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDBStop.Click
		' Both flags are cleared together because cmdDBWrite_Click sets them together; leaving
		' m_flgResetWriting True would keep one half of the write state active.
		m_flgWriteToDB = False
		m_flgResetWriting = False
		cmdDBWrite.Enabled = True
		cmdDBStop.Enabled = False
		cmdOpenDB.Enabled = True
		txtInterval.Enabled = True
		cboInterval.Enabled = True
		' Restores the tab that cmdDBWrite_Click removed with HideTabPage, using the same tab
		' control and tag name.
		ShowTabPage(SSTabController, TabTagName, 2)
		Status2.Text = ""
		' The warning appears only when the stop was flagged as mandatory. A user pressing Stop
		' with the flag clear sees no message.
		If m_flgMandatoryStop Then
			' Space(6) pads the message text with six trailing spaces, the same padding used for
			' the error in cmdDBWrite_Click.
			MsgBox(g_strDBStopInsert & Space(6), MsgBoxStyle.Exclamation, "ATC")
			' Clearing the flag after the message means the next ordinary stop stays silent.
			m_flgMandatoryStop = False
		End If
	End Sub
	
    ''' <summary>
    ''' Starts database writing, but only when g_flgARControllerFound is True. Otherwise it shows an
    ''' error naming f_sDatabaseFile and changes no flag or control, so the form stays in its
    ''' stopped state.
    ''' </summary>
    Private Sub cmdDBWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDBWrite.Click
		If g_flgARControllerFound = False Then
			MsgBox(LoadLangString("9002") & " " & f_sDatabaseFile & Space(6), MsgBoxStyle.Critical, "ATC")
		Else
			'Check the Size of the Database
			CheckDBSize("ARController_53")
			
			' These two flags and the control states below are the exact inverse of
			' cmdDBStop_Click; keep the two lists in step when adding a control.
			m_flgWriteToDB = True
			m_flgResetWriting = True
			cmdDBWrite.Enabled = False
			cmdDBStop.Enabled = True
			cmdOpenDB.Enabled = False
			' The interval box and unit combo are locked so m_iIntervalSecond, computed below,
			' cannot drift from what the user sees while writing runs.
			txtInterval.Enabled = False
			cboInterval.Enabled = False
			
            ' This tab stays hidden until cmdDBStop_Click calls ShowTabPage.
            HideTabPage(SSTabController, TabTagName)
            ' Reading through My.Forms uses the default instance of ControllerCalibrationForm,
            ' which is created on first access if it does not exist yet. The firmware text is
            ' captured once here, at the start of writing.
            m_sFirmware = My.Forms.ControllerCalibrationForm.txtVer.Text
			' Val keeps only the leading number, so "12abc" becomes "12" and "abc" or an empty box
			' becomes "0". The box is rewritten with the cleaned value so the user sees what will
			' be used.
			txtInterval.Text = CStr(Val(txtInterval.Text))
			' Only the exact text "sec" selects seconds; any other unit text, including an empty
			' one, takes the minutes branch.
			If cboInterval.Text = "sec" Then
				' CInt rounds a fractional entry half to even: "7.5" gives 8 and "6.5" gives 6. A
				' value beyond the Integer range makes CInt throw instead.
				If CInt(txtInterval.Text) < 5 Then
					' Seconds are clamped to a minimum of 5, so "3" or "0" becomes 5 and "12"
					' stays 12.
					txtInterval.Text = CStr(5)
				End If
				' In this branch the stored interval is the box value unchanged, in seconds.
				m_iIntervalSecond = CInt(txtInterval.Text)
			Else
				' In minutes, 0 or less becomes 1, so an empty box gives 60 seconds and "2 min"
				' gives 120.
				If CInt(txtInterval.Text) <= 0 Then
					txtInterval.Text = CStr(1)
				End If
				' Minutes are converted to seconds here. A box value large enough that the product
				' exceeds the Integer range makes this multiplication overflow.
				m_iIntervalSecond = CInt(txtInterval.Text) * 60
			End If
			' The status text is set only on the success path; cmdDBStop_Click clears it again.
			Status2.Text = g_strDBInsertData
		End If
	End Sub
	
    ''' <summary>
    ''' Tears the form down when the USB link drops. It clears g_flgSignalFromController, runs
    ''' ExitForm, disposes this form and only then calls ComIsDisconnected. Because of that order,
    ''' ComIsDisconnected runs after this form is disposed and must not use its controls.
    ''' </summary>
    Private Sub USBIsDisconnected()
		g_flgSignalFromController = False
		ExitForm()
		Me.Dispose()
		ComIsDisconnected()
	End Sub

    ''' <summary>
    ''' System information has no categories, so the hex/decimal group and all three category combos
    ''' are disabled, the same as for shift registers.
    ''' </summary>
    Private Sub ItemSysInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemSysInfo.Click
        lblSelection.Text = sSysInfo
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = False
        cboSCateDB.Enabled = False
        cboDisplayDB.Enabled = False
    End Sub

    ''' <summary>
    ''' Each digital menu item sets the label to its 64-wide block, such as 0 to 63, keeps
    ''' hex/decimal off and enables both category combos. The analog items further down instead turn
    ''' hex/decimal on.
    ''' </summary>
    Private Sub ItemI1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemI1.Click
        lblSelection.Text = _digitalInputLabel & " (0 ~ 63)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        ' cboDisplayDB is enabled only when the main category is not "All". The check runs once at
        ' the click, so a later change of cboMCateDB is not reflected by this handler.
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemI2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemI2.Click
        ' Second digital input block; each block covers 64 addresses, so 64 to 127 follows 0 to 63
        ' with no gap.
        lblSelection.Text = _digitalInputLabel & " (64 ~ 127)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemI3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemI3.Click
        ' Third digital input block.
        lblSelection.Text = _digitalInputLabel & " (128 ~ 191)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemI4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemI4.Click
        ' Fourth digital input block, ending the digital inputs at 255.
        lblSelection.Text = _digitalInputLabel & " (192 ~ 255)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemO1.Click
        ' Digital output blocks follow the same layout but stop after two blocks, at 127.
        lblSelection.Text = _digitalOutputLabel & " (0 ~ 63)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemO2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemO2.Click
        ' Second and last digital output block in this menu.
        lblSelection.Text = _digitalOutputLabel & " (64 ~ 127)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    ''' <summary>
    ''' The force items build their label from literal English text rather than from a label field
    ''' such as _digitalInputLabel, so they do not follow whatever text that field holds.
    ''' </summary>
    Private Sub ItemIFOn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemIFOn1.Click
        lblSelection.Text = "Digital Input Force On" & " (0 ~ 63)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemIFOn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemIFOn2.Click
        ' Second input force-on block.
        lblSelection.Text = "Digital Input Force On" & " (64 ~ 127)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemIFOn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemIFOn3.Click
        ' Third input force-on block.
        lblSelection.Text = "Digital Input Force On" & " (128 ~ 191)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemIFOn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemIFOn4.Click
        ' Fourth input force-on block, matching the four digital input blocks.
        lblSelection.Text = "Digital Input Force On" & " (192 ~ 255)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemIFOff1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemIFOff1.Click
        ' Input force-off blocks mirror the force-on blocks one for one.
        lblSelection.Text = "Digital Input Force Off" & " (0 ~ 63)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemIFOff2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemIFOff2.Click
        ' Second input force-off block.
        lblSelection.Text = "Digital Input Force Off" & " (64 ~ 127)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemIFOff3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemIFOff3.Click
        ' Third input force-off block.
        lblSelection.Text = "Digital Input Force Off" & " (128 ~ 191)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemIFOff4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemIFOff4.Click
        ' Fourth input force-off block.
        lblSelection.Text = "Digital Input Force Off" & " (192 ~ 255)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemOFOn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemOFOn1.Click
        ' Output force items exist for the two output blocks only, matching the digital output
        ' range 0 to 127.
        lblSelection.Text = "Digital Output Force On" & " (0 ~ 63)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemOFOn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemOFOn2.Click
        ' Second output force-on block.
        lblSelection.Text = "Digital Output Force On" & " (64 ~ 127)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemOFOff1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemOFOff1.Click
        ' Output force-off, first block.
        lblSelection.Text = "Digital Output Force Off" & " (0 ~ 63)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemOFOff2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemOFOff2.Click
        ' Output force-off, second block.
        lblSelection.Text = "Digital Output Force Off" & " (64 ~ 127)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemM1.Click
        ' Flag blocks use _digitalFlagLabel and run in eight 64-wide blocks, from 0 to 511,
        ' through ItemM8.
        lblSelection.Text = _digitalFlagLabel & " (0 ~ 63)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemM2.Click
        lblSelection.Text = _digitalFlagLabel & " (64 ~ 127)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemM3.Click
        lblSelection.Text = _digitalFlagLabel & " (128 ~ 191)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemM4.Click
        lblSelection.Text = _digitalFlagLabel & " (192 ~ 255)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemM5.Click
        ' Fifth flag block; the numbering continues past 255 here, unlike the inputs.
        lblSelection.Text = _digitalFlagLabel & " (256 ~ 319)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemM6.Click
        lblSelection.Text = _digitalFlagLabel & " (320 ~ 383)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemM7.Click
        lblSelection.Text = _digitalFlagLabel & " (384 ~ 447)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemM8.Click
        ' Eighth and last numeric flag block, 448 to 511.
        lblSelection.Text = _digitalFlagLabel & " (448 ~ 511)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemM9.Click
        ' ItemM9 to ItemM12 switch to the RM-prefixed range, again four blocks of 64, from RM0 to
        ' RM255.
        lblSelection.Text = _digitalFlagLabel & " (RM0 ~ RM63)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemM10.Click
        lblSelection.Text = _digitalFlagLabel & " (RM64 ~ RM127)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemM11.Click
        lblSelection.Text = _digitalFlagLabel & " (RM128 ~ RM191)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemM12.Click
        ' Last RM block, RM192 to RM255.
        lblSelection.Text = _digitalFlagLabel & " (RM192 ~ RM255)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    ''' <summary>
    ''' Shift registers take no categories or number base, so every filter control is disabled.
    ''' </summary>
    Private Sub ItemShiftRegisters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemShiftRegisters.Click
        lblSelection.Text = sShiftRegister
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = False
        cboSCateDB.Enabled = False
        cboDisplayDB.Enabled = False
    End Sub

    ''' <summary>
    ''' Analog items enable grpHexDec, unlike every digital item, so the user can choose hex or
    ''' decimal display for analog values.
    ''' </summary>
    Private Sub ItemAI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemAI.Click
        lblSelection.Text = _analogInputLabel & " (0 ~ 63)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemAO.Click
        ' The analog output range is a single 32-wide block, 0 to 31, not the 64-wide blocks used
        ' elsewhere.
        lblSelection.Text = _analogOutputLabel & " (0 ~ 31)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemAM1.Click
        ' Analog flag blocks mirror the digital flag layout: eight numeric blocks of 64 up to 511.
        lblSelection.Text = _analogFlagLabel & " (0 ~ 63)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemAM2.Click
        lblSelection.Text = _analogFlagLabel & " (64 ~ 127)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemAM3.Click
        lblSelection.Text = _analogFlagLabel & " (128 ~ 191)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemAM4.Click
        lblSelection.Text = _analogFlagLabel & " (192 ~ 255)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemAM5.Click
        ' Fifth analog flag block, continuing past 255.
        lblSelection.Text = _analogFlagLabel & " (256 ~ 319)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemAM6.Click
        lblSelection.Text = _analogFlagLabel & " (320 ~ 383)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemAM7.Click
        lblSelection.Text = _analogFlagLabel & " (384 ~ 447)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemAM8.Click
        ' Eighth numeric analog flag block, 448 to 511.
        lblSelection.Text = _analogFlagLabel & " (448 ~ 511)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemAM9.Click
        ' After the numeric blocks, ItemAM9 selects the RAM-prefixed range RAM0 to RAM63, with
        ' hex/decimal enabled like the other analog items.
        lblSelection.Text = _analogFlagLabel & " (RAM0 ~ RAM63)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

End Class
