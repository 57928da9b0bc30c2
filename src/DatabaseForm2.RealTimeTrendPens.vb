' Drives eight real-time trend pens on this form and sounds an alarm when a reading leaves its
' band. Each real-time timer tick shifts every active pen's value history left by one and appends
' the current reading, then repaints that pen's chart and its ten-segment bar. The repaint also
' sets the pen's alarm flag when the reading is outside its high/low limits and that pen's alarm
' is on. A second timer plays the chosen audio file while any pen's flag is set. The main buttons
' start and stop both timers, and the per-pen buttons toggle a pen or edit its settings through a
' modal dialog, all through shared per-pen arrays indexed 1 to 8.
Imports QuartzTypeLib
Imports Microsoft.Office.Interop.Owc11

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

#Region "Realtime Trending Pens"

    ''' <summary>
    ''' Rebuilds the pen's chart from scratch on every call, so nothing from a previous paint
    ''' survives. Expects the X, value, high and low arrays for this pen to hold
    ''' m_iRealTimeTrendLength entries, because the newest value is read at index
    ''' m_iRealTimeTrendLength - 1.
    ''' </summary>
    Private Sub PaintRealTimeTrends(ByVal iPen As Integer)
        AxChartPens(iPen).Clear()
        ' m_ChartSpace and m_ChartRealTime are shared fields reassigned on each call, so
        ' afterwards they refer to whichever pen was painted last.
        m_ChartSpace = AxChartPens(iPen)
        m_ChartRealTime = m_ChartSpace.Charts.Add(0)
        m_ChartRealTime.Type = ChartChartTypeEnum.chChartTypeLine

        'Value
        m_ChartRealTime.SeriesCollection.Add(0)
        m_ChartRealTime.SeriesCollection(0).SetData(ChartDimensionsEnum.chDimSeriesNames, -2, System.Reflection.Missing.Value)
        ' All three series take the same category array, so value, high and low points line up on
        ' the same X positions.
        m_ChartRealTime.SeriesCollection(0).SetData(ChartDimensionsEnum.chDimCategories, ChartSpecialDataSourcesEnum.chDataLiteral, m_arrRealTimeX(iPen))
        m_ChartRealTime.SeriesCollection(0).SetData(ChartDimensionsEnum.chDimValues, ChartSpecialDataSourcesEnum.chDataLiteral, m_arrRealTimeValue(iPen))

        'Color and Style
        m_ChartRealTime.SeriesCollection(0).Line.Color = "Lime"
        ' The value series is drawn as a thin lime line; the high and low limit series below
        ' follow the same pattern in red and yellow.
        m_ChartRealTime.SeriesCollection(0).Line.Weight = LineWeightEnum.owcLineWeightThin


        'High
        m_ChartRealTime.SeriesCollection.Add(1)
        m_ChartRealTime.SeriesCollection(1).SetData(ChartDimensionsEnum.chDimSeriesNames, -2, System.Reflection.Missing.Value)
        m_ChartRealTime.SeriesCollection(1).SetData(ChartDimensionsEnum.chDimCategories, ChartSpecialDataSourcesEnum.chDataLiteral, m_arrRealTimeX(iPen))
        ' The high and low arrays are filled with one constant per pen by SetRealtimePens, so
        ' these series draw as flat limit lines.
        m_ChartRealTime.SeriesCollection(1).SetData(ChartDimensionsEnum.chDimValues, ChartSpecialDataSourcesEnum.chDataLiteral, m_arrHighValue(iPen))

        'Color and Style
        m_ChartRealTime.SeriesCollection(1).Line.Color = "Red"
        m_ChartRealTime.SeriesCollection(1).Line.Weight = LineWeightEnum.owcLineWeightThin


        'Low
        m_ChartRealTime.SeriesCollection.Add(2)
        m_ChartRealTime.SeriesCollection(2).SetData(ChartDimensionsEnum.chDimSeriesNames, -2, System.Reflection.Missing.Value)
        m_ChartRealTime.SeriesCollection(2).SetData(ChartDimensionsEnum.chDimCategories, ChartSpecialDataSourcesEnum.chDataLiteral, m_arrRealTimeX(iPen))
        m_ChartRealTime.SeriesCollection(2).SetData(ChartDimensionsEnum.chDimValues, ChartSpecialDataSourcesEnum.chDataLiteral, m_arrLowValue(iPen))

        'Color and Style
        m_ChartRealTime.SeriesCollection(2).Line.Color = "Yellow"
        m_ChartRealTime.SeriesCollection(2).Line.Weight = LineWeightEnum.owcLineWeightThin


        'Light
        Dim iLightOn As Integer
        Dim iLight As Integer
        Dim sngLight As Single
        Dim iPercent As Integer

        ' Bar length comes from the newest history value as a fraction of the pen's maximum. For
        ' example, newest value 45 with maximum 150 gives 0.3, which is shown as 30 percent.
        sngLight = m_arrRealTimeValue(iPen)(m_iRealTimeTrendLength - 1) / CInt(lblMaxRight(iPen).Text)
        iPercent = sngLight * 100
        lblPercentLeft(iPen).Text = iPercent

        ' The Integer assignment rounds the quotient rather than truncating it. For example, 37
        ' percent gives 3.7, so 4 segments light, and 30 percent gives exactly 3 segments.
        iLightOn = iPercent / 10

        ' Alarm condition: this pen's alarm is enabled and the displayed value is above the high
        ' label or below the low label. Inside the loop the same condition is re-evaluated for
        ' each lit segment, so the result matches this assignment.
        m_flgAlarmOnOff(iPen) = arrAlarm(iPen) AndAlso Not (CInt(lblValRight(iPen).Text) <= CInt(lblHighRight(iPen).Text) AndAlso CInt(lblValRight(iPen).Text) >= CInt(lblLowRight(iPen).Text))
        For iLight = 0 To 9
            ' The alarm flag is set before the loop, so it is written even when no segment
            ' lights.
            If iLight < iLightOn Then
                'On UDL,LDL Alarm
                If CInt(lblValRight(iPen).Text) <= CInt(lblHighRight(iPen).Text) AndAlso CInt(lblValRight(iPen).Text) >= CInt(lblLowRight(iPen).Text) Then
                    ' Segment colour follows the band check on the displayed value, while the
                    ' number of lit segments follows the history value.
                    m_flgAlarmOnOff(iPen) = False
                    arrLight(iPen)(iLight).BackColor = Color.LightGreen
                Else
                    ' An out-of-band reading paints lit segments brown. The flag becomes True only
                    ' when this pen's alarm is enabled.
                    arrLight(iPen)(iLight).BackColor = Color.Brown
                    If arrAlarm(iPen) Then
                        m_flgAlarmOnOff(iPen) = True
                    Else
                        m_flgAlarmOnOff(iPen) = False
                    End If

                End If

            Else
                ' Unlit segments get the same light grey that the switch handlers use when they
                ' reset a bar.
                arrLight(iPen)(iLight).BackColor = Color.FromArgb(230, 230, 230)
            End If
        Next iLight


        Dim iMax As Integer

        ' The Y axis runs from 0 to the pen's maximum, and gridlines are placed at one fifth of
        ' it. For example, a maximum of 150 gives a gridline every 30.
        iMax = CInt(lblMaxRight(iPen).Text)
        'Setting the maximum value on Y-axis
        m_ChartRealTime.Axes(ChartAxisPositionEnum.chAxisPositionLeft).Scaling.Maximum = iMax
        m_ChartRealTime.Axes(ChartAxisPositionEnum.chAxisPositionLeft).Scaling.Minimum = 0

        m_ChartRealTime.PlotArea.Interior.Color = "Black"
        m_ChartRealTime.PlotArea.Border.Color = "Black"

        ' Axes(0) gets a gridline every 3 categories; Axes(1) is the axis whose unit is derived
        ' from iMax.
        m_ChartRealTime.Axes(0).HasMajorGridlines = True
        m_ChartRealTime.Axes(0).MajorGridlines.Line.Color = "SlateGray"
        m_ChartRealTime.Axes(0).MajorUnit = 3
        m_ChartRealTime.Axes(0).MajorGridlines.Line.Weight = LineWeightEnum.owcLineWeightThin
        m_ChartRealTime.Axes(1).HasMajorGridlines = True
        m_ChartRealTime.Axes(1).MajorGridlines.Line.Color = "SlateGray"
        m_ChartRealTime.Axes(1).MajorUnit = iMax / 5

        'Setting color of the Axis scale
        m_ChartRealTime.Axes(0).Font.Color = "White"
        'Setting font size of the Axis
        m_ChartRealTime.Axes(0).Font.Size = 1
        'Setting position of the Axis scale
        m_ChartRealTime.Axes(0).MajorTickMarks = ChartTickMarkEnum.chTickMarkOutside

        'Setting color of the Axis scale
        m_ChartRealTime.Axes(1).Font.Color = "Black"
        'Setting font size of the Axis
        m_ChartRealTime.Axes(1).Font.Size = 8
        'Setting position of the Axis scale
        m_ChartRealTime.Axes(1).MajorTickMarks = ChartTickMarkEnum.chTickMarkOutside
    End Sub

