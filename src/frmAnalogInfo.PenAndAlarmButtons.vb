' Handles the ten pen rows of a real-time trend display, where the pen and alarm button handlers
' pass a row number from 1 to 10 into shared routines. Per-row state lives in arrSwitch, arrAlarm
' and the trend arrays, all indexed by that number, while m_sPenName and m_iPenIndex use the
' number minus one. The pen routine opens frmSetRealTimePens with the row's current labels. On
' confirmation it writes the chosen source and limits back to the labels and trend arrays, then
' repaints that pen's trend. Turning a switch off, or assigning "None" to a pen, also turns its
' alarm off, and alarms toggle only while m_flgMainAlarmOnOff is set and the row has a source.
Partial Public Class frmAnalogInfo
    Inherits System.Windows.Forms.Form


    Private Sub SwitchClick(ByVal iIndex As Integer)

        ' Switch clicks are ignored while the real-time timer is stopped.
        If TimerRealTime.Enabled = False Then Exit Sub

        If (arrSwitch(iIndex) = False) Then

            ' Image 4 shows the switch on and image 5 shows it off; the alarm uses 8 for on and 9
            ' for off, the same pairing used in SetRealtimePens and AlarmClick.
            cmdSwitch(iIndex).Image = Image16.Images(4)
            arrSwitch(iIndex) = True

        Else

            cmdSwitch(iIndex).Image = Image16.Images(5)
            arrSwitch(iIndex) = False

            ' Switching a row off also disarms its alarm and resets its percentage label and all
            ' ten indicator lights (indexes 0 to 9) to light grey.
            cmdAlarm(iIndex).Image = Image16.Images(9)
            arrAlarm(iIndex) = False

            For t As Integer = 0 To 9
                lblPercentLeft(iIndex).Text = 0
                arrLight(iIndex)(t).BackColor = Color.FromArgb(230, 230, 230)
            Next 't

        End If

    End Sub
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
    Private Sub cmdPen9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPen9.Click
        SetRealtimePens(9, lblDataR9, lblMaxR9, lblHighR9, lblLowR9)
    End Sub
    Private Sub cmdPen10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPen10.Click
        SetRealtimePens(10, lblDataR10, lblMaxR10, lblHighR10, lblLowR10)
    End Sub
    ''' <summary>
    ''' The labels are passed ByRef, but only their Text is read and written, so the caller's
    ''' controls are updated in place.
    ''' </summary>
    Private Sub SetRealtimePens(ByVal iPen As Integer, ByRef lblData As Windows.Forms.Label, ByRef lblMax As Windows.Forms.Label, ByRef lblHigh As Windows.Forms.Label, ByRef lblLow As Windows.Forms.Label)

        Dim flgSwichCurrentState As Boolean

        flgSwichCurrentState = m_flgMainSwitchOnOff

        frmSetRealTimePens.f_sFormName = Me.Name
        frmSetRealTimePens.f_sSNum = m_sSNum
        frmSetRealTimePens.f_iPen = iPen
        frmSetRealTimePens.f_sData = lblData.Text
        frmSetRealTimePens.f_iMax = lblMax.Text
        frmSetRealTimePens.f_iHigh = lblHigh.Text
        frmSetRealTimePens.f_iLow = lblLow.Text

        ' f_flgCancel is preset to True, so closing the dialog without clearing it to False leaves
        ' everything unchanged. The main switch flag is held off while the modal dialog is open
        ' and is restored afterwards, whatever the outcome.
        f_flgCancel = True
        m_flgMainSwitchOnOff = False

        frmSetRealTimePens.ShowDialog()

        m_flgMainSwitchOnOff = flgSwichCurrentState

        If f_flgCancel Then Exit Sub


        lblData.Text = f_sData
        lblMax.Text = f_iMax
        lblHigh.Text = f_iHigh
        ' The low label takes LowValue rather than an f_ field, and the same value fills the
        ' low-limit trend below.
        lblLow.Text = LowValue

        If f_sData = "None" Then
            ' A source of "None" stores index -1 and forces the row's switch and alarm off.
            m_sPenName(iPen - 1) = "None"
            m_iPenIndex(iPen - 1) = -1

            cmdSwitch(iPen).Image = Image16.Images(5)
            arrSwitch(iPen) = False

            cmdAlarm(iPen).Image = Image16.Images(9)
            arrAlarm(iPen) = False

        Else
            ' Otherwise the first two characters become the pen name and the rest converts to the
            ' index, so "XY12" gives name "XY" and index 12. f_sData must have at least two
            ' characters and a numeric remainder.
            m_sPenName(iPen - 1) = Microsoft.VisualBasic.Left(f_sData, 2)
            m_iPenIndex(iPen - 1) = Microsoft.VisualBasic.Right(f_sData, Len(f_sData) - 2)
        End If

        If Not lblData.Text = "" Then
            ' Shifts the trend history one place left and appends the row's current reading. For
            ' example, with length 4, [a, b, c, d] becomes [b, c, d, current]. lblValRight must
            ' hold integer text for CInt to succeed.
            For t As Integer = 1 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(iPen)(t - 1) = m_arrRealTimeValue(iPen)(t)
            Next t
            m_arrRealTimeValue(iPen)(m_iRealTimeTrendLength - 1) = CInt(lblValRight(iPen).Text)
        End If

        ' Every point of the high and low limit series gets the new limits, so the limits draw as
        ' flat lines across the whole trend.
        For t As Integer = 0 To m_iRealTimeTrendLength - 1
            m_arrHighValue(iPen)(t) = f_iHigh
            m_arrLowValue(iPen)(t) = LowValue
        Next t

        PaintRealTimeTrends(iPen)

    End Sub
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
    Private Sub cmdAlarm9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlarm9.Click
        AlarmClick(9)
    End Sub
    Private Sub cmdAlarm10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlarm10.Click
        AlarmClick(10)
    End Sub
    Private Sub AlarmClick(ByVal iIndex As Integer)

        ' Alarm clicks do nothing while the main alarm flag is off or while the row has no source
        ' assigned.
        If Not m_flgMainAlarmOnOff Then Exit Sub


        If lblDataRight(iIndex).Text = "None" Then Exit Sub

        If arrAlarm(iIndex) = False Then
            cmdAlarm(iIndex).Image = Image16.Images(8)
            arrAlarm(iIndex) = True
        Else
            cmdAlarm(iIndex).Image = Image16.Images(9)
            arrAlarm(iIndex) = False
        End If

    End Sub
End Class
