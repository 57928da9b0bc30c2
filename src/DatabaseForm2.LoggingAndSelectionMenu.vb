' Handles part of a form's behaviour: it recolours database grid rows after sorting, keeps filter
' drop-downs from opening while an Excel export runs, and starts or stops periodic database
' writing. It also updates the selection label and filter controls when a memory-area menu item is
' chosen, and keeps the main tabs pinned while an action is pending. cmdDBWrite_Click and
' cmdDBStop_Click flip m_flgWriteToDB and m_flgResetWriting and the same set of controls in
' opposite directions, so a change to one needs the mirror change in the other. Starting writing
' also fixes the firmware snapshot and the interval in seconds for the run.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports System.Drawing.Color
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Management

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Interval in seconds, worked out by cmdDBWrite_Click from txtInterval and cboInterval. After
    ''' a successful start it is at least 5, or at least 60 when minutes are chosen.
    ''' </summary>
    Dim m_iIntervalSecond As Integer
    ''' <summary>
    ''' Read and cleared only by cmdDBStop_Click here. When it is True, the next stop shows the
    ''' forced-stop message once.
    ''' </summary>
    Dim m_flgMandatoryStop As Boolean
    ''' <summary>
    ''' Firmware text taken from the calibration form each time writing starts. It keeps its last
    ''' value after a stop.
    ''' </summary>
    Private m_sFirmware As String

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Runs after every sort and walks each row, setting its text colour from the cell at index 6
    ''' (the seventh column). Only an exact "Disconnected" gives red. Any other value gives black,
    ''' including a null cell, which compares as an empty string under Option Strict Off.
    ''' </summary>
    Private Sub GridDatabase_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDatabase.Sorted
        Dim iRowIndex As Integer

        With GridDatabase
            If .RowCount > 0 Then
                For iRowIndex = 0 To .RowCount - 1
                    If .Rows(iRowIndex).Cells(6).Value = "Disconnected" Then
                        .Rows(iRowIndex).DefaultCellStyle.ForeColor = Red
                    Else
                        .Rows(iRowIndex).DefaultCellStyle.ForeColor = Black
                    End If
                Next iRowIndex
            End If
        End With
    End Sub

    ''' <summary>
    ''' While m_flgExportingToExcel is True, turning the box off and on during its own DropDown
    ''' event stops the list from being used, so the filter cannot change mid-export. Focus is set
    ''' again because disabling the box can move focus elsewhere. When no export runs, the list
    ''' opens normally.
    ''' </summary>
    Private Sub cboDBYearFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBYearFrom.DropDown
        If m_flgExportingToExcel Then
            cboDBYearFrom.Enabled = False
            cboDBYearFrom.Enabled = True
            cboDBYearFrom.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same export guard as the year box, for the start month.
    ''' </summary>
    Private Sub cboDBMonthFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBMonthFrom.DropDown
        If m_flgExportingToExcel Then
            cboDBMonthFrom.Enabled = False
            cboDBMonthFrom.Enabled = True
            cboDBMonthFrom.Focus()
        End If
    End Sub

    Private Sub cboDBDayFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBDayFrom.DropDown
        If m_flgExportingToExcel Then
            cboDBDayFrom.Enabled = False
            cboDBDayFrom.Enabled = True
            cboDBDayFrom.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The "To" date boxes repeat the export guard, so neither end of the date range can change
    ''' during an export.
    ''' </summary>
    Private Sub cboDBYearTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBYearTo.DropDown
        If m_flgExportingToExcel Then
            cboDBYearTo.Enabled = False
            cboDBYearTo.Enabled = True
            cboDBYearTo.Focus()
        End If
    End Sub

    Private Sub cboDBMonthTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBMonthTo.DropDown
        If m_flgExportingToExcel Then
            cboDBMonthTo.Enabled = False
            cboDBMonthTo.Enabled = True
            cboDBMonthTo.Focus()
        End If
    End Sub

    Private Sub cboDBDayTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBDayTo.DropDown
        If m_flgExportingToExcel Then
            cboDBDayTo.Enabled = False
            cboDBDayTo.Enabled = True
            cboDBDayTo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The hour and minute boxes for both ends of the range use the same disable, enable and focus
    ''' sequence.
    ''' </summary>
    Private Sub cboDBHourFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBHourFrom.DropDown
        If m_flgExportingToExcel Then
            cboDBHourFrom.Enabled = False
            cboDBHourFrom.Enabled = True
            cboDBHourFrom.Focus()
        End If
    End Sub

    Private Sub cboDBMinFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBMinFrom.DropDown
        If m_flgExportingToExcel Then
            cboDBMinFrom.Enabled = False
            cboDBMinFrom.Enabled = True
            cboDBMinFrom.Focus()
        End If
    End Sub

    Private Sub cboDBHourTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBHourTo.DropDown
        If m_flgExportingToExcel Then
            cboDBHourTo.Enabled = False
            cboDBHourTo.Enabled = True
            cboDBHourTo.Focus()
        End If
    End Sub

    Private Sub cboDBMinTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBMinTo.DropDown
        If m_flgExportingToExcel Then
            cboDBMinTo.Enabled = False
            cboDBMinTo.Enabled = True
            cboDBMinTo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The COM, ID, status, settings, protocol, connect, mode and IP filters share this guard. A
    ''' new filter combo needs the same handler to stay locked during export.
    ''' </summary>
    Private Sub cboDBCOM_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBCOM.DropDown
        If m_flgExportingToExcel Then
            cboDBCOM.Enabled = False
            cboDBCOM.Enabled = True
            cboDBCOM.Focus()
        End If
    End Sub

    Private Sub cboDBID_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBID.DropDown
        If m_flgExportingToExcel Then
            cboDBID.Enabled = False
            cboDBID.Enabled = True
            cboDBID.Focus()
        End If
    End Sub

    Private Sub cboDBStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBStatus.DropDown
        If m_flgExportingToExcel Then
            cboDBStatus.Enabled = False
            cboDBStatus.Enabled = True
            cboDBStatus.Focus()
        End If
    End Sub

    Private Sub cboDBSettings_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBSettings.DropDown
        If m_flgExportingToExcel Then
            cboDBSettings.Enabled = False
            cboDBSettings.Enabled = True
            cboDBSettings.Focus()
        End If
    End Sub

    Private Sub cboDBProtocol_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBProtocol.DropDown
        If m_flgExportingToExcel Then
            cboDBProtocol.Enabled = False
            cboDBProtocol.Enabled = True
            cboDBProtocol.Focus()
        End If
    End Sub

    Private Sub cboDBConnect_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBConnect.DropDown
        If m_flgExportingToExcel Then
            cboDBConnect.Enabled = False
            cboDBConnect.Enabled = True
            cboDBConnect.Focus()
        End If
    End Sub

    Private Sub cboDBMode_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBMode.DropDown
        If m_flgExportingToExcel Then
            cboDBMode.Enabled = False
            cboDBMode.Enabled = True
            cboDBMode.Focus()
        End If
    End Sub

    Private Sub cboDBIP_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBIP.DropDown
        If m_flgExportingToExcel Then
            cboDBIP.Enabled = False
            cboDBIP.Enabled = True
            cboDBIP.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Undoes what cmdDBWrite_Click set up: both write flags go False, the write, open and interval
    ''' controls are enabled again, Stop is disabled, and the tab page hidden at start is shown
    ''' again as index 2.
    ''' </summary>
    Private Sub cmdDBStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDBStop.Click
        m_flgWriteToDB = False
        m_flgResetWriting = False

        cmdDBWrite.Enabled = True
        cmdDBStop.Enabled = False
        cmdOpenDB.Enabled = True
        txtInterval.Enabled = True
        cboInterval.Enabled = True

        Call ShowTabPage(SSTabController, TabTagName, 2)
        Status2.Text = ""

        ' The message box is modal, so the flag is cleared only after the user dismisses it. A
        ' later manual stop then stays silent.
        If m_flgMandatoryStop Then
            MsgBox(g_strDBStopInsert & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            m_flgMandatoryStop = False
        End If
    End Sub

    ''' <summary>
    ''' Starts periodic writing, but only when g_flgARControllerFound is True. Otherwise it shows an
    ''' error naming f_sDatabaseFile and changes nothing. CheckDBSize runs before the flags are set.
    ''' The interval controls are disabled so the value worked out here cannot change until Stop.
    ''' </summary>
    Private Sub cmdDBWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDBWrite.Click
        If g_flgARControllerFound = False Then
            MsgBox(LoadLangString("9002") & " " & f_sDatabaseFile & Space(6), MsgBoxStyle.Critical, "DRADETO")
            Exit Sub
        End If

        ' Called on every start, before any flag is raised.
        Call CheckDBSize("ARController")

        ' Both flags are raised together. cmdDBStop_Click clears both.
        m_flgWriteToDB = True
        m_flgResetWriting = True

        cmdDBWrite.Enabled = False
        cmdDBStop.Enabled = True
        cmdOpenDB.Enabled = False
        txtInterval.Enabled = False
        cboInterval.Enabled = False

        ' Hidden here and shown again by cmdDBStop_Click.
        Call HideTabPage(SSTabController, TabTagName)

        ' The firmware text is captured once at start. Later edits to ControllerCalibrationForm.txtVer are not
        ' picked up until the next start.
        m_sFirmware = ControllerCalibrationForm.txtVer.Text

        ' Val reads only the leading numeric part, so "12abc" becomes "12" and an empty box
        ' becomes "0". The box then holds a plain number for the CInt calls below. A decimal stays
        ' decimal: "7.6" stays in the box, while CInt rounds it to 8.
        txtInterval.Text = CStr(Val(txtInterval.Text))

        ' Only the exact text "sec" means seconds. Any other unit text, including empty, is
        ' treated as minutes.
        If cboInterval.Text = "sec" Then
            ' Values under 5 are raised to 5 and written back, so the box shows the interval
            ' actually used. For example, "2" becomes 5 seconds. CInt throws OverflowException for
            ' numbers beyond the Integer range.
            If CInt(txtInterval.Text) < 5 Then
                txtInterval.Text = 5
            End If
            ' Seconds are used as entered, for example "30" gives 30.
            m_iIntervalSecond = CInt(txtInterval.Text)
        Else
            ' In minutes 0 or less is raised to 1, so blank or non-numeric input still
            ' gives 60 seconds. For example, "abc" becomes 0, then 1, then 60.
            If CInt(txtInterval.Text) <= 0 Then
                txtInterval.Text = 1
            End If
            ' Minutes are converted to seconds, for example 3 gives 180. Minute values above
            ' 35791394 overflow the Integer product and throw.
            m_iIntervalSecond = CInt(txtInterval.Text) * 60
        End If

        'Start insert data to database
        Status2.Text = g_strDBInsertData
    End Sub

    ''' <summary>
    ''' Tears the form down after the USB link is lost. The signal flag is cleared before ExitForm.
    ''' ComIsDisconnected runs after Me.Dispose, so it must not rely on this form's controls.
    ''' </summary>
    Private Sub USBIsDisconnected()
        g_flgSignalFromController = False
        Call ExitForm()
        Me.Dispose()
        Call ComIsDisconnected()
    End Sub

    ''' <summary>
    ''' System info and shift registers are the only items that disable all three category boxes as
    ''' well as the hex/decimal group.
    ''' </summary>
    Private Sub ItemSysInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemSysInfo.Click
        lblSelection.Text = sSysInfo
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = False
        cboSCateDB.Enabled = False
        cboDisplayDB.Enabled = False
    End Sub

    ''' <summary>
    ''' Each digital menu item follows this pattern: the label shows the area name plus its index
    ''' range, hex/decimal is off, and the main and sub category boxes are on. The display box is
    ''' enabled only when the main category is not exactly "All". Inputs come in four 64-wide blocks
    ''' from 0 to 255.
    ''' </summary>
    Private Sub ItemI1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemI1.Click
        lblSelection.Text = _digitalInputLabel & " (0 ~ 63)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        ' The display box state depends on the main category text at click time only. Changing the
        ' main category later does not update it here.
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemI2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemI2.Click
        lblSelection.Text = _digitalInputLabel & " (64 ~ 127)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemI3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemI3.Click
        lblSelection.Text = _digitalInputLabel & " (128 ~ 191)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemI4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemI4.Click
        lblSelection.Text = _digitalInputLabel & " (192 ~ 255)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    ''' <summary>
    ''' Outputs have two 64-wide blocks, covering 0 to 127.
    ''' </summary>
    Private Sub ItemO1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemO1.Click
        lblSelection.Text = _digitalOutputLabel & " (0 ~ 63)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemO2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemO2.Click
        lblSelection.Text = _digitalOutputLabel & " (64 ~ 127)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    ''' <summary>
    ''' Forced-input items use fixed English text instead of a label field, so their text does not
    ''' follow the other area labels.
    ''' </summary>
    Private Sub ItemIFOn1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemIFOn1.Click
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

    ''' <summary>
    ''' Forced outputs have two blocks, like the plain outputs.
    ''' </summary>
    Private Sub ItemOFOn1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemOFOn1.Click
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

    ''' <summary>
    ''' Flags have eight blocks. Block n covers 64(n-1) to 64n-1, for example M5 gives 256 to 319
    ''' and M8 gives 448 to 511.
    ''' </summary>
    Private Sub ItemM1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM1.Click
        lblSelection.Text = _digitalFlagLabel & " (0 ~ 63)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM2.Click
        lblSelection.Text = _digitalFlagLabel & " (64 ~ 127)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM3.Click
        lblSelection.Text = _digitalFlagLabel & " (128 ~ 191)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM4.Click
        lblSelection.Text = _digitalFlagLabel & " (192 ~ 255)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM5.Click
        lblSelection.Text = _digitalFlagLabel & " (256 ~ 319)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM6.Click
        lblSelection.Text = _digitalFlagLabel & " (320 ~ 383)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM7.Click
        lblSelection.Text = _digitalFlagLabel & " (384 ~ 447)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemM8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemM8.Click
        lblSelection.Text = _digitalFlagLabel & " (448 ~ 511)"
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    ''' <summary>
    ''' Like system info, shift registers leave every filter disabled.
    ''' </summary>
    Private Sub ItemShiftRegisters_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemShiftRegisters.Click
        lblSelection.Text = sShiftRegister
        grpHexDec.Enabled = False
        cboMCateDB.Enabled = False
        cboSCateDB.Enabled = False
        cboDisplayDB.Enabled = False
    End Sub

    ''' <summary>
    ''' Analog items are the only ones that enable the hex/decimal group. The category rules match
    ''' the digital items.
    ''' </summary>
    Private Sub ItemAI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAI.Click
        lblSelection.Text = _analogInputLabel & " (0 ~ 63)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    ''' <summary>
    ''' Analog output is the only range that is 32 wide, covering 0 to 31.
    ''' </summary>
    Private Sub ItemAO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAO.Click
        lblSelection.Text = _analogOutputLabel & " (0 ~ 31)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    ''' <summary>
    ''' Analog flags use the same eight 64-wide blocks as the digital flags, up to 511.
    ''' </summary>
    Private Sub ItemAM1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM1.Click
        lblSelection.Text = _analogFlagLabel & " (0 ~ 63)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM2.Click
        lblSelection.Text = _analogFlagLabel & " (64 ~ 127)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM3.Click
        lblSelection.Text = _analogFlagLabel & " (128 ~ 191)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM4.Click
        lblSelection.Text = _analogFlagLabel & " (192 ~ 255)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM5.Click
        lblSelection.Text = _analogFlagLabel & " (256 ~ 319)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM6.Click
        lblSelection.Text = _analogFlagLabel & " (320 ~ 383)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM7.Click
        lblSelection.Text = _analogFlagLabel & " (384 ~ 447)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    Private Sub ItemAM8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemAM8.Click
        lblSelection.Text = _analogFlagLabel & " (448 ~ 511)"
        grpHexDec.Enabled = True
        cboMCateDB.Enabled = True
        cboSCateDB.Enabled = True
        cboDisplayDB.Enabled = IIf(cboMCateDB.Text = "All", False, True)
    End Sub

    ''' <summary>
    ''' While either m_sMainAction or m_sAction is non-empty, any tab the user picks is replaced by
    ''' TabController. Setting SelectedTab raises Selected again with TabController as the page, and
    ''' the inner check stops that second pass from switching again. LockWindowUpdate is called with
    ''' the form's handle whenever an action is pending, even when the controller tab itself was
    ''' chosen.
    ''' </summary>
    Private Sub SSTabMain_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles SSTabMain.Selected
        If (m_sMainAction <> "" Or m_sAction <> "") Then
            Call LockWindowUpdate(Me.Handle.ToInt64)
            If e.TabPage IsNot TabController Then
                SSTabMain.SelectedTab = TabController
            End If
        End If
    End Sub

End Class
