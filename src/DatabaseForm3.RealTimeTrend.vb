' Drives up to eight real-time trend pens, each with a line chart, a ten-segment light bar, a
' percentage label and switch and alarm buttons. TimerRealTime_Tick shifts each active pen's value
' buffer by one sample read from its value label, then calls PaintRealTimeTrends. That method
' rebuilds the chart from the value, high and low buffers and recomputes the light bar and the
' pen's alarm flag. TimerAlarm_Tick reads those flags and plays the chosen audio file through a
' DirectShow filter graph while any pen is in alarm. The master and per-pen buttons share
' arrSwitch, arrAlarm and the m_flg fields, and the master alarm button refuses to act while
' m_flgMainSwitchOnOff is False.
Option Strict Off
Option Explicit On
Imports System.Reflection
Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form
#Region "Initial Real-Time Trends Chart"
	''' <summary>
	''' Rebuilds pen iPen's chart from scratch on each call. The chart space is cleared and a new
	''' line chart gets three series over the shared category buffer m_arrRealTimeX(iPen): live
	''' values in lime, the high limit in red and the low limit in yellow. m_ChartSpace and
	''' m_ChartRealTime are repointed at this pen's chart, so after any call they refer to the last
	''' pen painted. The pen's label texts must be integer text, and the buffers must hold
	''' m_iRealTimeTrendLength entries.
	''' </summary>
	Private Sub PaintRealTimeTrends(ByVal iPen As Integer)
        With AxChartPens(iPen)
            .Clear()

            m_ChartSpace = AxChartPens(iPen)
            m_ChartRealTime = m_ChartSpace.Charts.Add(0)
            m_ChartRealTime.Type = Owc11.ChartChartTypeEnum.chChartTypeLine

            m_ChartRealTime.SeriesCollection.Add(0)
            m_ChartRealTime.SeriesCollection(0).SetData(Owc11.ChartDimensionsEnum.chDimSeriesNames, -2, Missing.Value)
            m_ChartRealTime.SeriesCollection(0).SetData(Owc11.ChartDimensionsEnum.chDimCategories, Owc11.ChartSpecialDataSourcesEnum.chDataLiteral, m_arrRealTimeX(iPen))
            m_ChartRealTime.SeriesCollection(0).SetData(Owc11.ChartDimensionsEnum.chDimValues, Owc11.ChartSpecialDataSourcesEnum.chDataLiteral, m_arrRealTimeValue(iPen))
            m_ChartRealTime.SeriesCollection(0).Line.Color = "Lime"
            m_ChartRealTime.SeriesCollection(0).Line.Weight = Owc11.LineWeightEnum.owcLineWeightThin

            m_ChartRealTime.SeriesCollection.Add(1)
            m_ChartRealTime.SeriesCollection(1).SetData(Owc11.ChartDimensionsEnum.chDimSeriesNames, -2, Missing.Value)
            m_ChartRealTime.SeriesCollection(1).SetData(Owc11.ChartDimensionsEnum.chDimCategories, Owc11.ChartSpecialDataSourcesEnum.chDataLiteral, m_arrRealTimeX(iPen))
            m_ChartRealTime.SeriesCollection(1).SetData(Owc11.ChartDimensionsEnum.chDimValues, Owc11.ChartSpecialDataSourcesEnum.chDataLiteral, m_arrHighValue(iPen))
            m_ChartRealTime.SeriesCollection(1).Line.Color = "Red"
            m_ChartRealTime.SeriesCollection(1).Line.Weight = Owc11.LineWeightEnum.owcLineWeightThin

            m_ChartRealTime.SeriesCollection.Add(2)
            m_ChartRealTime.SeriesCollection(2).SetData(Owc11.ChartDimensionsEnum.chDimSeriesNames, -2, Missing.Value)
            m_ChartRealTime.SeriesCollection(2).SetData(Owc11.ChartDimensionsEnum.chDimCategories, Owc11.ChartSpecialDataSourcesEnum.chDataLiteral, m_arrRealTimeX(iPen))
            m_ChartRealTime.SeriesCollection(2).SetData(Owc11.ChartDimensionsEnum.chDimValues, Owc11.ChartSpecialDataSourcesEnum.chDataLiteral, m_arrLowValue(iPen))
            m_ChartRealTime.SeriesCollection(2).Line.Color = "Yellow"
            m_ChartRealTime.SeriesCollection(2).Line.Weight = Owc11.LineWeightEnum.owcLineWeightThin

            Dim dPercent As Single
            Dim iLightOn As Integer
            ' The newest sample divided by the pen's maximum gives the fill fraction, so the
            ' maximum label must hold a nonzero integer. For example, a last value of 37 against a
            ' maximum of 100 gives 0.37, so 37 is shown in the percentage label.
            dPercent = m_arrRealTimeValue(iPen)(m_iRealTimeTrendLength - 1) / (CInt(lblMaxRight(iPen).Text))
            iLightOn = dPercent * 100
            lblPercentLeft(iPen).Text = iLightOn      '? % Left for Alarm

            Dim iLightNum, j As Integer
            ' The / operator divides as floating point and the result is rounded into the Integer.
            ' So 37 gives 3.7 and four lit segments. A value above the maximum gives more than
            ' ten, which still lights all ten.
            iLightNum = iLightOn / 10
            ' The pen's alarm flag is raised only when its alarm button is on and the value label
            ' lies strictly above the high label or strictly below the low label. A value equal to
            ' a limit counts as in range. This test reads the label texts, not the buffer.
            m_flgAlarmOnOff(iPen) = arrAlarm(iPen) AndAlso (CInt(lblValRight(iPen).Text) > CInt(lblHighRight(iPen).Text) OrElse CInt(lblValRight(iPen).Text) < CInt(lblLowRight(iPen).Text))
            ' Segments below the lit count turn brown when out of range and light green when in
            ' range, and the rest turn grey. Inside the lit segments the flag is set again from
            ' the same test, so it ends equal to the value computed just above. With no lit
            ' segments the loop leaves that value untouched.
            For j = 0 To 9
                If (j < iLightNum) Then
                    If CInt(lblValRight(iPen).Text) > CInt(lblHighRight(iPen).Text) OrElse CInt(lblValRight(iPen).Text) < CInt(lblLowRight(iPen).Text) Then
                        arrLight(iPen)(j).BackColor = System.Drawing.Color.Brown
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
                    arrLight(iPen)(j).BackColor = System.Drawing.Color.FromArgb(230, 230, 230) '230
                End If
            Next

            'Y Axis
            Dim i As Integer
            ' The left axis runs from 0 to the pen's maximum, with major gridlines every fifth of
            ' it; a maximum of 100 gives lines at 20, 40, 60 and 80.
            i = CInt(lblMaxRight(iPen).Text)
            m_ChartRealTime.Axes(Owc11.ChartAxisPositionEnum.chAxisPositionLeft).Scaling.Maximum = i
            m_ChartRealTime.Axes(Owc11.ChartAxisPositionEnum.chAxisPositionLeft).Scaling.Minimum = CInt(0)

            m_ChartRealTime.PlotArea.Interior.Color = "Black"
            m_ChartRealTime.PlotArea.Border.Color = "Black"

            ' Vertical gridlines appear every third category, and the category labels are drawn at
            ' size 1.
            m_ChartRealTime.Axes(0).HasMajorGridlines = True                            'X Axis
            m_ChartRealTime.Axes(0).MajorGridlines.Line.Color = "SlateGray"
            m_ChartRealTime.Axes(0).MajorUnit = CInt(3)
            m_ChartRealTime.Axes(0).MajorGridlines.Line.Weight = Owc11.LineWeightEnum.owcLineWeightThin

            m_ChartRealTime.Axes(1).HasMajorGridlines = True                            'Y Axis
            m_ChartRealTime.Axes(1).MajorGridlines.Line.Color = "SlateGray"
            m_ChartRealTime.Axes(1).MajorUnit = i / 5

            m_ChartRealTime.Axes(0).Font.Color = "White"
            m_ChartRealTime.Axes(0).Font.Size = 1
            m_ChartRealTime.Axes(0).MajorTickMarks = CType(1, Owc11.ChartTickMarkEnum)

            m_ChartRealTime.Axes(1).Font.Color = "Black"
            m_ChartRealTime.Axes(1).Font.Size = 8
            m_ChartRealTime.Axes(1).MajorTickMarks = CType(1, Owc11.ChartTickMarkEnum)
        End With
	End Sub