#End Region

    ''' <summary>
    ''' Toggles real-time trending as a whole, deciding the direction from TimerRealTime.Enabled.
    ''' Stopping also stops the alarm timer and clears every bar.
    ''' </summary>
    Private Sub cmdMainSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMainSwitch.Click
        Dim iPen As Integer
        Dim ilight As Integer

        If TimerRealTime.Enabled Then
            'Stop Realtime trends
            TimerRealTime.Enabled = False
            m_flgMainSwitchOnOff = False
            cmdMainSwitch.Image = Image16.Images(5)
            'Stop Alarm trends
            TimerAlarm.Enabled = False
            m_flgMainAlarmOnOff = False
            cmdMainAlarm.Image = Image16.Images(7)
            lblRTStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0271")

            ' This reset loop runs before the switch loop below, so arrSwitch still holds each
            ' pen's pre-stop state. Only pens that were switched on have their alarm turned off
            ' here.
            For iPen = 1 To 8
                lblPercentLeft(iPen).Text = 0
                For ilight = 0 To 9
                    arrLight(iPen)(ilight).BackColor = Color.FromArgb(230, 230, 230)
                Next ilight

                If arrSwitch(iPen) Then
                    cmdAlarm(iPen).Image = Image16.Images(9)
                    arrAlarm(iPen) = False
                End If

            Next iPen
        Else
            'Start Realtime trends
            TimerRealTime.Enabled = True
            m_flgMainSwitchOnOff = True
            cmdMainSwitch.Image = Image16.Images(4)
            lblRTStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0272")
        End If

        ' After either branch, pens whose data is "None" are always switched off, and every other
        ' pen's switch follows the real-time timer's new state.
        For iPen = 1 To 8
            If lblDataRight(iPen).Text = "None" Then
                cmdSwitch(iPen).Image = Image16.Images(5)
                arrSwitch(iPen) = False
            Else
                cmdSwitch(iPen).Image = IIf(TimerRealTime.Enabled, Image16.Images(4), Image16.Images(5))
                arrSwitch(iPen) = TimerRealTime.Enabled
            End If
        Next iPen


    End Sub

    ''' <summary>
    ''' Lets the user choose the alarm sound. m_flgMainSwitchOnOff is cleared while the dialog is
    ''' open and restored from TimerRealTime.Enabled on both exit paths.
    ''' </summary>
    Private Sub cmdAudioFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAudioFile.Click
        Dim fopen As OpenFileDialog
        m_flgMainSwitchOnOff = False
        fopen = OpenAudioFile
        fopen.Title = LoadLangString("9017")
        fopen.AddExtension = True
        fopen.Filter = "Audio Files(*.wav;*.mp3;*.wma;*.mid)|*.wav;*.mp3;*.wma;*.mid"
        fopen.FileName = m_sAudioFile
        If fopen.ShowDialog() = DialogResult.Cancel Then
            m_flgMainSwitchOnOff = TimerRealTime.Enabled
            Exit Sub
        Else
            m_flgMainSwitchOnOff = TimerRealTime.Enabled
            m_sAudioFile = fopen.FileName
        End If
        ' Reached only after OK. The chosen path overwrites Alarm.txt in the startup folder, using
        ' the system default encoding.
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\Alarm.txt", fopen.FileName, False, System.Text.Encoding.Default)
        fopen = Nothing
    End Sub

    ''' <summary>
    ''' The main alarm can be toggled only while m_flgMainSwitchOnOff is True; otherwise a warning
    ''' is shown and nothing changes.
    ''' </summary>
    Private Sub cmdMainAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMainAlarm.Click
        Dim iPen As Integer
        If m_flgMainSwitchOnOff = False Then
            MsgBox(LoadLangString("9059") & Space(6) & vbNewLine & LoadLangString("9060") & Space(6), vbExclamation, "ATC")
            Exit Sub
        End If

        If TimerAlarm.Enabled Then
            TimerAlarm.Enabled = False
            m_flgMainAlarmOnOff = False
            cmdMainAlarm.Image = Image16.Images(7)
            lblRTStatusII.Text = LoadLangString("0153") & " : " & LoadLangString("0271")
        Else
            TimerAlarm.Enabled = True
            m_flgMainAlarmOnOff = True
            cmdMainAlarm.Image = Image16.Images(6)
            lblRTStatusII.Text = LoadLangString("0153") & " : " & LoadLangString("0272")
        End If

        ' Pens with data "None" have their alarm forced off. Switched-on pens follow TimerAlarm's
        ' new state, and switched-off pens keep their current alarm setting.
        For iPen = 1 To 8
            If lblDataRight(iPen).Text = "None" Then
                cmdAlarm(iPen).Image = Image16.Images(9)
                arrAlarm(iPen) = False
            Else
                If arrSwitch(iPen) Then
                    cmdAlarm(iPen).Image = IIf(TimerAlarm.Enabled, Image16.Images(8), Image16.Images(9))
                    arrAlarm(iPen) = TimerAlarm.Enabled
                End If
            End If
        Next iPen

    End Sub

    ''' <summary>
    ''' For each pen whose switch is on and whose data label is not empty, drops the oldest sample
    ''' and appends the current reading, then repaints. For example, with length 4, [a,b,c,d]
    ''' becomes [b,c,d,new]. CInt requires the value label to hold a number.
    ''' </summary>
    Private Sub TimerRealTime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRealTime.Tick
        Dim i As Integer

        If arrSwitch(1) = True AndAlso lblDataR1.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(1)(i - 1) = m_arrRealTimeValue(1)(i)
            Next i
            m_arrRealTimeValue(1)(m_iRealTimeTrendLength - 1) = CInt(lblValR1.Text)

            PaintRealTimeTrends(1)
        End If

        ' Pens 2 to 8 repeat pen 1's steps with their own labels and history row.
        If arrSwitch(2) = True AndAlso lblDataR2.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(2)(i - 1) = m_arrRealTimeValue(2)(i)
            Next i
            m_arrRealTimeValue(2)(m_iRealTimeTrendLength - 1) = CInt(lblValR2.Text)
            PaintRealTimeTrends(2)
        End If

        If arrSwitch(3) = True AndAlso lblDataR3.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(3)(i - 1) = m_arrRealTimeValue(3)(i)
            Next i
            m_arrRealTimeValue(3)(m_iRealTimeTrendLength - 1) = CInt(lblValR3.Text)
            PaintRealTimeTrends(3)
        End If

        If arrSwitch(4) = True AndAlso lblDataR4.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(4)(i - 1) = m_arrRealTimeValue(4)(i)
            Next i
            m_arrRealTimeValue(4)(m_iRealTimeTrendLength - 1) = CInt(lblValR4.Text)
            PaintRealTimeTrends(4)
        End If

        If arrSwitch(5) = True AndAlso lblDataR5.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(5)(i - 1) = m_arrRealTimeValue(5)(i)
            Next i
            m_arrRealTimeValue(5)(m_iRealTimeTrendLength - 1) = CInt(lblValR5.Text)
            PaintRealTimeTrends(5)
        End If

        If arrSwitch(6) = True AndAlso lblDataR6.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(6)(i - 1) = m_arrRealTimeValue(6)(i)
            Next i
            m_arrRealTimeValue(6)(m_iRealTimeTrendLength - 1) = CInt(lblValR6.Text)
            PaintRealTimeTrends(6)
        End If

        If arrSwitch(7) = True AndAlso lblDataR7.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(7)(i - 1) = m_arrRealTimeValue(7)(i)
            Next i
            m_arrRealTimeValue(7)(m_iRealTimeTrendLength - 1) = CInt(lblValR7.Text)
            PaintRealTimeTrends(7)
        End If

        If arrSwitch(8) = True AndAlso lblDataR8.Text <> "" Then
            For i = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(8)(i - 1) = m_arrRealTimeValue(8)(i)
            Next i
            m_arrRealTimeValue(8)(m_iRealTimeTrendLength - 1) = CInt(lblValR8.Text)
            PaintRealTimeTrends(8)
        End If
    End Sub

    ''' <summary>
    ''' Plays the alarm sound only while the main alarm flag is on and at least one pen's flag, set
    ''' by PaintRealTimeTrends, is True.
    ''' </summary>
    Private Sub TimerAlarm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAlarm.Tick
        Dim bExceed As Boolean
        Dim iPen As Integer
        If m_flgMainAlarmOnOff = False Then Exit Sub
        bExceed = False
        For iPen = 1 To 8
            If m_flgAlarmOnOff(iPen) Then
                bExceed = True
                Exit For
            End If
        Next iPen

        If bExceed = False Then Exit Sub

        ' From here on, any error, such as a missing or unplayable file, is cleared and the tick
        ' simply ends.
        On Error GoTo ERR_SUB
        ' The previous tick's filter graph is stopped and released before a new one is built.
        If objControlPlay IsNot Nothing Then
            objControlPlay.Stop()
            If System.Runtime.InteropServices.Marshal.IsComObject(objControlPlay) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objControlPlay)
        End If
        ' A new filter graph is built for the current m_sAudioFile on each alarming tick, so a
        ' changed file takes effect on the next tick.
        objControlPlay = New QuartzTypeLib.FilgraphManager
        objControlPlay.RenderFile(m_sAudioFile)
        ' The same graph object is reached through objPositionPlay to read the clip length.
        objPositionPlay = objControlPlay
        ' Duration is in seconds, so the next tick comes about when the clip ends. For example, a
        ' 2.5-second clip sets a 2500 ms interval.
        TimerAlarm.Interval = objPositionPlay.Duration * 1000
        objControlPlay.Run()

Exit_Sub:
        Exit Sub
ERR_SUB:
        Err.Clear()
        GoTo Exit_Sub
    End Sub

    ''' <summary>
    ''' Each pen button passes its own fixed labels so that SetRealtimePens can write the dialog
    ''' results back into them.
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
    ''' Opens the pen settings dialog preloaded with the pen's current data, maximum, high and low
    ''' values. Results come back through the f_ fields, and f_flgCancel is True unless the dialog
    ''' clears it.
    ''' </summary>
    Private Sub SetRealtimePens(ByVal iPen As Integer, ByRef lblData As Label, ByRef lblMax As Label, ByRef lblHigh As Label, ByRef lblLow As Label)
        Dim iIndex As Integer
        Dim flgStartUp As Boolean
        Dim iRec As Integer


        ' The main switch flag is cleared for the duration of the modal dialog and restored
        ' afterwards.
        flgStartUp = m_flgMainSwitchOnOff

        frmSetRealTimePens.f_sFormName = Me.Name
        frmSetRealTimePens.f_sSNum = m_sSNum
        frmSetRealTimePens.f_iPen = iPen
        frmSetRealTimePens.f_sData = lblData.Text
        ' CInt requires the maximum, high and low labels to hold numbers before the dialog can
        ' open.
        frmSetRealTimePens.f_iMax = CInt(lblMax.Text)
        frmSetRealTimePens.f_iHigh = CInt(lblHigh.Text)
        frmSetRealTimePens.f_iLow = CInt(lblLow.Text)
        'Setting flgCancel to be true at first, we will disable after user click on OK button in frmSetRTPen.
        f_flgCancel = True


        m_flgMainSwitchOnOff = False
        frmSetRealTimePens.ShowDialog()
        m_flgMainSwitchOnOff = flgStartUp

        If f_flgCancel Then
            Exit Sub
        Else

            lblData.Text = f_sData
            lblMax.Text = f_iMax
            lblHigh.Text = f_iHigh
            lblLow.Text = f_iLow

            ' "None" unassigns the pen: name "None", index -1, and both its switch and alarm
            ' turned off.
            If f_sData = "None" Then
                m_sPenName(iPen - 1) = "None"
                m_iPenIndex(iPen - 1) = -1
                cmdSwitch(iPen).Image = Image16.Images(5)
                arrSwitch(iPen) = False

                cmdAlarm(iPen).Image = Image16.Images(9)
                arrAlarm(iPen) = False
            Else
                ' Otherwise the data string splits into a two-character name and a numeric index.
                ' For example, "XY12" gives name "XY" and index 12. m_sPenName and m_iPenIndex are
                ' zero-based, hence iPen - 1.
                m_sPenName(iPen - 1) = Strings.Left(f_sData, 2)
                m_iPenIndex(iPen - 1) = Strings.Right(f_sData, Len(f_sData) - 2)
            End If

            If lblData.Text <> "" Then
                ' Appends the current reading so that the repaint below shows an up-to-date newest
                ' value, using the same shift as the timer tick.
                For iRec = 1 To m_iRealTimeTrendLength - 1
                    m_arrRealTimeValue(iPen)(iRec - 1) = m_arrRealTimeValue(iPen)(iRec)
                Next iRec
                m_arrRealTimeValue(iPen)(m_iRealTimeTrendLength - 1) = CInt(lblValRight(iPen).Text)
            End If

            ' Every slot gets the new limits, so the high and low series repaint as flat lines at
            ' the new values.
            For iIndex = 0 To m_iRealTimeTrendLength - 1
                m_arrHighValue(iPen)(iIndex) = CInt(f_iHigh)
                m_arrLowValue(iPen)(iIndex) = CInt(f_iLow)
            Next iIndex

            PaintRealTimeTrends(iPen)
        End If
    End Sub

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
    ''' Toggles a single pen; it is ignored while real-time trending is stopped or when the pen's
    ''' data is "None".
    ''' </summary>
    Private Sub SwitchClick(ByVal iIndex As Integer)
        Dim iIdx As Integer
        If TimerRealTime.Enabled = False Then Exit Sub
        If lblDataRight(iIndex).Text = "None" Then Exit Sub
        If arrSwitch(iIndex) = False Then
            cmdSwitch(iIndex).Image = Image16.Images(4)
            arrSwitch(iIndex) = True
        Else
            ' Switching a pen off also disables its alarm and clears its alarm flag, so it can no
            ' longer trigger TimerAlarm. Its bar and percent label are reset.
            cmdSwitch(iIndex).Image = Image16.Images(5)
            arrSwitch(iIndex) = False
            cmdAlarm(iIndex).Image = Image16.Images(9)
            arrAlarm(iIndex) = False
            m_flgAlarmOnOff(iIndex) = False
            For iIdx = 0 To 9
                lblPercentLeft(iIndex).Text = 0
                arrLight(iIndex)(iIdx).BackColor = Color.FromArgb(230, 230, 230)
            Next iIdx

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
