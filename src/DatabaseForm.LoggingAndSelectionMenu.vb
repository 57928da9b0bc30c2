' Holds the database form's logging controls and its data-selection menu. The grid's Sorted
' handler recolors rows from their seventh column. Each filter combo's DropDown handler cancels
' the drop-down while m_flgExportingToExcel is True. The write and stop buttons are mirror images:
' Write checks that a controller was found, sets m_flgWriteToDB and m_flgResetWriting, locks the
' settings controls and stores the sampling period in m_iIntervalSecond; Stop clears those flags
' and unlocks the controls again. Each menu item writes its category and index range to
' lblSelection and enables the hex/dec group and filter combos to suit that category. While an
' action string is set, SSTabMain is held on TabController.
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Management

Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read and cleared only in cmdDBStop_Click: if it is True when Stop runs, the
    ''' g_strDBStopInsert warning is shown once and the flag returns to False.
    ''' </summary>
    Dim m_flgMandatoryStop As Boolean

    ''' <summary>
    ''' Sorting reorders the rows, so every row is recolored afterwards from its own value in column
    ''' index 6, the seventh column: red for "Disconnected", black for anything else.
    ''' </summary>
    Private Sub GridDatabase_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDatabase.Sorted
        With GridDatabase
            ' An empty grid skips the loop entirely; with RowCount 0 the range 0 To -1 would also
            ' run no iterations.
            If .RowCount > 0 Then
                Dim i As Integer
                For i = 0 To .RowCount - 1
                    ' The cell value is an Object compared against a string, so only a cell whose
                    ' text is exactly "Disconnected" turns the row red.
                    If .Rows(i).Cells(6).Value = "Disconnected" Then
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        ' Black is set explicitly so a row that was red under an earlier ordering
                        ' or value does not keep that color.
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Black
                    End If
                Next i
            End If
        End With
    End Sub

    ''' <summary>
    ''' While m_flgExportingToExcel is True, disabling and re-enabling the combo closes the list as
    ''' it opens. Focus then puts keyboard focus back on the combo, because disabling a control
    ''' moves focus away. The selection therefore stays as it was for the whole export.
    ''' </summary>
    Private Sub cboDBYearFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBYearFrom.DropDown
        If m_flgExportingToExcel = True Then
            cboDBYearFrom.Enabled = False
            cboDBYearFrom.Enabled = True
            cboDBYearFrom.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same close-on-open pattern as cboDBYearFrom_DropDown, applied to the month-from selector.
    ''' </summary>
    Private Sub cboDBMonthFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBMonthFrom.DropDown
        If m_flgExportingToExcel = True Then
            cboDBMonthFrom.Enabled = False
            cboDBMonthFrom.Enabled = True
            cboDBMonthFrom.Focus()
        End If
    End Sub

    Private Sub cboDBDayFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBDayFrom.DropDown
        If m_flgExportingToExcel = True Then
            cboDBDayFrom.Enabled = False
            cboDBDayFrom.Enabled = True
            cboDBDayFrom.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The "To" date and time combos repeat the same pattern, so neither end of the date range can
    ''' be changed during an export.
    ''' </summary>
    Private Sub cboDBYearTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBYearTo.DropDown
        If m_flgExportingToExcel = True Then
            cboDBYearTo.Enabled = False
            cboDBYearTo.Enabled = True
            cboDBYearTo.Focus()
        End If
    End Sub

    Private Sub cboDBMonthTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBMonthTo.DropDown
        If m_flgExportingToExcel = True Then
            cboDBMonthTo.Enabled = False
            cboDBMonthTo.Enabled = True
            cboDBMonthTo.Focus()
        End If
    End Sub

    Private Sub cboDBDayTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBDayTo.DropDown
        If m_flgExportingToExcel = True Then
            cboDBDayTo.Enabled = False
            cboDBDayTo.Enabled = True
            cboDBDayTo.Focus()
        End If
    End Sub

    Private Sub cboDBHourFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBHourFrom.DropDown
        If m_flgExportingToExcel = True Then
            cboDBHourFrom.Enabled = False
            cboDBHourFrom.Enabled = True
            cboDBHourFrom.Focus()
        End If
    End Sub

    Private Sub cboDBMinFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBMinFrom.DropDown
        If m_flgExportingToExcel = True Then
            cboDBMinFrom.Enabled = False
            cboDBMinFrom.Enabled = True
            cboDBMinFrom.Focus()
        End If
    End Sub

    Private Sub cboDBHourTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBHourTo.DropDown
        If m_flgExportingToExcel = True Then
            cboDBHourTo.Enabled = False
            cboDBHourTo.Enabled = True
            cboDBHourTo.Focus()
        End If
    End Sub

    Private Sub cboDBMinTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBMinTo.DropDown
        If m_flgExportingToExcel = True Then
            cboDBMinTo.Enabled = False
            cboDBMinTo.Enabled = True
            cboDBMinTo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' COM, ID, status, settings and protocol filters are frozen during an export in the same way.
    ''' </summary>
    Private Sub cboDBCOM_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBCOM.DropDown
        If m_flgExportingToExcel = True Then
            cboDBCOM.Enabled = False
            cboDBCOM.Enabled = True
            cboDBCOM.Focus()
        End If
    End Sub

    Private Sub cboDBID_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBID.DropDown
        If m_flgExportingToExcel = True Then
            cboDBID.Enabled = False
            cboDBID.Enabled = True
            cboDBID.Focus()
        End If
    End Sub

    Private Sub cboDBStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBStatus.DropDown
        If m_flgExportingToExcel = True Then
            cboDBStatus.Enabled = False
            cboDBStatus.Enabled = True
            cboDBStatus.Focus()
        End If
    End Sub

    Private Sub cboDBSettings_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBSettings.DropDown
        If m_flgExportingToExcel = True Then
            cboDBSettings.Enabled = False
            cboDBSettings.Enabled = True
            cboDBSettings.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Last of the DropDown guards. Any new filter combo needs the same handler to stay locked
    ''' while exporting.
    ''' </summary>
    Private Sub cboDBProtocol_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBProtocol.DropDown
        If m_flgExportingToExcel = True Then
            cboDBProtocol.Enabled = False
            cboDBProtocol.Enabled = True
            cboDBProtocol.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Undoes cmdDBWrite_Click. It clears both write flags, restores the controls that Write
    ''' disabled, shows the controller tab again at position 1 and clears the status text.
    ''' </summary>
    Private Sub cmdDBStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDBStop.Click
        ' Clearing m_flgWriteToDB stops further writes. m_flgResetWriting is cleared with it, so
        ' the next Write click sets both flags afresh.
        m_flgWriteToDB = False
        m_flgResetWriting = False

        ' These five Enabled values are the exact inverse of those in cmdDBWrite_Click. If a
        ' control is added to one list, add it to the other as well, or it stays locked or
        ' unlocked after a stop.
        cmdDBWrite.Enabled = True
        cmdDBStop.Enabled = False
        cmdOpenDB.Enabled = True
        txtInterval.Enabled = True
        cboInterval.Enabled = True

        '--- Display Controller tab
        ShowTabPage(SSTabController, TabTagName, 1)

        Status2.Text = ""

        ' The warning appears only after the UI has been reset. Space(6) pads the message text, as
        ' in the other message boxes here.
        If m_flgMandatoryStop = True Then
            MsgBox(g_strDBStopInsert & Space(6), MsgBoxStyle.Exclamation, "ATC")
            ' Resetting the flag means a later manual stop shows no warning.
            m_flgMandatoryStop = False
        End If
    End Sub

    ''' <summary>
    ''' Starts database logging. Nothing happens unless a controller was found. When one was, the
    ''' order is: check the database size, set the write flags, lock the settings controls, hide the
    ''' controller tab, capture the firmware text, normalize the interval and set the status text.
    ''' </summary>
    Private Sub cmdDBWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDBWrite.Click
        ' With no controller found, only the localized string "9002" and the database file name
        ' are shown, and no state changes. So Stop stays disabled and the flags remain False.
        If g_flgARControllerFound = False Then
            MsgBox(LoadLangString("9002") & " " & f_sDatabaseFile & Space(6), MsgBoxStyle.Critical, "ATC")
        Else
            ' The size check for "ARController" runs before any flag is set, so it sees the state
            ' from before logging began.
            Call modOperationMDI.CheckDBSize("ARController")

            m_flgWriteToDB = True
            m_flgResetWriting = True

            cmdDBWrite.Enabled = False
            cmdDBStop.Enabled = True
            cmdOpenDB.Enabled = False
            txtInterval.Enabled = False
            cboInterval.Enabled = False

            '--- Hide Controller tab
            HideTabPage(SSTabController, TabTagName)

            ' The firmware text is read once, at start. Later edits to ControllerRtcForm.txtVer do
            ' not affect this logging run.
            m_sFirmware = ControllerRtcForm.txtVer.Text

            ' Val keeps only the leading number and writes it back to the box. For example,
            ' "12abc" becomes 12 and "abc" or an empty box becomes 0, which the lower bounds below
            ' then raise.
            txtInterval.Text = Val(txtInterval.Text)
            ' Only the exact text "sec" selects seconds mode. Any other text, including an empty
            ' combo, is treated as minutes.
            If cboInterval.Text = "sec" Then
                ' Five seconds is the floor: "3" becomes 5. A fraction such as "7.6" is rounded by
                ' CInt to 8 for m_iIntervalSecond, while the box still shows 7.6.
                If CInt(txtInterval.Text) < 5 Then txtInterval.Text = 5
                m_iIntervalSecond = CInt(txtInterval.Text)
            Else
                ' In minutes mode, anything below 1 becomes 1 minute. For example, "2" gives 2 * 60 = 120
                ' seconds.
                If CInt(txtInterval.Text) < 1 Then txtInterval.Text = 1
                ' The product is Integer arithmetic, so a minutes value above 35,791,394 exceeds
                ' the Integer range and raises an overflow.
                m_iIntervalSecond = CInt(txtInterval.Text) * 60
            End If

            ' The insert-status text is set only on the success path and is cleared again by
            ' cmdDBStop_Click.
            Status2.Text = g_strDBInsertData
        End If
    End Sub

    ''' <summary>
    ''' The signal flag is cleared first, then the form exits and is disposed. ComIsDisconnected
    ''' runs last, after disposal, so it must not depend on this form's controls.
    ''' </summary>
    Private Sub USBIsDisconnected()
        g_flgSignalFromController = False
        Call ExitForm()
        Me.Dispose()
        Call ComIsDisconnected()
    End Sub

    ''' <summary>
    ''' System information has no index range, so the hex/dec group and all three category filters
    ''' are disabled.
    ''' </summary>
    Private Sub ItemSysInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemSysInfo.Click
        lblSelection.Text = sSysInfo
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = False
        cboSCateDB.Enabled = False
        cboDisplayDB.Enabled = False
    End Sub

    ''' <summary>
    ''' Each digital menu item sets the label to a category plus a 64-index block and disables
    ''' hex/dec, which applies only to analog values. Both category combos are enabled. cboDisplayDB
    ''' is enabled only when cboMCateDB is not "All": with "All" selected it is disabled, and with
    ''' any other category it is enabled.
    ''' </summary>
    Private Sub ItemI1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemI1.Click
        lblSelection.Text = DigitalInputCategory & " (0 ~ 63)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        ' The IIf is equivalent to Not (cboMCateDB.Text = "All"). It is evaluated only when the
        ' item is clicked, so changing cboMCateDB afterwards does not update cboDisplayDB here.
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemI2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemI2.Click
        lblSelection.Text = DigitalInputCategory & " (64 ~ 127)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemI3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemI3.Click
        lblSelection.Text = DigitalInputCategory & " (128 ~ 191)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemI4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemI4.Click
        ' The four input blocks together cover indices 0 to 255 in steps of 64.
        lblSelection.Text = DigitalInputCategory & " (192 ~ 255)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemO1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemO1.Click
        ' Output items cover only two blocks, indices 0 to 127.
        lblSelection.Text = DigitalOutputCategory & " (0 ~ 63)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemO2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemO2.Click
        lblSelection.Text = DigitalOutputCategory & " (64 ~ 127)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemIFOn1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemIFOn1.Click
        ' The force-on and force-off items use fixed English label text. The plain input, output
        ' and flag items build their labels from the category variables instead.
        lblSelection.Text = "Digital Input Force On (0 ~ 63)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemIFOn2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemIFOn2.Click
        lblSelection.Text = "Digital Input Force On (64 ~ 127)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemIFOn3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemIFOn3.Click
        lblSelection.Text = "Digital Input Force On (128 ~ 191)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemIFOn4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemIFOn4.Click
        lblSelection.Text = "Digital Input Force On (192 ~ 255)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemIFOff1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemIFOff1.Click
        lblSelection.Text = "Digital Input Force Off (0 ~ 63)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemIFOff2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemIFOff2.Click
        lblSelection.Text = "Digital Input Force Off (64 ~ 127)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemIFOff3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemIFOff3.Click
        lblSelection.Text = "Digital Input Force Off (128 ~ 191)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemIFOff4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemIFOff4.Click
        lblSelection.Text = "Digital Input Force Off (192 ~ 255)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemOFOn1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemOFOn1.Click
        ' Output force items, like plain outputs, cover only indices 0 to 127.
        lblSelection.Text = "Digital Output Force On (0 ~ 63)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemOFOn2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemOFOn2.Click
        lblSelection.Text = "Digital Output Force On (64 ~ 127)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemOFOff1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemOFOff1.Click
        lblSelection.Text = "Digital Output Force Off (0 ~ 63)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemOFOff2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemOFOff2.Click
        lblSelection.Text = "Digital Output Force Off (64 ~ 127)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM1.Click
        ' Flag items extend to eight blocks, covering indices 0 to 511.
        lblSelection.Text = DigitalFlagCategory & " (0 ~ 63)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM2.Click
        lblSelection.Text = DigitalFlagCategory & " (64 ~ 127)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM3.Click
        lblSelection.Text = DigitalFlagCategory & " (128 ~ 191)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM4.Click
        lblSelection.Text = DigitalFlagCategory & " (192 ~ 255)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM5.Click
        lblSelection.Text = DigitalFlagCategory & " (256 ~ 319)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM6.Click
        lblSelection.Text = DigitalFlagCategory & " (320 ~ 383)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM7.Click
        lblSelection.Text = DigitalFlagCategory & " (384 ~ 447)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM8.Click
        lblSelection.Text = DigitalFlagCategory & " (448 ~ 511)"
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    ''' <summary>
    ''' Like system information, shift registers disable the hex/dec group and all three category
    ''' filters.
    ''' </summary>
    Private Sub ItemShiftRegisters_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemShiftRegisters.Click
        lblSelection.Text = sShiftRegister
        grpHexDec.Enabled = False

        cboMCateDB.Enabled = False
        cboSCateDB.Enabled = False
        cboDisplayDB.Enabled = False
    End Sub

    ''' <summary>
    ''' Analog items enable grpHexDec so the values can be shown in hex or decimal. The category
    ''' filters follow the same rule as the digital items.
    ''' </summary>
    Private Sub ItemAI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAI.Click
        lblSelection.Text = AnalogInputCategory & " (0 ~ 63)"
        grpHexDec.Enabled = True

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAO.Click
        ' Analog output has a single block of 32 indices, 0 to 31, rather than 64.
        lblSelection.Text = AnalogOutputCategory & " (0 ~ 31)"
        grpHexDec.Enabled = True

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM1.Click
        ' The analog flag items mirror the digital flag blocks, eight ranges of 64 covering
        ' indices 0 to 511.
        lblSelection.Text = AnalogFlagCategory & " (0 ~ 63)"
        grpHexDec.Enabled = True

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM2.Click
        lblSelection.Text = AnalogFlagCategory & " (64 ~ 127)"
        grpHexDec.Enabled = True

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM3.Click
        lblSelection.Text = AnalogFlagCategory & " (128 ~ 191)"
        grpHexDec.Enabled = True

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM4.Click
        lblSelection.Text = AnalogFlagCategory & " (192 ~ 255)"
        grpHexDec.Enabled = True

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM5.Click
        lblSelection.Text = AnalogFlagCategory & " (256 ~ 319)"
        grpHexDec.Enabled = True

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM6.Click
        lblSelection.Text = AnalogFlagCategory & " (320 ~ 383)"
        grpHexDec.Enabled = True

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM7.Click
        lblSelection.Text = AnalogFlagCategory & " (384 ~ 447)"
        grpHexDec.Enabled = True

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM8.Click
        ' Last analog flag block, indices 448 to 511. Its enable rules match the other analog
        ' items.
        lblSelection.Text = AnalogFlagCategory & " (448 ~ 511)"
        grpHexDec.Enabled = True

        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    ''' <summary>
    ''' While either m_sMainAction or m_sAction is non-empty, any other tab the user picks is
    ''' replaced by TabController, and window updates are locked first.
    ''' </summary>
    Private Sub SSTabMain_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles SSTabMain.Selected
        ' Not has lower precedence than =, so each test reads Not (value = ""), meaning the
        ' condition holds when either string is non-empty.
        If Not m_sMainAction = "" Or Not m_sAction = "" Then
            LockWindowUpdate(CLng(Me.Handle))
            ' Setting SelectedTab raises Selected again. On that second pass the page is
            ' TabController, so no further switch happens and the handler does not loop.
            If Not e.TabPage Is TabController Then SSTabMain.SelectedTab = TabController
        End If
    End Sub

End Class