#End Region
#Region "Sub" 'Main Class
	''' <summary>
	''' Toggles the real-time timer. Turning it off also stops the alarm timer and master alarm,
	''' blanks every pen's percentage and light bar, and turns off the alarm of each pen whose
	''' switch was on. Either way, the final loop sets each pen switch: pens showing "None" are
	''' forced off, and all others follow the new timer state.
	''' </summary>
	Private Sub cmdMainSwitch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMainSwitch.Click
		Dim i, j, k As Integer
		If TimerRealTime.Enabled = True Then
            TimerRealTime.Enabled = False
            m_flgMainSwitchOnOff = False
            ' Image 4 of Image16 marks a switch as on and image 5 as off; images 6 and 7 do the
            ' same for the master alarm, and 8 and 9 for pen alarms.
            cmdMainSwitch.Image = Image16.Images(5)
            TimerAlarm.Enabled = False
            m_flgMainAlarmOnOff = False
            cmdMainAlarm.Image = Image16.Images(7)

            lblRTStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0271")
            For i = 1 To 8
                lblPercentLeft(i).Text = 0 '0%
                For j = 0 To 9
                    arrLight(i)(j).BackColor = System.Drawing.Color.FromArgb(230, 230, 230) '230
                Next
                If arrSwitch(i) = True Then
                    cmdAlarm(i).Image = Image16.Images(9)
                    arrAlarm(i) = False
                End If
            Next
		Else
            TimerRealTime.Enabled = True
            m_flgMainSwitchOnOff = True
            cmdMainSwitch.Image = Image16.Images(4)
            lblRTStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0272")
		End If
		For k = 1 To 8
			If lblDataRight(k).Text = "None" Then
				cmdSwitch(k).Image = Image16.Images(5)
                arrSwitch(k) = False
			Else
                cmdSwitch(k).Image = CType(IIf(TimerRealTime.Enabled = True, Image16.Images(4), Image16.Images(5)), System.Drawing.Image)
                arrSwitch(k) = TimerRealTime.Enabled
			End If
		Next
    End Sub
    ''' <summary>
    ''' Lets the user pick the alarm sound. m_flgMainSwitchOnOff reads False while the dialog is
    ''' open and is restored on both the cancel and the accept path. An accepted path replaces
    ''' m_sAudioFile and overwrites Alarm.txt in the application folder with that path, in the
    ''' system default encoding. Cancelling keeps the previous file.
    ''' </summary>
    Private Sub cmdAudioFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAudioFile.Click
        Dim myDlg As OpenFileDialog
        Dim flgPrevMainSwitchOnOff As Boolean
        flgPrevMainSwitchOnOff = m_flgMainSwitchOnOff
        m_flgMainSwitchOnOff = False
        myDlg = OpenAudioFile
        myDlg.Title = LoadLangString("9017")
        myDlg.AddExtension = True
        myDlg.Filter = "Audio Files(*.wav;*.mp3;*.wma;*.mid)|*.wav;*.mp3;*.wma;*.mid"
        myDlg.FileName = m_sAudioFile
        If myDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            m_flgMainSwitchOnOff = flgPrevMainSwitchOnOff
            Exit Sub
        Else
            m_flgMainSwitchOnOff = flgPrevMainSwitchOnOff
            m_sAudioFile = myDlg.FileName
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\Alarm.txt", myDlg.FileName, False, System.Text.Encoding.Default)
        End If
        myDlg = Nothing
    End Sub
    ''' <summary>
    ''' Shows a message box and does nothing else while m_flgMainSwitchOnOff is False. Otherwise it
    ''' toggles the alarm timer and the master alarm flag. Pens showing "None" then lose their
    ''' alarm, and switched-on pens follow the new timer state; switched-off pens keep their alarm
    ''' setting.
    ''' </summary>
    Private Sub cmdMainAlarm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMainAlarm.Click
        Dim i As Integer
        If m_flgMainSwitchOnOff = False Then
            MsgBox(LoadLangString("9059") & Space(6) & vbCrLf & LoadLangString("9060") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If
        If TimerAlarm.Enabled = True Then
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
        For i = 1 To 8
            If lblDataRight(i).Text = "None" Then
                cmdAlarm(i).Image = Image16.Images(9)
                arrAlarm(i) = False
            Else
                If arrSwitch(i) = True Then
                    cmdAlarm(i).Image = CType(IIf(TimerAlarm.Enabled = True, Image16.Images(8), Image16.Images(9)), System.Drawing.Image)
                    arrAlarm(i) = TimerAlarm.Enabled
                End If
            End If
        Next
    End Sub
#End Region
#Region "Common Functions" ''Real-Time
	''' <summary>
	''' For each pen whose switch is on and whose data label is not empty, drops the oldest sample,
	''' appends the current value label and repaints. With a length of 4, a buffer a, b, c, d
	''' becomes b, c, d, new. Pens are handled in order 1 to 8, and each repaint reassigns the
	''' shared chart fields. A value label that is not integer text throws from CInt and skips the
	''' remaining pens for that tick.
	''' </summary>
	Private Sub TimerRealTime_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerRealTime.Tick
		Dim i As Integer
        If arrSwitch(1) = True AndAlso lblDataR1.Text <> "" Then
			For i = 1 To (m_iRealTimeTrendLength - 1)
                m_arrRealTimeValue(1)(i - 1) = m_arrRealTimeValue(1)(i)
			Next i
            m_arrRealTimeValue(1)(m_iRealTimeTrendLength - 1) = CInt(lblValR1.Text)
            PaintRealTimeTrends(1)
        End If
        If arrSwitch(2) = True AndAlso lblDataR2.Text <> "" Then
            For i = 1 To (m_iRealTimeTrendLength - 1)
                m_arrRealTimeValue(2)(i - 1) = m_arrRealTimeValue(2)(i)
            Next i
            m_arrRealTimeValue(2)(m_iRealTimeTrendLength - 1) = CInt(lblValR2.Text)
            PaintRealTimeTrends(2)
        End If
        If arrSwitch(3) = True AndAlso lblDataR3.Text <> "" Then
            For i = 1 To (m_iRealTimeTrendLength - 1)
                m_arrRealTimeValue(3)(i - 1) = m_arrRealTimeValue(3)(i)
            Next i
            m_arrRealTimeValue(3)(m_iRealTimeTrendLength - 1) = CInt(lblValR3.Text)
            PaintRealTimeTrends(3)
        End If
        If arrSwitch(4) = True AndAlso lblDataR4.Text <> "" Then
            For i = 1 To (m_iRealTimeTrendLength - 1)
                m_arrRealTimeValue(4)(i - 1) = m_arrRealTimeValue(4)(i)
            Next i
            m_arrRealTimeValue(4)(m_iRealTimeTrendLength - 1) = CInt(lblValR4.Text)
            PaintRealTimeTrends(4)
        End If
        If arrSwitch(5) = True AndAlso lblDataR5.Text <> "" Then
            For i = 1 To (m_iRealTimeTrendLength - 1)
                m_arrRealTimeValue(5)(i - 1) = m_arrRealTimeValue(5)(i)
            Next i
            m_arrRealTimeValue(5)(m_iRealTimeTrendLength - 1) = CInt(lblValR5.Text)
            PaintRealTimeTrends(5)
        End If
        If arrSwitch(6) = True AndAlso lblDataR6.Text <> "" Then
            For i = 1 To (m_iRealTimeTrendLength - 1)
                m_arrRealTimeValue(6)(i - 1) = m_arrRealTimeValue(6)(i)
            Next i
            m_arrRealTimeValue(6)(m_iRealTimeTrendLength - 1) = CInt(lblValR6.Text)
            PaintRealTimeTrends(6)
        End If
        If arrSwitch(7) = True AndAlso lblDataR7.Text <> "" Then
            For i = 1 To (m_iRealTimeTrendLength - 1)
                m_arrRealTimeValue(7)(i - 1) = m_arrRealTimeValue(7)(i)
            Next i
            m_arrRealTimeValue(7)(m_iRealTimeTrendLength - 1) = CInt(lblValR7.Text)
            PaintRealTimeTrends(7)
        End If
        If arrSwitch(8) = True AndAlso lblDataR8.Text <> "" Then
            For i = 1 To (m_iRealTimeTrendLength - 1)
                m_arrRealTimeValue(8)(i - 1) = m_arrRealTimeValue(8)(i)
            Next i
            m_arrRealTimeValue(8)(m_iRealTimeTrendLength - 1) = CInt(lblValR8.Text)
            PaintRealTimeTrends(8)
        End If
    End Sub
    ''' <summary>
    ''' Plays the alarm sound only while the master alarm flag is on and at least one pen's alarm
    ''' flag is True. PaintRealTimeTrends sets those flags and SwitchClick clears them.
    ''' </summary>
    Private Sub TimerAlarm_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerAlarm.Tick
        Dim i As Integer
        Dim flgPlay As Boolean
        If Not m_flgMainAlarmOnOff Then Exit Sub
        flgPlay = False
        For i = 1 To 8
            If m_flgAlarmOnOff(i) = True Then
                flgPlay = True
                Exit For
            End If
        Next
        If flgPlay = False Then Exit Sub

        ' Any failure from here on, such as a file that cannot be rendered, is cleared and the
        ' tick ends silently. A failure before the interval is set leaves the interval as it was.
        On Error GoTo Error_Trap
        ' The previous tick's filter graph is stopped and released before a new one is created.
        If objControlPlay IsNot Nothing Then
            objControlPlay.Stop()
            If System.Runtime.InteropServices.Marshal.IsComObject(objControlPlay) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objControlPlay)
        End If
        objControlPlay = New QuartzTypeLib.FilgraphManagerClass
        objControlPlay.RenderFile(m_sAudioFile)
        ' Assigning the same graph to objPositionPlay exposes its position interface, whose
        ' Duration is in seconds.
        objPositionPlay = objControlPlay
        ' The timer interval becomes the clip length in milliseconds, so a 2.5-second clip gives
        ' 2500. The next tick then comes as the clip ends, restarting it while an alarm persists.
        ' A zero duration is not a valid interval and falls into the error trap.
        TimerAlarm.Interval = objPositionPlay.Duration * 1000

        objControlPlay.Run()
        Exit Sub
Error_Trap:
        Err.Clear()
    End Sub
#End Region
#Region "Pen Set" 'Set Real-Time Pens
    ''' <summary>
    ''' Each pen button passes its pen number and its own data, maximum, high and low labels to
    ''' SetRealtimePens.
    ''' </summary>
    Private Sub cmdPen1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPen1.Click
        SetRealtimePens(1, lblDataR1, lblMaxR1, lblHighR1, LowRightLabel1)
    End Sub
    Private Sub cmdPen2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPen2.Click
        SetRealtimePens(2, lblDataR2, lblMaxR2, lblHighR2, lblLowR2)
    End Sub
    Private Sub cmdPen3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPen3.Click
        SetRealtimePens(3, lblDataR3, lblMaxR3, lblHighR3, LowRightLabel3)
    End Sub
    Private Sub cmdPen4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPen4.Click
        SetRealtimePens(4, lblDataR4, lblMaxR4, lblHighR4, RightLowLabel4)
    End Sub
    Private Sub cmdPen5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPen5.Click
        SetRealtimePens(5, lblDataR5, lblMaxR5, lblHighR5, lblLowR5)
    End Sub
    Private Sub cmdPen6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPen6.Click
        SetRealtimePens(6, lblDataR6, lblMaxR6, lblHighR6, RightLowLabel6)
    End Sub
    Private Sub cmdPen7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPen7.Click
        SetRealtimePens(7, lblDataR7, lblMaxR7, lblHighR7, lblLowR7)
    End Sub
    Private Sub cmdPen8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPen8.Click
        SetRealtimePens(8, lblDataR8, lblMaxR8, lblHighR8, lblLowR8)
    End Sub
    ''' <summary>
    ''' Opens the pen settings dialog preloaded from the pen's labels and applies the result.
    ''' f_flgCancel is set True before showing, so the labels and buffers change only if it is False
    ''' when the dialog returns; the new values are then read from f_sData, f_iMax, f_iHigh and
    ''' f_iLow. The maximum, high and low labels must hold integer text, or CInt throws before the
    ''' dialog opens. m_flgMainSwitchOnOff reads False while the dialog is open and is restored
    ''' afterwards.
    ''' </summary>
    Private Sub SetRealtimePens(ByVal iPen As Integer, ByRef lblData As System.Windows.Forms.Label, ByRef lblMax As System.Windows.Forms.Label, ByRef lblHigh As System.Windows.Forms.Label, ByRef lblLow As System.Windows.Forms.Label)
        Dim flgUpdateMainSwitchOnOff As Boolean
        flgUpdateMainSwitchOnOff = m_flgMainSwitchOnOff
        frmSetRealTimePens.f_sFormName = Me.Name
        frmSetRealTimePens.f_sSNum = m_sSNum
        frmSetRealTimePens.f_iPen = iPen
        frmSetRealTimePens.f_sData = lblData.Text
        frmSetRealTimePens.f_iMax = CInt(lblMax.Text)
        frmSetRealTimePens.f_iHigh = CInt(lblHigh.Text)
        frmSetRealTimePens.f_iLow = CInt(lblLow.Text)
        f_flgCancel = True
        m_flgMainSwitchOnOff = False
        frmSetRealTimePens.ShowDialog()
        m_flgMainSwitchOnOff = flgUpdateMainSwitchOnOff
        If f_flgCancel = True Then Exit Sub
        lblData.Text = f_sData
        lblMax.Text = f_iMax
        lblHigh.Text = f_iHigh
        lblLow.Text = f_iLow
        ' The data text selects the pen source. "None" sets the name to "None" and the index to
        ' -1, and turns the pen's switch and alarm off. Text starting "RAM" splits after three
        ' characters, so "RAM12" gives name "RAM" and index 12; any other text splits after two.
        ' The remainder must convert to an integer. m_sPenName and m_iPenIndex are zero-based,
        ' unlike the one-based control arrays.
        If f_sData = "None" Then '"None" or "RAM1"
            m_sPenName(iPen - 1) = "None"
            m_iPenIndex(iPen - 1) = -1
            cmdSwitch(iPen).Image = Image16.Images(5)
            arrSwitch(iPen) = False
            cmdAlarm(iPen).Image = Image16.Images(9)
            arrAlarm(iPen) = False
        Else
            If (Mid(f_sData, 1, 3) = "RAM") Then
                m_sPenName(iPen - 1) = Microsoft.VisualBasic.Left(f_sData, 3)
                m_iPenIndex(iPen - 1) = Microsoft.VisualBasic.Right(f_sData, Len(f_sData) - 3)
            Else
                m_sPenName(iPen - 1) = Microsoft.VisualBasic.Left(f_sData, 2)
                m_iPenIndex(iPen - 1) = Microsoft.VisualBasic.Right(f_sData, Len(f_sData) - 2)
            End If
        End If
        Dim i, j As Integer
        ' One fresh sample is pushed into the value buffer the same way the timer does. This
        ' happens even for "None", since only empty text skips it.
        If lblData.Text <> "" Then
            For i = 1 To (m_iRealTimeTrendLength - 1)
                m_arrRealTimeValue(iPen)(i - 1) = m_arrRealTimeValue(iPen)(i)
            Next i
            m_arrRealTimeValue(iPen)(m_iRealTimeTrendLength - 1) = CInt(lblValRight(iPen).Text)
        End If

        ' The high and low buffers are filled with the new limits across the whole window, so the
        ' red and yellow series draw as flat lines.
        For i = 0 To (m_iRealTimeTrendLength - 1)
            m_arrHighValue(iPen)(i) = f_iHigh
            m_arrLowValue(iPen)(i) = f_iLow
        Next
        'Repaint
        PaintRealTimeTrends(iPen)
    End Sub
#End Region
#Region "Switch"
	''' <summary>
	''' Each switch button passes its pen number to SwitchClick.
	''' </summary>
	Private Sub cmdSwitch1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSwitch1.Click
		SwitchClick(1)
	End Sub
	Private Sub cmdSwitch2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSwitch2.Click
		SwitchClick(2)
	End Sub
	Private Sub cmdSwitch3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSwitch3.Click
		SwitchClick(3)
	End Sub
	Private Sub cmdSwitch4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSwitch4.Click
		SwitchClick(4)
	End Sub
	Private Sub cmdSwitch5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSwitch5.Click
		SwitchClick(5)
	End Sub
	Private Sub cmdSwitch6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSwitch6.Click
		SwitchClick(6)
	End Sub
	Private Sub cmdSwitch7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSwitch7.Click
		SwitchClick(7)
	End Sub
	Private Sub cmdSwitch8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSwitch8.Click
		SwitchClick(8)
	End Sub
    ''' <summary>
    ''' Does nothing while the real-time timer is off or the pen shows "None". Turning a pen on only
    ''' sets its switch. Turning it off also drops its alarm button and alarm flag and resets its
    ''' percentage and lights to grey, so TimerAlarm_Tick stops counting that pen.
    ''' </summary>
    Private Sub SwitchClick(ByVal iIndex As Integer)
        Dim i As Integer
        If TimerRealTime.Enabled = False Then
            Exit Sub
        End If
        If lblDataRight(iIndex).Text = "None" Then Exit Sub

        If arrSwitch(iIndex) = False Then
            cmdSwitch(iIndex).Image = Image16.Images(4)
            arrSwitch(iIndex) = True
        Else
            cmdSwitch(iIndex).Image = Image16.Images(5)
            arrSwitch(iIndex) = False
            cmdAlarm(iIndex).Image = Image16.Images(9)
            arrAlarm(iIndex) = False
            m_flgAlarmOnOff(iIndex) = False
            For i = 0 To 9
                lblPercentLeft(iIndex).Text = 0
                arrLight(iIndex)(i).BackColor = System.Drawing.Color.FromArgb(230, 230, 230) '230
            Next
        End If
    End Sub
#End Region
#Region "Alarm"
	''' <summary>
	''' Each alarm button passes its pen number to AlarmClick.
	''' </summary>
	Private Sub cmdAlarm1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAlarm1.Click
		AlarmClick(1)
	End Sub
	Private Sub cmdAlarm2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAlarm2.Click
		AlarmClick(2)
	End Sub
	Private Sub cmdAlarm3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAlarm3.Click
		AlarmClick(3)
	End Sub
	Private Sub cmdAlarm4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAlarm4.Click
		AlarmClick(4)
	End Sub
	Private Sub cmdAlarm5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAlarm5.Click
		AlarmClick(5)
	End Sub
#End Region
End Class
