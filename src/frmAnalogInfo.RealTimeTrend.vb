' Drives ten real-time trend panels ("pens") and the audible alarm on the analog info form.
' TimerRealTime_Tick shifts each active pen's sample array left by one, appends the value read
' from that pen's label, and calls PaintRealTimeTrends. PaintRealTimeTrends rebuilds the pen's
' chart with value, high and low lines, updates its percent label and ten-light bar, and sets
' m_flgAlarmOnOff for that pen. TimerAlarm_Tick reads those flags and plays m_sAudioFile while any
' flag is raised and the main alarm is on; the main alarm can only be toggled while
' m_flgMainSwitchOnOff is True. InitComboBox refills the database-page and/or main-page filter
' combo boxes from the Main, SerialNumber and Firmware tables.
Imports Microsoft.Win32
Imports System
Imports System.IO
Imports System.Drawing.Printing
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Interop.Owc11

Partial Public Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

#Region "Main Page\Real Time Trend"

    ' =====================================================================================================================
    ' Subroutine Name: PaintRealTimeTrends of frmAnalogInfo
    ' Purpose: plots real time trends for selected AnalogInputs 
    '
    '    INPUT:
    '       iPen - index of real time trend (1 to 10)
    '    OUTPUT:
    '       none
    ' =====================================================================================================================
    Private Sub PaintRealTimeTrends(ByVal iPen As Integer)
        Dim i As Integer
        Dim j As Integer

        Dim fPercentL As Single
        Dim iPercentL As Integer
        Dim iLight As Integer
        Dim iMax As Integer


        ' Clearing the chart space removes the chart drawn on the previous tick, so each call
        ' builds one chart from scratch; m_ChartSpace and m_ChartRealTime are left pointing at
        ' this pen's control and chart until the next call.
        AxChartPens(iPen).Clear()
        m_ChartSpace = AxChartPens(iPen)

        '-------------------------------------------------------------------------------------------
        ' add a new chart and set series data for each line
        '-------------------------------------------------------------------------------------------
        m_ChartRealTime = m_ChartSpace.Charts.Add(0)
        m_ChartRealTime.Type = ChartChartTypeEnum.chChartTypeLine  'use line chart

        ' series 1 - data line
        m_ChartRealTime.SeriesCollection.Add(0)
        m_ChartRealTime.SeriesCollection(0).SetData(ChartDimensionsEnum.chDimSeriesNames, -2, CObj(System.Reflection.Missing.Value))
        ' All three series use the same category literal m_arrRealTimeX(iPen), so each element of
        ' the value, high and low arrays is drawn at the same x position.
        m_ChartRealTime.SeriesCollection(0).SetData(ChartDimensionsEnum.chDimCategories, ChartSpecialDataSourcesEnum.chDataLiteral, CObj(m_arrRealTimeX(iPen)))
        ' m_arrRealTimeValue(iPen) is the array TimerRealTime_Tick has just shifted and appended
        ' to, so its last element is the newest sample.
        m_ChartRealTime.SeriesCollection(0).SetData(ChartDimensionsEnum.chDimValues, -1, m_arrRealTimeValue(iPen))
        m_ChartRealTime.SeriesCollection(0).Line.Color = "Lime"
        m_ChartRealTime.SeriesCollection(0).Line.Weight = LineWeightEnum.owcLineWeightThin

        ' series 2 - high alarm line
        m_ChartRealTime.SeriesCollection.Add(1)
        m_ChartRealTime.SeriesCollection(1).SetData(ChartDimensionsEnum.chDimSeriesNames, -2, CObj(System.Reflection.Missing.Value))
        m_ChartRealTime.SeriesCollection(1).SetData(ChartDimensionsEnum.chDimCategories, ChartSpecialDataSourcesEnum.chDataLiteral, CObj(m_arrRealTimeX(iPen)))
        m_ChartRealTime.SeriesCollection(1).SetData(ChartDimensionsEnum.chDimValues, -1, m_arrHighValue(iPen))
        m_ChartRealTime.SeriesCollection(1).Line.Color = "Red"
        m_ChartRealTime.SeriesCollection(1).Line.Weight = LineWeightEnum.owcLineWeightThin

        ' series 3 - low alarm line
        m_ChartRealTime.SeriesCollection.Add(2)
        m_ChartRealTime.SeriesCollection(2).SetData(ChartDimensionsEnum.chDimSeriesNames, -2, CObj(System.Reflection.Missing.Value))
        m_ChartRealTime.SeriesCollection(2).SetData(ChartDimensionsEnum.chDimCategories, ChartSpecialDataSourcesEnum.chDataLiteral, CObj(m_arrRealTimeX(iPen)))
        m_ChartRealTime.SeriesCollection(2).SetData(ChartDimensionsEnum.chDimValues, -1, m_arrLowValue(iPen))
        m_ChartRealTime.SeriesCollection(2).Line.Color = "Yellow"
        m_ChartRealTime.SeriesCollection(2).Line.Weight = LineWeightEnum.owcLineWeightThin


        '---------------------------------------------------------------------------
        ' set lights according to current data level
        '---------------------------------------------------------------------------
        fPercentL = m_arrRealTimeValue(iPen)(m_iRealTimeTrendLength - 1) / CInt(lblMaxRight(iPen).Text)
        ' The Integer conversion rounds rather than truncates: 0.754 * 100 = 75.4 becomes 75.
        iPercentL = fPercentL * 100
        lblPercentLeft(iPen).Text = iPercentL

        ' The "/" gives a Double that is rounded to even on ties: 75 gives 8 lit lights, 65 gives
        ' 6, and a value above the maximum gives 10 or more, which lights the whole bar.
        iLight = iPercentL / 10

        ' The in-range test uses the value label, not the array sample, and includes both the high
        ' and the low limit. An out-of-range unit raises the flag that TimerAlarm_Tick polls, but
        ' only if that unit's own alarm is armed, whether or not any light is lit.
        Dim flgInRange As Boolean = CInt(lblValRight(iPen).Text) <= CInt(lblHighRight(iPen).Text) AndAlso CInt(lblValRight(iPen).Text) >= CInt(lblLowRight(iPen).Text)
        m_flgAlarmOnOff(iPen) = arrAlarm(iPen) AndAlso Not flgInRange
        ' Lights 0 to iLight - 1 are lit, green when the value is within its limits and brown when
        ' it is not; the rest are reset to grey. A negative iLight leaves all ten grey.
        For j = 0 To 9
            If j < iLight Then
                If flgInRange Then
                    arrLight(iPen)(j).BackColor = Color.LightGreen
                Else
                    arrLight(iPen)(j).BackColor = Color.Brown
                End If
            Else
                arrLight(iPen)(j).BackColor = Color.FromArgb(230, 230, 230)
            End If
        Next


        '------------------------------------------------------------------------------
        ' draw live trends for selected frames
        '------------------------------------------------------------------------------
        iMax = CInt(lblMaxRight(iPen).Text)

        ' value range on y-axis: Maximum set from form; Minimum = 0 
        m_ChartRealTime.Axes(ChartAxisPositionEnum.chAxisPositionLeft).Scaling.Maximum = iMax
        m_ChartRealTime.Axes(ChartAxisPositionEnum.chAxisPositionLeft).Scaling.Minimum = 0

        '-------------------------------------------------------------------------------------------
        ' set the appearance of the whole chart
        '-------------------------------------------------------------------------------------------
        m_ChartRealTime.PlotArea.Interior.Color = "Black"
        m_ChartRealTime.PlotArea.Border.Color = "Black"

        m_ChartRealTime.Axes(0).HasMajorGridlines = True
        m_ChartRealTime.Axes(0).MajorGridlines.Line.Color = "SlateGray"
        ' Axis 0 is the category axis here; a major unit of 3 draws a vertical gridline every
        ' third sample.
        m_ChartRealTime.Axes(0).MajorUnit = 3
        m_ChartRealTime.Axes(0).MajorGridlines.Line.Weight = LineWeightEnum.owcLineWeightThin
        m_ChartRealTime.Axes(1).HasMajorGridlines = True
        m_ChartRealTime.Axes(1).MajorGridlines.Line.Color = "SlateGray"
        ' With iMax = 500 the horizontal gridlines fall every 100, giving five bands above the
        ' fixed minimum of 0.
        m_ChartRealTime.Axes(1).MajorUnit = iMax / 5     ' 5 grid lines

        '-------------------------------------------------------------------------------------------
        ' set font for axis and tick marks
        '-------------------------------------------------------------------------------------------
        m_ChartRealTime.Axes(0).Font.Color = "White"
        m_ChartRealTime.Axes(0).Font.Size = 1   ' no labels on x-axis
        m_ChartRealTime.Axes(0).MajorTickMarks = ChartTickMarkEnum.chTickMarkInside
        m_ChartRealTime.Axes(1).Font.Color = "Black"
        m_ChartRealTime.Axes(1).Font.Size = 8
        m_ChartRealTime.Axes(1).MajorTickMarks = ChartTickMarkEnum.chTickMarkInside

    End Sub

  ''' <summary>
  ''' The direction of the toggle follows TimerRealTime.Enabled, not m_flgMainSwitchOnOff. Switching
  ''' off also stops the alarm timer and main alarm. Switching on does not restart the alarm timer
  ''' or update lblRTStatusII, so the alarm must be re-enabled with cmdMainAlarm.
  ''' </summary>
  Private Sub cmdMainSwitch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMainSwitch.Click

        Dim i As Integer
    Dim j As Integer
    Dim k As Integer


    ' main switch off
    If TimerRealTime.Enabled = True Then

      TimerRealTime.Enabled = False
      m_flgMainSwitchOnOff = False
      cmdMainSwitch.Image = Image16.Images(5)

      ' Per-pen m_flgAlarmOnOff values are not cleared here; the alarm stays silent because
      ' TimerAlarm is stopped and TimerAlarm_Tick exits while m_flgMainAlarmOnOff is False.
      TimerAlarm.Enabled = False
      m_flgMainAlarmOnOff = False
      cmdMainAlarm.Image = Image16.Images(7)

      lblRTStatus.Text = LoadLangString("0153") + " : " + LoadLangString("0271")
      lblRTStatusII.Text = LoadLangString("0153") + " : " + LoadLangString("0271")

      For i = 1 To 10
        lblPercentLeft(i).Text = 0 ' * percent
        For j = 0 To 9
          arrLight(i)(j).BackColor = Color.FromArgb(230, 230, 230)
        Next

        ' arrSwitch still holds the state from before the toggle here, so only pens that were
        ' switched on are disarmed; the loop below then rewrites arrSwitch.
        If arrSwitch(i) = True Then
          cmdAlarm(i).Image = Image16.Images(9)
          arrAlarm(i) = False
        End If
      Next

    Else    ' main switch on

      TimerRealTime.Enabled = True
      m_flgMainSwitchOnOff = True
      cmdMainSwitch.Image = Image16.Images(4)

      lblRTStatus.Text = LoadLangString("0153") + " : " + LoadLangString("0272")

    End If

    ' After either branch, each pen's switch follows the real-time timer, except pens whose data
    ' label reads "None", which are always switched off.
    For k = 1 To 10

      If lblDataRight(k).Text = "None" Then
        cmdSwitch(k).Image = Image16.Images(5)
        arrSwitch(k) = False
      Else
        cmdSwitch(k).Image = IIf(TimerRealTime.Enabled = True, Image16.Images(4), Image16.Images(5))
        arrSwitch(k) = TimerRealTime.Enabled
      End If
    Next

  End Sub


    ''' <summary>
    ''' Stores the chosen path in m_sAudioFile for TimerAlarm_Tick and writes it alone to Alarm.txt
    ''' in the startup folder, replacing any earlier content, using the system default encoding.
    ''' </summary>
    Private Sub cmdAudioFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAudioFile.Click

        Dim fd As OpenFileDialog
        Dim flgMainSwitch As Boolean

    ' While this flag is False, cmdMainAlarm_Click shows a message and does not toggle. The flag
    ' is restored to its earlier value on both exits from the dialog.
    flgMainSwitch = m_flgMainSwitchOnOff
    m_flgMainSwitchOnOff = False

        fd = OpenAudioFile
        fd.Title = LoadLangString("9017") 'Open Audio Dialog
        fd.AddExtension = True
        fd.Filter = "Audio Files(*.wav;*.mp3;*.wma;*.mid)|*.wav;*.mp3;*.wma;*.mid"
        ' The dialog opens with the current alarm file preselected; cancelling leaves m_sAudioFile
        ' and Alarm.txt unchanged.
        fd.FileName = m_sAudioFile
        If fd.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            m_flgMainSwitchOnOff = flgMainSwitch
            Exit Sub
        End If

        m_flgMainSwitchOnOff = flgMainSwitch
        m_sAudioFile = fd.FileName
    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\Alarm.txt", fd.FileName, False, System.Text.Encoding.Default)
        ' OpenAudioFile is a dialog held by the form; clearing fd only drops the local reference.
        fd = Nothing
    End Sub

  ''' <summary>
  ''' Toggles the alarm timer only while the real-time switch is on; the direction follows
  ''' TimerAlarm.Enabled. Each per-pen alarm is then updated to match.
  ''' </summary>
  Private Sub cmdMainAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMainAlarm.Click


    Dim i As Integer

    If m_flgMainSwitchOnOff = False Then

      MsgBox(LoadLangString("9059") + Space(6) + vbNewLine + LoadLangString("9060") + Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
      Exit Sub
    End If

    If TimerAlarm.Enabled = True Then

      TimerAlarm.Enabled = False
      m_flgMainAlarmOnOff = False
      cmdMainAlarm.Image = Image16.Images(7)

      lblRTStatusII.Text = LoadLangString("0153") + " : " + LoadLangString("0271")
    Else

      TimerAlarm.Enabled = True
      m_flgMainAlarmOnOff = True
      cmdMainAlarm.Image = Image16.Images(6)

      lblRTStatusII.Text = LoadLangString("0153") + " : " + LoadLangString("0272")
    End If

    ' Pens whose data label reads "None" are always disarmed; other pens follow the alarm timer
    ' only if their switch is on, and switched-off pens keep their previous arrAlarm value.
    For i = 1 To 10
      If lblDataRight(i).Text = "None" Then
        cmdAlarm(i).Image = Image16.Images(9)
        arrAlarm(i) = False
      Else

        If arrSwitch(i) = True Then
          cmdAlarm(i).Image = IIf(TimerAlarm.Enabled = True, Image16.Images(8), Image16.Images(9))
          arrAlarm(i) = TimerAlarm.Enabled
        End If
      End If
    Next

  End Sub


    ' =====================================================================================================================
    ' Subroutine Name: TimerRealTime_Tick of frmAnalogInfo
    ' Purpose: retrieve data, update real time record array and call the subroutine for painting
    '
    '    INPUT:
    '       sender
    '       e
    '    OUTPUT:
    '       none
    ' =====================================================================================================================
    Private Sub TimerRealTime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRealTime.Tick

        ' The ten blocks differ only in the pen index. A pen with an empty data label is neither
        ' sampled nor repainted. Shifting left drops the oldest sample, e.g. with length 5,
        ' [a,b,c,d,e] becomes [b,c,d,e,new].
        If lblDataR1.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(1)(i - 1) = m_arrRealTimeValue(1)(i)
            Next
            ' CInt throws on a non-numeric value label, which ends the tick and leaves the
            ' remaining pens unchanged until the next tick.
            m_arrRealTimeValue(1)(m_iRealTimeTrendLength - 1) = CInt(lblValR1.Text)
            PaintRealTimeTrends(1)
        End If

        If lblDataR2.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(2)(i - 1) = m_arrRealTimeValue(2)(i)
            Next
            m_arrRealTimeValue(2)(m_iRealTimeTrendLength - 1) = CInt(lblValR2.Text)
            PaintRealTimeTrends(2)
        End If

        If lblDataR3.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(3)(i - 1) = m_arrRealTimeValue(3)(i)
            Next
            m_arrRealTimeValue(3)(m_iRealTimeTrendLength - 1) = CInt(lblValR3.Text)
            PaintRealTimeTrends(3)
        End If

        If lblDataR4.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(4)(i - 1) = m_arrRealTimeValue(4)(i)
            Next
            m_arrRealTimeValue(4)(m_iRealTimeTrendLength - 1) = CInt(lblValR4.Text)
            PaintRealTimeTrends(4)
        End If

        If lblDataR5.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(5)(i - 1) = m_arrRealTimeValue(5)(i)
            Next
            m_arrRealTimeValue(5)(m_iRealTimeTrendLength - 1) = CInt(lblValR5.Text)
            PaintRealTimeTrends(5)
        End If

        If lblDataR6.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(6)(i - 1) = m_arrRealTimeValue(6)(i)
            Next
            m_arrRealTimeValue(6)(m_iRealTimeTrendLength - 1) = CInt(lblValR6.Text)
            PaintRealTimeTrends(6)
        End If

        If lblDataR7.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(7)(i - 1) = m_arrRealTimeValue(7)(i)
            Next
            m_arrRealTimeValue(7)(m_iRealTimeTrendLength - 1) = CInt(lblValR7.Text)
            PaintRealTimeTrends(7)
        End If

        If lblDataR8.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(8)(i - 1) = m_arrRealTimeValue(8)(i)
            Next
            m_arrRealTimeValue(8)(m_iRealTimeTrendLength - 1) = CInt(lblValR8.Text)
            PaintRealTimeTrends(8)
        End If

        If lblDataR9.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(9)(i - 1) = m_arrRealTimeValue(9)(i)
            Next
            m_arrRealTimeValue(9)(m_iRealTimeTrendLength - 1) = CInt(lblValR9.Text)
            PaintRealTimeTrends(9)
        End If

        If lblDataR10.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(10)(i - 1) = m_arrRealTimeValue(10)(i)
            Next
            m_arrRealTimeValue(10)(m_iRealTimeTrendLength - 1) = CInt(lblValR10.Text)
            PaintRealTimeTrends(10)
        End If


    End Sub

  ' =====================================================================================================================
  ' Subroutine Name: TimerAlarm_Tick of frmAnalogInfo
  ' Purpose: checks on main alarm state; checks if any frmAnalogInfo unit is in alarms; if none, exit; if happens,
  '          plays the chosen alarm audio file
  '
  '    INPUT:
  '       sender
  '       e
  '    OUTPUT:
  '       none
  ' =====================================================================================================================
  Private Sub TimerAlarm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAlarm.Tick

    Dim flgAlarmed As Boolean
    Dim i As Integer

    ' Nothing plays unless the main alarm is on and at least one pen has raised m_flgAlarmOnOff in
    ' PaintRealTimeTrends.
    If m_flgMainAlarmOnOff = False Then
      Exit Sub
    End If

    flgAlarmed = False
    For i = 1 To 10
      If m_flgAlarmOnOff(i) = True Then
        flgAlarmed = True
        Exit For
      End If
    Next

    If flgAlarmed = False Then
      Exit Sub
    End If

        ' Any error from here on, such as an empty, missing or unplayable m_sAudioFile, jumps to
        ' PlayFinish, where it is cleared. The timer keeps running and tries again on the next
        ' tick.
        On Error GoTo PlayFinish

        ' A new filter graph is built on each tick; the previous one is stopped and released
        ' first.
        If objControlPlay IsNot Nothing Then
            objControlPlay.Stop()
            If System.Runtime.InteropServices.Marshal.IsComObject(objControlPlay) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objControlPlay)
        End If
        ' A new filter graph is built and the file is rendered on each tick.
        objControlPlay = New QuartzTypeLib.FilgraphManager
        objControlPlay.RenderFile(m_sAudioFile)
        objPositionPlay = CType(objControlPlay, QuartzTypeLib.IMediaPosition)
        ' Duration is in seconds, so a 2.5 s clip gives an interval of 2500 ms; the next tick
        ' comes when the clip ends, so the clip repeats while any pen stays alarmed. The interval
        ' is not restored afterwards. A zero duration gives an interval of 0, which the timer
        ' rejects; the error path then skips Run.
        TimerAlarm.Interval = (objPositionPlay.Duration * 1000)
        objControlPlay.Run()

PlayFinish:
        On Error GoTo 0
        Err.Clear()
        Exit Sub

    End Sub

    ' =====================================================================================================================
    ' Subroutine Name: InitComboBox of frmAnalogInfo
    ' Purpose: fills items into COMs\IDs\SerialNumbers\Firmware Comboboxes, either in one group or in two groups, for
    ' choosing analog units in main page and inquery through database
    ' locate selected item on very top
    '
    '    INPUT:
    '       sTag - Database/Main/Both
    '    OUTPUT:
    '       none
    ' =====================================================================================================================
    Private Sub InitComboBox(ByVal sTag As String)

        Dim sSQL As String
        Dim i As Integer
        Dim flgFromMDB As Boolean

        ' The path is compared as an exact string, so only that database file at that exact path
        ' selects m_sSNum in the serial-number boxes; any other database selects the first serial
        ' number instead.
        flgFromMDB = IIf(f_sDatabaseFile = (Application.StartupPath & "\ARAnalog.mdb"), True, False)

        ' The flag is set to False at each exit. With sTag "Both" it is already False again while
        ' the main-page boxes below are refilled.
        m_flgInitializing = True

        If sTag = "Database" OrElse sTag = "Both" Then

            cboDBCOM.Items.Clear()
            cboDBID.Items.Clear()
            cboDBSNum.Items.Clear()
            cboDBFirmware.Items.Clear()

            ' COM
            sSQL = "Select Distinct COM From (Select Distinct COM From Main Union Select " & g_iCOMPort & " From Main) Order By COM"
            m_Command = New OleDb.OleDbCommand(sSQL, g_cnAnalog)
            m_Reader = m_Command.ExecuteReader

            ' "*" is always the first entry and the initial text, standing for any value; the ID
            ' and Firmware boxes follow the same pattern.
            cboDBCOM.Items.Add("*")
            Do While (m_Reader.Read())
                cboDBCOM.Items.Add(m_Reader("COM"))
            Loop
            m_Reader.Close()
            cboDBCOM.Text = "*"

            ' ID
            sSQL = "Select Distinct ID From Main Order By ID"
            m_Command = New OleDb.OleDbCommand(sSQL, g_cnAnalog)
            m_Reader = m_Command.ExecuteReader

            cboDBID.Items.Add("*")
            Do While (m_Reader.Read())
                cboDBID.Items.Add(m_Reader("ID"))
            Loop
            m_Reader.Close()
            cboDBID.Text = "*"

            ' SerialNumber
            sSQL = "Select sNum From SerialNumber Order By sNum"
            m_Command = New OleDb.OleDbCommand(sSQL, g_cnAnalog)
            m_Reader = m_Command.ExecuteReader

            ' The serial-number box gets no "*" entry, so its text is chosen below rather than
            ' defaulting to a wildcard.
            cboDBSNum.Text = ""
            Do While (m_Reader.Read())
                cboDBSNum.Items.Add(m_Reader("sNum"))
            Loop
            m_Reader.Close()

            ' If m_sSNum matches no item, the box shows m_sSNum as text and SelectedIndex is left
            ' unchanged.
            If flgFromMDB = True Then
                cboDBSNum.Text = m_sSNum
                For i = 0 To cboDBSNum.Items.Count - 1
                    If m_sSNum = CStr(cboDBSNum.Items(i).ToString) Then
                        cboDBSNum.SelectedIndex = i
                        Exit For
                    End If
                Next
            Else
                ' An empty SerialNumber table leaves the text blank; otherwise the first sorted
                ' serial number is selected.
                If cboDBSNum.Items.Count > 0 Then
                    cboDBSNum.Text = cboDBSNum.Items.Item(0)
                    For i = 0 To cboDBSNum.Items.Count - 1
                        If cboDBSNum.Text = CStr(cboDBSNum.Items(i).ToString) Then
                            cboDBSNum.SelectedIndex = i
                            Exit For
                        End If
                    Next
                End If
            End If

            ' Firmware
            sSQL = "Select Version From Firmware Order By Version"
            m_Command = New OleDb.OleDbCommand(sSQL, g_cnAnalog)
            m_Reader = m_Command.ExecuteReader

            cboDBFirmware.Items.Add("*")
            Do While (m_Reader.Read())
                cboDBFirmware.Items.Add(m_Reader("Version"))
            Loop
            m_Reader.Close()
            cboDBFirmware.Text = "*"

            m_flgInitializing = False

            ' With "Database" the main-page boxes are left untouched.
            If sTag <> "Both" Then
                Exit Sub
            End If
        End If

        ' Reached with "Both" and with any sTag other than "Database", including "Main". It
        ' repeats the database-page steps on the main-page boxes, reusing the shared m_Command and
        ' m_Reader; each reader is closed before the next query.
        cboCOM.Items.Clear()
        cboID.Items.Clear()
        cboSNum.Items.Clear()
        cboFirmware.Items.Clear()

        ' COM
        sSQL = "Select Distinct COM From (Select Distinct COM From Main Union Select " & g_iCOMPort & " From Main) Order By COM"
        m_Command = New OleDb.OleDbCommand(sSQL, g_cnAnalog)
        m_Reader = m_Command.ExecuteReader

        cboCOM.Items.Add("*")
        Do While (m_Reader.Read())
            cboCOM.Items.Add(m_Reader("COM"))
        Loop
        m_Reader.Close()
        cboCOM.Text = "*"

        ' ID
        sSQL = "Select Distinct ID From Main Order By ID"
        m_Command = New OleDb.OleDbCommand(sSQL, g_cnAnalog)
        m_Reader = m_Command.ExecuteReader

        cboID.Items.Add("*")
        Do While (m_Reader.Read())
            cboID.Items.Add(m_Reader("ID"))
        Loop
        m_Reader.Close()
        cboID.Text = "*"

        ' SerialNumber
        sSQL = "Select sNum From SerialNumber Order By sNum"
        m_Command = New OleDb.OleDbCommand(sSQL, g_cnAnalog)
        m_Reader = m_Command.ExecuteReader

        cboSNum.Text = ""
        Do While (m_Reader.Read())
            cboSNum.Items.Add(m_Reader("sNum"))
        Loop
        m_Reader.Close()

        ' The same serial-number rule as on the database page applies here.
        If flgFromMDB = True Then
            cboSNum.Text = m_sSNum
            For i = 0 To cboSNum.Items.Count - 1
                If m_sSNum = CStr(cboSNum.Items(i).ToString) Then
                    cboSNum.SelectedIndex = i
                    Exit For
                End If
            Next
        Else
            If cboSNum.Items.Count > 0 Then
                cboSNum.Text = cboSNum.Items.Item(0)
                For i = 0 To cboSNum.Items.Count - 1
                    If cboSNum.Text = CStr(cboSNum.Items(i).ToString) Then
                        cboSNum.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If
        End If

        ' Firmware
        sSQL = "Select Version From Firmware Order By Version"
        m_Command = New OleDb.OleDbCommand(sSQL, g_cnAnalog)
        m_Reader = m_Command.ExecuteReader

        cboFirmware.Items.Add("*")
        Do While (m_Reader.Read())
            cboFirmware.Items.Add(m_Reader("Version"))
        Loop
        m_Reader.Close()
        cboFirmware.Text = "*"

        m_flgInitializing = False

    End Sub

#End Region

End Class
