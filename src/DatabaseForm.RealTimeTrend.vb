' Drives the real-time trend panel for eight pens, numbered 1 to 8. TimerRealTime_Tick shifts each
' switched-on pen's reading buffer left, appends the pen's current reading and calls
' PaintRealTimeTrends. PaintRealTimeTrends rebuilds that pen's chart, fills its ten-cell level bar
' and sets the pen's sounding flag when the reading leaves its high/low band. TimerAlarm_Tick
' plays the chosen audio file while any sounding flag is set. The main switch and main alarm
' buttons keep the two timers in step with the per-pen arrSwitch and arrAlarm arrays, and
' SetRealtimePens edits a pen's source and limits through a modal dialog.
Imports System.Management
Imports System.Reflection
Imports Microsoft.Office.Interop
Imports WindowsApplication1.modAPI
Imports WindowsApplication1.modRegistry
Imports WindowsApplication1.modCommon

Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the pen's chart from scratch on each call: a line chart with three series over the
    ''' shared categories in m_arrRealTimeX(iPen), namely the reading buffer, the high-limit buffer
    ''' and the low-limit buffer. m_ChartSpace and m_ChartRealTime are form fields that end up
    ''' pointing at whichever pen was painted last.
    ''' </summary>
    Private Sub PaintRealTimeTrends(ByVal iPen As Integer)
        Dim m_iMaxXscale As Integer
        Dim m_hSec As Single
        Dim m_iPercent As Integer

        ' Clearing first keeps Charts.Add from stacking a new chart on top of the previous one on
        ' every tick.
        AxChartPens(iPen).Clear()
        m_ChartSpace = AxChartPens(iPen)
        m_ChartRealTime = m_ChartSpace.Charts.Add(0)
        m_ChartRealTime.Type = Owc11.ChartChartTypeEnum.chChartTypeLine
        m_ChartRealTime.SeriesCollection.Add(0)
        m_ChartRealTime.SeriesCollection(0).SetData(Owc11.ChartDimensionsEnum.chDimSeriesNames, Owc11.ChartSpecialDataSourcesEnum.chDataNone, Missing.Value)
        m_ChartRealTime.SeriesCollection(0).SetData(Owc11.ChartDimensionsEnum.chDimCategories, Owc11.ChartSpecialDataSourcesEnum.chDataLiteral, m_arrRealTimeX(iPen))
        m_ChartRealTime.SeriesCollection(0).SetData(Owc11.ChartDimensionsEnum.chDimValues, Owc11.ChartSpecialDataSourcesEnum.chDataLiteral, m_arrRealTimeValue(iPen))
        m_ChartRealTime.SeriesCollection(0).Line.Color = "Lime"
        m_ChartRealTime.SeriesCollection(0).Line.Weight = Owc11.LineWeightEnum.owcLineWeightHairline

        ' Series 1 and 2 plot the limit buffers. SetRealtimePens fills each of them with one
        ' constant, so they draw as flat red and yellow lines.
        m_ChartRealTime.SeriesCollection.Add(1)
        m_ChartRealTime.SeriesCollection(1).SetData(Owc11.ChartDimensionsEnum.chDimSeriesNames, Owc11.ChartSpecialDataSourcesEnum.chDataNone, Missing.Value)
        m_ChartRealTime.SeriesCollection(1).SetData(Owc11.ChartDimensionsEnum.chDimCategories, Owc11.ChartSpecialDataSourcesEnum.chDataLiteral, m_arrRealTimeX(iPen))
        m_ChartRealTime.SeriesCollection(1).SetData(Owc11.ChartDimensionsEnum.chDimValues, Owc11.ChartSpecialDataSourcesEnum.chDataLiteral, m_arrHighValue(iPen))
        m_ChartRealTime.SeriesCollection(1).Line.Color = "Red"
        m_ChartRealTime.SeriesCollection(1).Line.Weight = Owc11.LineWeightEnum.owcLineWeightHairline

        m_ChartRealTime.SeriesCollection.Add(2)
        m_ChartRealTime.SeriesCollection(2).SetData(Owc11.ChartDimensionsEnum.chDimSeriesNames, Owc11.ChartSpecialDataSourcesEnum.chDataNone, Missing.Value)
        m_ChartRealTime.SeriesCollection(2).SetData(Owc11.ChartDimensionsEnum.chDimCategories, Owc11.ChartSpecialDataSourcesEnum.chDataLiteral, m_arrRealTimeX(iPen))
        m_ChartRealTime.SeriesCollection(2).SetData(Owc11.ChartDimensionsEnum.chDimValues, Owc11.ChartSpecialDataSourcesEnum.chDataLiteral, m_arrLowValue(iPen))
        m_ChartRealTime.SeriesCollection(2).Line.Color = "Yellow"
        m_ChartRealTime.SeriesCollection(2).Line.Weight = Owc11.LineWeightEnum.owcLineWeightHairline

        ' The latest reading is taken as a fraction of the pen's Max label and shown as a whole
        ' percent. Example: a reading of 100 with Max 300 gives 0.3333, stored as 33 because
        ' assigning to an Integer rounds.
        m_hSec = m_arrRealTimeValue(iPen)(m_iRealTimeTrendLength - 1) / CInt(lblMaxRight(iPen).Text)
        m_iPercent = m_hSec * 100
        lblPercentLeft(iPen).Text = m_iPercent

        Dim m_ilight As Integer
        Dim j As Integer
        ' This is the number of cells to light, rounded from percent/10, so 33 lights 3 cells. The
        ' assignment rounds ties to even, so 45 lights 4 cells but 55 lights 6. At 105 percent or
        ' more all ten cells light, and below 5 percent none do.
        m_ilight = m_iPercent / 10
        ' Out of range means strictly above High or strictly below Low. A reading equal to a limit
        ' counts as in range.
        m_flgAlarmOnOff(iPen) = arrAlarm(iPen) AndAlso (CInt(lblValRight(iPen).Text) > CInt(lblHighRight(iPen).Text) OrElse CInt(lblValRight(iPen).Text) < CInt(lblLowRight(iPen).Text))
        For j = 0 To 9
            ' Lit cells are brown while the reading is out of range and light green otherwise.
            ' Unlit cells are set back to grey, so a falling level clears cells lit on an earlier
            ' tick.
            If j < m_ilight Then
                If CInt(lblValRight(iPen).Text) > CInt(lblHighRight(iPen).Text) OrElse CInt(lblValRight(iPen).Text) < CInt(lblLowRight(iPen).Text) Then
                    arrLight(iPen)(j).BackColor = System.Drawing.Color.Brown
                    ' The pen's sounding flag is set only while its alarm switch is on and the
                    ' value is out of range. It is also set before the cells are painted, so it
                    ' holds at zero lit cells too.
                    If arrAlarm(iPen) = False Then
                        m_flgAlarmOnOff(iPen) = False
                    Else
                        m_flgAlarmOnOff(iPen) = True
                    End If
                Else
                    m_flgAlarmOnOff(iPen) = False
                    arrLight(iPen)(j).BackColor = System.Drawing.Color.LightGreen
                End If
            Else
                arrLight(iPen)(j).BackColor = System.Drawing.Color.FromArgb(230, 230, 230)
            End If
        Next

        ' The value axis runs from 0 to the pen's Max label, with gridlines every Max/5. A Max of
        ' 300 draws a line every 60.
        m_iMaxXscale = lblMaxRight(iPen).Text
        m_ChartRealTime.Axes(Owc11.ChartAxisPositionEnum.chAxisPositionLeft).Scaling.Maximum = m_iMaxXscale
        m_ChartRealTime.Axes(Owc11.ChartAxisPositionEnum.chAxisPositionLeft).Scaling.Minimum = 0
        m_ChartRealTime.PlotArea.Interior.Color = "Black"
        m_ChartRealTime.PlotArea.Border.Color = "Black"
        ' Axes(0) gets a gridline every three category points and white 1-point labels with no
        ' tick marks.
        m_ChartRealTime.Axes(0).HasMajorGridlines = True
        m_ChartRealTime.Axes(0).MajorGridlines.Line.Color = "SlateGray"
        m_ChartRealTime.Axes(0).MajorUnit = 3
        m_ChartRealTime.Axes(0).MajorGridlines.Line.Weight = Owc11.LineWeightEnum.owcLineWeightHairline
        m_ChartRealTime.Axes(1).HasMajorGridlines = True
        m_ChartRealTime.Axes(1).MajorGridlines.Line.Color = "SlateGray"
        m_ChartRealTime.Axes(1).MajorUnit = m_iMaxXscale / 5
        m_ChartRealTime.Axes(0).Font.Color = "White"
        m_ChartRealTime.Axes(0).Font.Size = 1
        m_ChartRealTime.Axes(0).MajorTickMarks = Owc11.ChartTickMarkEnum.chTickMarkNone
        m_ChartRealTime.Axes(1).Font.Color = "Black"
        m_ChartRealTime.Axes(1).Font.Size = 8
        m_ChartRealTime.Axes(1).MajorTickMarks = Owc11.ChartTickMarkEnum.chTickMarkNone

    End Sub
    ''' <summary>
    ''' Toggles the real-time timer. Turning it off also stops the alarm timer, zeroes every pen's
    ''' percent label, greys its cells and clears the alarm of each pen that was switched on. That
    ''' reset must run before the loop below, because it relies on arrSwitch still holding the old
    ''' state.
    ''' </summary>
    Private Sub cmdMainSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMainSwitch.Click
        Dim m_iPen As Integer, j As Integer
        If TimerRealTime.Enabled = True Then
            TimerRealTime.Enabled = False
            m_flgMainSwitchOnOff = False
            cmdMainSwitch.Image = Image16.Images(5)
            TimerAlarm.Enabled = False
            m_flgMainAlarmOnOff = False
            cmdMainAlarm.Image = Image16.Images(7)
            lblRTStatus.Text = LoadLangString("0153") + " : " + LoadLangString("0271")
            For m_iPen = 1 To 8
                lblPercentLeft(m_iPen).Text = 0
                For j = 0 To 9
                    arrLight(m_iPen)(j).BackColor = System.Drawing.Color.FromArgb(230, 230, 230)
                Next
                If arrSwitch(m_iPen) = True Then
                    cmdAlarm(m_iPen).Image = Image16.Images(9)
                    arrAlarm(m_iPen) = False
                End If
            Next
        Else
            TimerRealTime.Enabled = True
            m_flgMainSwitchOnOff = True
            cmdMainSwitch.Image = Image16.Images(4)
            lblRTStatus.Text = LoadLangString("0153") + " : " + LoadLangString("0272")
        End If

        ' In both directions, unassigned pens ("None") are forced off and every other pen follows
        ' the timer, so switching on enables all assigned pens at once.
        For m_iPen = 1 To 8
            If lblDataRight(m_iPen).Text = "None" Then
                cmdSwitch(m_iPen).Image = Image16.Images(5)
                arrSwitch(m_iPen) = False
            Else
                cmdSwitch(m_iPen).Image = IIf(TimerRealTime.Enabled = True, Image16.Images(4), Image16.Images(5))
                arrSwitch(m_iPen) = TimerRealTime.Enabled
            End If
        Next
    End Sub
    ''' <summary>
    ''' Lets the user choose the audio file that TimerAlarm_Tick plays.
    ''' </summary>
    Private Sub cmdAudioFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAudioFile.Click
        Dim m_dlgOpen As OpenFileDialog
        ' The main-switch flag is cleared while the dialog is open. It is restored to its
        ' earlier value on both exits.
        Dim _MainSwitchOnOff As Boolean = m_flgMainSwitchOnOff
        m_flgMainSwitchOnOff = False
        m_dlgOpen = OpenAudioFile
        With m_dlgOpen
            .Title = LoadLangString("9017")
            .AddExtension = True
            .Filter = "Audio Files(*.wav;*.mp3;*.wma;*.mid)|*.wav;*.mp3;*.wma;*.mid"
            .FileName = m_sAudioFile
            If .ShowDialog = Windows.Forms.DialogResult.Cancel Then
                m_flgMainSwitchOnOff = _MainSwitchOnOff
                Exit Sub
            Else
                m_flgMainSwitchOnOff = _MainSwitchOnOff
                m_sAudioFile = .FileName
                ' The chosen path replaces the whole content of Alarm.txt beside the executable.
                ' On Cancel, m_sAudioFile and the file keep their earlier values.
                My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\Alarm.txt", .FileName, False, System.Text.Encoding.Default)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Toggles the alarm timer. The click is refused with a message while the main switch flag is
    ''' off.
    ''' </summary>
    Private Sub cmdMainAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMainAlarm.Click
        Dim m_iPen As Integer
        If m_flgMainSwitchOnOff = False Then
            Dim m_strErrMsg(4) As String
            m_strErrMsg(0) = LoadLangString("9059")
            m_strErrMsg(1) = Space(6)
            m_strErrMsg(2) = vbNewLine
            m_strErrMsg(3) = LoadLangString("9060")
            m_strErrMsg(4) = Space(6)
            ' The two localized lines are joined with no separator, each padded with six spaces,
            ' and the line break is element 2.
            MsgBox(Join(m_strErrMsg, ""), MsgBoxStyle.Exclamation, "ATC")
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
        ' Unassigned pens lose their alarm. Assigned pens follow the alarm timer only if they are
        ' switched on, and switched-off pens keep whatever alarm state they had.
        For m_iPen = 1 To 8
            If lblDataRight(m_iPen).Text = "None" Then
                cmdAlarm(m_iPen).Image = Image16.Images(9)
                arrAlarm(m_iPen) = False
            Else
                If arrSwitch(m_iPen) = True Then
                    cmdAlarm(m_iPen).Image = IIf(TimerAlarm.Enabled = True, Image16.Images(8), Image16.Images(9))
                    arrAlarm(m_iPen) = TimerAlarm.Enabled
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' The eight blocks are identical apart from the pen number and its labels. A pen is sampled
    ''' only when it is switched on and its data label is non-empty.
    ''' </summary>
    Private Sub TimerRealTime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRealTime.Tick
        Dim j As Integer
        If arrSwitch(1) = True AndAlso lblDataR1.Text <> "" Then
            ' Shifts the buffer left by one. Ascending j reads each slot before it is overwritten,
            ' so the oldest value at index 0 drops out. With length 4, [a,b,c,d] becomes [b,c,d,d]
            ' and then [b,c,d,new].
            For j = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(1)(j - 1) = m_arrRealTimeValue(1)(j)
            Next
            ' The value label must hold a number. CInt rounds a fractional value to the nearest
            ' integer, with ties going to even.
            m_arrRealTimeValue(1)(m_iRealTimeTrendLength - 1) = CInt(lblValR1.Text)
            PaintRealTimeTrends(1)
        End If
        If arrSwitch(2) = True AndAlso lblDataR2.Text <> "" Then
            For j = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(2)(j - 1) = m_arrRealTimeValue(2)(j)
            Next
            m_arrRealTimeValue(2)(m_iRealTimeTrendLength - 1) = CInt(lblValR2.Text)
            PaintRealTimeTrends(2)
        End If
        If arrSwitch(3) = True AndAlso lblDataR3.Text <> "" Then
            For j = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(3)(j - 1) = m_arrRealTimeValue(3)(j)
            Next
            m_arrRealTimeValue(3)(m_iRealTimeTrendLength - 1) = CInt(lblValR3.Text)
            PaintRealTimeTrends(3)
        End If
        If arrSwitch(4) = True AndAlso lblDataR4.Text <> "" Then
            For j = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(4)(j - 1) = m_arrRealTimeValue(4)(j)
            Next
            m_arrRealTimeValue(4)(m_iRealTimeTrendLength - 1) = CInt(lblValR4.Text)
            PaintRealTimeTrends(4)
        End If
        If arrSwitch(5) = True AndAlso lblDataR5.Text <> "" Then
            For j = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(5)(j - 1) = m_arrRealTimeValue(5)(j)
            Next
            m_arrRealTimeValue(5)(m_iRealTimeTrendLength - 1) = CInt(lblValR5.Text)
            PaintRealTimeTrends(5)
        End If
        If arrSwitch(6) = True AndAlso lblDataR6.Text <> "" Then
            For j = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(6)(j - 1) = m_arrRealTimeValue(6)(j)
            Next
            m_arrRealTimeValue(6)(m_iRealTimeTrendLength - 1) = CInt(lblValR6.Text)
            PaintRealTimeTrends(6)
        End If
        If arrSwitch(7) = True AndAlso lblDataR7.Text <> "" Then
            For j = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(7)(j - 1) = m_arrRealTimeValue(7)(j)
            Next
            m_arrRealTimeValue(7)(m_iRealTimeTrendLength - 1) = CInt(lblValR7.Text)
            PaintRealTimeTrends(7)
        End If
        ' Pen 8 follows the same shift, append and repaint as the pens above; the limit buffers
        ' are never shifted here.
        If arrSwitch(8) = True AndAlso lblDataR8.Text <> "" Then
            For j = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(8)(j - 1) = m_arrRealTimeValue(8)(j)
            Next
            m_arrRealTimeValue(8)(m_iRealTimeTrendLength - 1) = CInt(lblValR8.Text)
            PaintRealTimeTrends(8)
        End If
    End Sub
    ''' <summary>
    ''' Plays the alarm sound when the main alarm is on and at least one pen's sounding flag, set by
    ''' PaintRealTimeTrends, is True. Otherwise the tick does nothing and the interval stays
    ''' unchanged.
    ''' </summary>
    Private Sub TimerAlarm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAlarm.Tick
        Dim i As Integer, m_flgPlay As Boolean
        If m_flgMainAlarmOnOff = False Then Exit Sub

        m_flgPlay = False
        For i = 1 To 8
            If m_flgAlarmOnOff(i) = True Then
                m_flgPlay = True
                Exit For
            End If
        Next
        If m_flgPlay = False Then Exit Sub

        ' Any failure from here on, such as a file that cannot be rendered, is swallowed and the
        ' tick ends silently.
        On Error GoTo errHandle
        ' A new filter graph is created on every tick that plays; the previous one is stopped and
        ' released first.
        If objControlPlay IsNot Nothing Then
            objControlPlay.Stop()
            If System.Runtime.InteropServices.Marshal.IsComObject(objControlPlay) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objControlPlay)
        End If
        objControlPlay = New QuartzTypeLib.FilgraphManagerClass
        objControlPlay.RenderFile(m_sAudioFile)
        ' objPositionPlay refers to the same graph and supplies the clip Duration in seconds.
        objPositionPlay = objControlPlay
        ' The next tick is timed for the end of the clip. A 2.5-second sound gives an interval of
        ' 2500 ms, so the sound repeats back to back while any pen stays in alarm.
        TimerAlarm.Interval = objPositionPlay.Duration * 1000
        objControlPlay.Run()

        Exit Sub
errHandle:
        Err.Clear()
    End Sub
    ''' <summary>
    ''' Each pen button passes its pen number and that pen's data, max, high and low labels to
    ''' SetRealtimePens.
    ''' </summary>
    Private Sub cmdPen1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPen1.Click
        SetRealtimePens(1, lblDataR1, lblMaxR1, lblHighR1, lblLowR1)
    End Sub
    Private Sub cmdPen2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPen2.Click
        SetRealtimePens(2, lblDataR2, lblMaxR2, lblHighR2, lblLowR2)
    End Sub
    Private Sub cmdPen3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPen3.Click
        SetRealtimePens(3, lblDataR3, lblMaxR3, lblHighR3, lblLowR3)
    End Sub
    Private Sub cmdPen4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPen4.Click
        SetRealtimePens(4, lblDataR4, lblMaxR4, lblHighR4, lblLowR4)
    End Sub
    Private Sub cmdPen5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPen5.Click
        SetRealtimePens(5, lblDataR5, lblMaxR5, lblHighR5, lblLowR5)
    End Sub
    Private Sub cmdPen6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPen6.Click
        SetRealtimePens(6, lblDataR6, lblMaxR6, lblHighR6, lblLowR6)
    End Sub
    Private Sub cmdPen7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPen7.Click
        SetRealtimePens(7, lblDataR7, lblMaxR7, lblHighR7, lblLowR7)
    End Sub
    Private Sub cmdPen8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPen8.Click
        SetRealtimePens(8, lblDataR8, lblMaxR8, lblHighR8, lblLowR8)
    End Sub
    ''' <summary>
    ''' Opens the pen settings dialog and applies its result to the pen's labels, name and index
    ''' arrays, switch and alarm state, and limit buffers, then repaints the pen.
    ''' </summary>
    Private Sub SetRealtimePens(ByVal iPen As Integer, _
                                      ByRef lblData As System.Windows.Forms.Label, _
                                      ByRef lblMax As System.Windows.Forms.Label, _
                                      ByRef lblHigh As System.Windows.Forms.Label, _
                                      ByRef lblLow As System.Windows.Forms.Label)
        Dim i As Integer, j As Integer

        Dim _MainSwitchOnOff As Boolean
        _MainSwitchOnOff = m_flgMainSwitchOnOff
        ' The dialog's default instance is seeded with the pen's current settings, so the Max,
        ' High and Low labels must hold numbers.
        With frmSetRealTimePens
            .f_sFormName = Me.Name
            .f_sSNum = m_sSNum
            .f_iPen = iPen
            .f_sData = lblData.Text
            .f_iMax = CInt(lblMax.Text)
            .f_iHigh = CInt(lblHigh.Text)
            .f_iLow = CInt(lblLow.Text)
        End With
        ' f_flgCancel is set before the dialog is shown, so the method leaves with nothing changed
        ' unless the flag is cleared while the dialog is open. The main switch flag is restored
        ' before that check, on both paths.
        f_flgCancel = True
        m_flgMainSwitchOnOff = False
        frmSetRealTimePens.ShowDialog()
        m_flgMainSwitchOnOff = _MainSwitchOnOff
        If f_flgCancel = True Then Exit Sub

        lblData.Text = f_sData
        lblMax.Text = f_iMax
        lblHigh.Text = f_iHigh
        lblLow.Text = f_iLow
        ' m_sPenName and m_iPenIndex are zero-based (iPen - 1), unlike the per-pen arrays, which
        ' are indexed by iPen directly.
        If f_sData = "None" Then
            m_sPenName(iPen - 1) = "None"
            m_iPenIndex(iPen - 1) = -1
            cmdSwitch(iPen).Image = Image16.Images(5)
            arrSwitch(iPen) = False
            cmdAlarm(iPen).Image = Image16.Images(9)
            arrAlarm(iPen) = False
        Else
            ' Any other data splits into a two-character name and a numeric index, so "XY12" gives
            ' the name "XY" and the index 12.
            m_sPenName(iPen - 1) = Strings.Left(f_sData, 2)
            m_iPenIndex(iPen - 1) = Strings.Right(f_sData, Len(f_sData) - 2)
        End If

        ' Pushes the current reading once, using the same shift as TimerRealTime_Tick, so the
        ' chart gets a fresh point even while the timer is off. A "None" data label is non-empty,
        ' so this step runs in that case too.
        If lblData.Text <> "" Then
            For j = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(iPen)(j - 1) = m_arrRealTimeValue(iPen)(j)
            Next
            m_arrRealTimeValue(iPen)(m_iRealTimeTrendLength - 1) = CInt(lblValRight(iPen).Text)
        End If

        ' Every slot of the limit buffers is refilled with the new High and Low values. The tick
        ' never shifts these buffers, so they stay flat lines.
        For j = 0 To m_iRealTimeTrendLength - 1
            m_arrHighValue(iPen)(j) = f_iHigh
            m_arrLowValue(iPen)(j) = f_iLow
        Next
        PaintRealTimeTrends(iPen)
    End Sub
    ''' <summary>
    ''' Each switch button toggles its pen through SwitchClick.
    ''' </summary>
    Private Sub cmdSwitch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch1.Click
        SwitchClick(1)
    End Sub
    Private Sub cmdSwitch2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch2.Click
        SwitchClick(2)
    End Sub
    Private Sub cmdSwitch3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch3.Click
        SwitchClick(3)
    End Sub
    Private Sub cmdSwitch4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch4.Click
        SwitchClick(4)
    End Sub
    Private Sub cmdSwitch5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch5.Click
        SwitchClick(5)
    End Sub
    Private Sub cmdSwitch6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch6.Click
        SwitchClick(6)
    End Sub
    Private Sub cmdSwitch7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch7.Click
        SwitchClick(7)
    End Sub
    Private Sub cmdSwitch8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitch8.Click
        SwitchClick(8)
    End Sub
    ''' <summary>
    ''' Ignored while the real-time timer is off or the pen is unassigned. Switching a pen on only
    ''' sets the flag and image, and sampling starts on the next tick.
    ''' </summary>
    Private Sub SwitchClick(ByVal iIndex As Integer)
        Dim i As Integer
        If TimerRealTime.Enabled = False Then Exit Sub
        If lblDataRight(iIndex).Text = "None" Then Exit Sub
        If arrSwitch(iIndex) = False Then
            cmdSwitch(iIndex).Image = Image16.Images(4)
            arrSwitch(iIndex) = True
        Else
            ' Switching a pen off also drops its alarm and sounding flag, so TimerAlarm_Tick no
            ' longer counts this pen. Its percent label and cells are reset to grey.
            cmdSwitch(iIndex).Image = Image16.Images(5)
            arrSwitch(iIndex) = False

            cmdAlarm(iIndex).Image = Image16.Images(9)
            arrAlarm(iIndex) = False
            m_flgAlarmOnOff(iIndex) = False
            For i = 0 To 9
                lblPercentLeft(iIndex).Text = 0
                arrLight(iIndex)(i).BackColor = System.Drawing.Color.FromArgb(230, 230, 230)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Each alarm button forwards its pen number to AlarmClick.
    ''' </summary>
    Private Sub cmdAlarm1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlarm1.Click
        AlarmClick(1)
    End Sub
    Private Sub cmdAlarm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlarm2.Click
        AlarmClick(2)
    End Sub
    Private Sub cmdAlarm3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlarm3.Click
        AlarmClick(3)
    End Sub
    Private Sub cmdAlarm4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlarm4.Click
        AlarmClick(4)
    End Sub
    Private Sub cmdAlarm5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlarm5.Click
        AlarmClick(5)
    End Sub
    Private Sub cmdAlarm6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlarm6.Click
        AlarmClick(6)
    End Sub
    Private Sub cmdAlarm7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlarm7.Click
        AlarmClick(7)
    End Sub
    Private Sub cmdAlarm8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlarm8.Click
        AlarmClick(8)
    End Sub
End Class
