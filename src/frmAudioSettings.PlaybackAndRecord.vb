' Plays the selected audio file and runs a "record" sequence that plays every listed file in order
' while exchanging commands (Stop, ClearVoice, Record, StopRecord) with a device through
' ModbusSelf_RTU or ModbusSelf_ASCII, chosen by f_sProtocol. Grid rows hold a number in cell 0, a
' file path in cell 1 and an "m:s" duration in cell 2. Those durations add up to m_iTotalDuration,
' which caps recording length and sizes the progress trackbar. TimerPlay drives progress from the
' playback graph position, and TimerRecord drives it from elapsed wall-clock time. The flags
' m_flgPlaying, m_isRecording and m_flgExitDo coordinate the record loop with TimerRecord and the
' cleanup path, and ComponentSettings switches control enablement by state name.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmAudioSettings
    Inherits System.Windows.Forms.Form

#Region "Variables Definition"


#End Region

#Region "Controls"

#End Region


#Region "Button Playback"
    ''' <summary>
    ''' Re-reads the selected file's duration into cell 2. An empty result means the file could not
    ''' be read, so the play controls are disabled and playback never starts.
    ''' </summary>
    Private Sub cmdPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlay.Click

        ' Check if the selected audio file exists
        GridFiles.Rows(m_iSelectedIndex).Cells(2).Value = GetDuration(GridFiles.Rows(m_iSelectedIndex).Cells(1).Value)
        If GridFiles.Rows(m_iSelectedIndex).Cells(2).Value = "" Then
            lblDuration.Text = ""
            ComponentSettings("AudioFileMissed")
            Status1.Text = "The audio file is missed or corrupted"
            MsgBox("The audio file is missed or corrupted." & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        ' Rounds the length up to whole seconds so the trackbar covers the fractional tail. For
        ' example, 12.4 s gives Int(13.4) = 13.
        m_iDuration = Int(objPositionPlay.Duration + 1)
        TBarDuration.Maximum = m_iDuration

        ' Begin to play
        objControlPlay.Run()

        ' Set before the timer starts so other handlers see playback as active from the first
        ' tick.
        m_flgPlaying = True

        ComponentSettings("Play")
        TimerPlay.Enabled = True
    End Sub

    ''' <summary>
    ''' The position is not reset, so a later Play resumes from here; stopping the timer freezes the
    ''' percent label.
    ''' </summary>
    Private Sub cmdPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPause.Click
        objControlPlay.Pause()
        TimerPlay.Enabled = False

        ComponentSettings("Pause")

    End Sub

    ''' <summary>
    ''' Rewinds the graph to 0 so the next Play starts at the beginning, and reselects the current
    ''' row in the grid.
    ''' </summary>
    Private Sub cmdStopPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStopPlay.Click
        objControlPlay.Stop()
        m_flgPlaying = False
        TimerPlay.Enabled = False

        objPositionPlay.CurrentPosition = 0
        lblPercent.Text = "0%"
        TBarDuration.Value = 0
        GridFiles.Rows(m_iSelectedIndex).Cells(0).Selected = True

        ComponentSettings("StopPlay")

    End Sub
#End Region

#Region "Button Record"
    ''' <summary>
    ''' Validates every file, resets the device with Stop and ClearVoice, then for each row sends
    ''' Record, plays the file to its end and sends StopRecord. Any failed exchange or runtime error
    ''' leads to PlayExit.
    ''' </summary>
    Private Sub cmdRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecord.Click
        Dim iAttempt As Integer
        Dim sFile As String
        Dim sRes As String
        Dim sSeq As String

        ' m_iTotalDuration is in seconds and comes from the last duration recalculation. Exactly
        ' 180 s is still allowed.
        If m_iTotalDuration > 180 Then
            'Total Duration cannot exceed 3 minutes
            MsgBox("The total duration cannot exceed 3 minutes." & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        sFile = ""
        iAttempt = 0

        ' Check all audio file
        For intIndex As Integer = 0 To m_iRowCount - 1
            ' IsAudioFileOK returns the "m:s" duration, or an empty string when the file is
            ' unusable; the result also refreshes the grid.
            sRes = IsAudioFileOK(GridFiles.Rows(intIndex).Cells(1).Value)
            GridFiles.Rows(intIndex).Cells(2).Value = sRes

            If sRes = "" Then
                ' Builds the ordinal used in the message. For example, index 0 gives "1st" and
                ' index 3 gives "4th".
                Select Case intIndex
                    Case 0
                        sSeq = "1st"
                    Case 1
                        sSeq = "2nd"
                    Case 2
                        sSeq = "3rd"
                    Case Else
                        sSeq = CStr(intIndex + 1) & "th"
                End Select
                GridFiles.Rows(intIndex).Cells(0).Selected = True
                lblDuration.Text = ""
                ' Recalculates the total now that the failed row's duration cell is empty.
                SimplifiedTotalDuration()
                ComponentSettings("AudioFileMissed")
                Status1.Text = "The audio file is missed or corrupted"
                MsgBox("The " & sSeq & " audio file is missed or corrupted." & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End If
        Next

        ' These flags are read by TimerRecord and by the polling loop below; m_flgExitDo must
        ' start False or the first file's loop would return at once.
        m_flgExitDo = False
        m_isRecording = True
        m_flgPlaying = True


        SimplifiedTotalDuration()
        ComponentSettings("DisableAll")

        ' Allows 0.75 s of overhead per file on top of the summed durations. For example, 60 s
        ' over 4 files gives a maximum of 63.
        TBarDuration.Maximum = m_iTotalDuration + 0.75 * m_iRowCount

        ' Start point for TimerRecord's elapsed-time progress, taken before the device commands so
        ' their delays count too.
        m_lngBaseTick = Now.Ticks
        TimerRecord.Enabled = True

        ' Reset the Flag
        m_sData = m_sStation & "0600000000" 'Reset

        ' Retries until the reply echoes the sent frame, sleeping 10, 20, 30, 40 ms before
        ' successive attempts. A mismatch on the fourth attempt ends the sequence.
        Do
            iAttempt = iAttempt + 1
            System.Threading.Thread.Sleep(10 * iAttempt)

            If f_sProtocol = "RTU" Then m_sRet = ModbusSelf_RTU("Stop", m_sData)
            If f_sProtocol = "ASCII" Then m_sRet = ModbusSelf_ASCII("Stop", m_sData)

            If m_sData <> m_sRet AndAlso iAttempt > 3 Then
                TimerRecord.Enabled = False
                MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Err.Number = 0
                GoTo PlayExit
            End If
        Loop Until m_sData = m_sRet

        ' Clear the voice
        iAttempt = 0
        ' Hex(&H51) yields "51", so the frame is the station id followed by "510001". The same
        ' retry pattern as Stop applies.
        m_sData = m_sStation & Hex(&H51) & "0001"
        Do
            iAttempt = iAttempt + 1
            System.Threading.Thread.Sleep(10 * iAttempt)
            If f_sProtocol = "RTU" Then m_sRet = ModbusSelf_RTU("ClearVoice", m_sData)
            If f_sProtocol = "ASCII" Then m_sRet = ModbusSelf_ASCII("ClearVoice", m_sData)
            If m_sData <> m_sRet AndAlso iAttempt > 3 Then
                TimerRecord.Enabled = False
                MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Err.Number = 0
                GoTo PlayExit
            End If
        Loop Until m_sData = m_sRet


        iAttempt = 0


        ' From here any runtime error, such as RenderFile rejecting a file, jumps to PlayExit with
        ' Err.Number set. That is what triggers the message naming sFile.
        On Error GoTo PlayExit

        For intIndex As Integer = 0 To m_iRowCount - 1
            ' Each file gets a fresh graph; the position and audio objects are views of that same
            ' graph, so the volume is taken from TBarVolume at creation.
            objControlRecord = New QuartzTypeLib.FilgraphManager()
            sFile = GridFiles.Rows(intIndex).Cells(1).Value
            objControlRecord.RenderFile(sFile)
            objPositionRecord = objControlRecord
            objAudioRecord = objControlRecord
            objAudioRecord.Volume = TBarVolume.Value

            m_sData = m_sStation & Hex(&H52) & "0001"
            ' Same echo check, but with longer back-off: 100, 200, 300, 400 ms.
            Do
                iAttempt = iAttempt + 1
                System.Threading.Thread.Sleep(100 * iAttempt)
                If f_sProtocol = "RTU" Then m_sRet = ModbusSelf_RTU("Record", m_sData)
                If f_sProtocol = "ASCII" Then m_sRet = ModbusSelf_ASCII("Record", m_sData)
                If m_sData <> m_sRet AndAlso iAttempt > 3 Then
                    TimerRecord.Enabled = False
                    MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                    Err.Number = 0
                    GoTo PlayExit
                End If
            Loop Until m_sData = m_sRet

            ' Resetting here keeps the next command's back-off starting from the shortest delay.
            iAttempt = 0

            System.Threading.Thread.Sleep(300)

            objControlRecord.Run()
            GridFiles.Rows(intIndex).Cells(0).Selected = True
            txtFile.Text = sFile
            lblDuration.Text = GridFiles.Rows(intIndex).Cells(2).Value

            ' DoEvents keeps the UI and TimerRecord running while this loop polls. A file is
            ' finished only when CurrentPosition equals StopTime exactly.
            Do
                System.Windows.Forms.Application.DoEvents()
                ' TimerRecord or PlayExit sets this flag, and the whole handler returns without
                ' further device commands.
                If m_flgExitDo = True Then Exit Sub
                If objPositionRecord.CurrentPosition = objPositionRecord.StopTime Then
                    objControlRecord.Stop()

                    m_sData = m_sStation & Hex(&H53) & "0001"
                    Do
                        iAttempt = iAttempt + 1
                        System.Threading.Thread.Sleep(100 * iAttempt)
                        If f_sProtocol = "RTU" Then m_sRet = ModbusSelf_RTU("StopRecord", m_sData)
                        If f_sProtocol = "ASCII" Then m_sRet = ModbusSelf_ASCII("StopRecord", m_sData)
                        ' Adds a fixed 300 ms after every StopRecord attempt, on top of the
                        ' growing back-off.
                        System.Threading.Thread.Sleep(300)
                        If m_sData <> m_sRet AndAlso iAttempt > 3 Then
                            TimerRecord.Enabled = False
                            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                            Err.Number = 0
                            GoTo PlayExit
                        End If
                    Loop Until m_sData = m_sRet
                    iAttempt = 0

                    ' Clearing this after the last file lets TimerRecord finish the sequence once
                    ' elapsed time passes the trackbar maximum.
                    If intIndex = m_iRowCount - 1 Then m_isRecording = False

                    Exit Do
                End If
            Loop


        Next


        ' A normal finish leaves TimerRecord running; its tick restores the controls and reports
        ' completion.
        Exit Sub


' Shared cleanup for both failure paths: the GoTo paths zero Err.Number first, so only runtime
' errors produce the file message.
PlayExit:
        TimerRecord.Enabled = False
        m_isRecording = False
        m_flgPlaying = False
        m_flgExitDo = True

        GridFiles.Rows(m_iSelectedIndex).Cells(0).Selected = True
        txtFile.Text = GridFiles.Rows(m_iSelectedIndex).Cells(1).Value
        lblDuration.Text = GridFiles.Rows(m_iSelectedIndex).Cells(2).Value

        ' Resets the playback graph, not the record graph, so the next Play starts from 0.
        objPositionPlay.CurrentPosition = 0
        lblPercent.Text = "0%"
        TBarDuration.Value = 0

        ComponentSettings("EnableAll")

        If Err.Number <> 0 Then
            MsgBox("The following audio file is missed or corrupted." & Space(6) & vbCrLf & sFile & Space(6), MsgBoxStyle.Exclamation, "ATC")
        End If
    End Sub
#End Region


#Region "Button Clear"
    ''' <summary>
    ''' Sends Stop and then ClearVoice once each with no retry, and stops at the first reply that
    ''' does not echo its frame.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        m_sData = m_sStation & "0600000000" 'To stop the current play any way
        If f_sProtocol = "RTU" Then m_sRet = ModbusSelf_RTU("Stop", m_sData)
        If f_sProtocol = "ASCII" Then m_sRet = ModbusSelf_ASCII("Stop", m_sData)
        If m_sData <> m_sRet Then
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        m_sData = m_sStation & Hex(&H51) & "0001"
        If f_sProtocol = "RTU" Then m_sRet = ModbusSelf_RTU("ClearVoice", m_sData)
        If f_sProtocol = "ASCII" Then m_sRet = ModbusSelf_ASCII("ClearVoice", m_sData)
        If m_sData <> m_sRet Then
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        MsgBox("The clearance is finished." & Space(6), MsgBoxStyle.Information, "ATC")
    End Sub

#End Region

#Region "Timer Record "
    ''' <summary>
    ''' Drives record progress from wall-clock time rather than graph position, because several
    ''' graphs are played in turn.
    ''' </summary>
    Private Sub TimerRecord_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRecord.Tick

        ' DateTime ticks are 100 ns, so dividing by 10000 gives milliseconds, then seconds after
        ' rounding. For example, 12,345 ms gives 12.
        m_iDiffTick = (Now.Ticks - m_lngBaseTick) / 10000 'Measure Difference in Milliseconds
        m_iDiffTick = CInt(m_iDiffTick / 1000)

        ' Past the maximum while files are still recording, the bar stays put; once recording has
        ' ended, this branch restores the UI and stops the timer.
        If m_iDiffTick > TBarDuration.Maximum Then
            If m_isRecording Then
                lblPercent.Text = CStr(m_iDiffRef * 100 \ TBarDuration.Maximum) & "%"
                m_iDiffRef = CInt(m_iDiffTick * 0.9)
            ElseIf Not m_isRecording Then
                m_isRecording = False
                m_flgPlaying = False
                m_flgExitDo = True
                GridFiles.Rows(m_iSelectedIndex).Cells(0).Selected = True
                txtFile.Text = GridFiles.Rows(m_iSelectedIndex).Cells(1).Value
                lblDuration.Text = GridFiles.Rows(m_iSelectedIndex).Cells(2).Value
                lblPercent.Text = "0%"
                TBarDuration.Value = 0
                objPositionRecord.CurrentPosition = 0
                ComponentSettings("EnableAll")
                TimerRecord.Enabled = False
                MsgBox("The download is finished." & Space(6), MsgBoxStyle.Information, "ATC")
            End If
        ElseIf m_iDiffTick < TBarDuration.Maximum Then
            ' Above 90% of the maximum, progress follows m_iDiffRef. For example, with max 63: at
            ' 56 s the ref is 56; at 58 s, 56 > 52.2, so the ref becomes 58 and shows 92%. When
            ' elapsed equals the maximum exactly, neither branch updates anything.
            If m_iDiffTick / TBarDuration.Maximum > 0.9 Then
                If m_iDiffRef > m_iDiffTick * 0.9 Then
                    m_iDiffRef = m_iDiffTick
                Else
                    m_iDiffRef = CInt(m_iDiffTick * 0.9)
                End If

                lblPercent.Text = CStr(m_iDiffRef * 100 \ TBarDuration.Maximum) & "%"
                TBarDuration.Value = m_iDiffRef
            Else
                lblPercent.Text = CStr(m_iDiffTick * 100 \ TBarDuration.Maximum) & "%"
                TBarDuration.Value = m_iDiffTick
                m_iDiffRef = m_iDiffTick
            End If
        End If

    End Sub
#End Region

#Region "Timer Playback"

    ''' <summary>
    ''' Percent uses integer division against the rounded-up duration. For example, 6.5 s of 13
    ''' gives 650 \ 13 = 50%.
    ''' </summary>
    Private Sub TimerPlay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPlay.Tick
        lblPercent.Text = CStr(objPositionPlay.CurrentPosition * 100 \ m_iDuration) & "%"
        TBarDuration.Value = objPositionPlay.CurrentPosition

        ' End of playback is detected by exact equality with StopTime, then the graph is rewound
        ' and the controls return to the stopped state.
        If objPositionPlay.CurrentPosition = objPositionPlay.StopTime Then
            objPositionPlay.CurrentPosition = 0
            lblPercent.Text = "0%"
            TBarDuration.Value = 0
            objControlPlay.Stop()
            m_flgPlaying = False
            GridFiles.Rows(m_iSelectedIndex).Cells(0).Selected = True

            ComponentSettings("StopPlay")

            TimerPlay.Enabled = False
        End If
    End Sub
#End Region


#Region "Component Settings"

    ''' <summary>
    ''' Maps a state name to a fixed set of control states; an unrecognised name changes nothing.
    ''' Pause touches only three buttons, so the grid and toolbar stay disabled from Play.
    ''' </summary>
    Private Sub ComponentSettings(ByVal sStatus As String, Optional ByVal flgEnabled As Boolean = False)

        Select Case sStatus
            Case "Empty"
                cmdPlay.Enabled = False
                cmdPause.Enabled = False
                cmdStopPlay.Enabled = False
                cmdRecord.Enabled = False
                TBarDuration.Enabled = False
                TBarDuration.Value = 0
                TBarVolume.Enabled = False
                lblDuration.Text = "0:0"
                lblPercent.Text = "0%"
                txtFile.Text = ""
                lblTotalDuration.Text = "0:0"
            Case "HasRecord"
                ToolbarSave.Enabled = True
                ToolbarSaveAs.Enabled = True

                cmdPlay.Enabled = True
                cmdPause.Enabled = False
                cmdStopPlay.Enabled = False
                cmdRecord.Enabled = True
                TBarDuration.Enabled = True
                TBarVolume.Enabled = True

            Case "AudioFileMissed"
                ToolbarSave.Enabled = True
                ToolbarSaveAs.Enabled = True

                cmdPlay.Enabled = False
                cmdPause.Enabled = False
                cmdStopPlay.Enabled = False
                cmdRecord.Enabled = False
                TBarDuration.Enabled = False
                TBarVolume.Enabled = False

            Case "Play"

                GridFiles.Enabled = False
                cmdUp.Enabled = False
                cmdDown.Enabled = False

                ToolbarNew.Enabled = False
                ToolbarOpen.Enabled = False
                ToolbarSave.Enabled = False
                ToolbarSaveAs.Enabled = False
                ToolbarAppend.Enabled = False
                ToolbarInsert.Enabled = False
                ToolbarDelete.Enabled = False

                cmdPlay.Enabled = False
                cmdPause.Enabled = True
                cmdStopPlay.Enabled = True
                cmdRecord.Enabled = False
                cmdClear.Enabled = False

            Case "Pause"
                cmdPlay.Enabled = True
                cmdPause.Enabled = False
                cmdStopPlay.Enabled = True

            Case "StopPlay"
                GridFiles.Enabled = True
                cmdUp.Enabled = True
                cmdDown.Enabled = True

                ToolbarNew.Enabled = True
                ToolbarOpen.Enabled = True
                ToolbarSave.Enabled = True
                ToolbarSaveAs.Enabled = True
                ToolbarAppend.Enabled = True
                ToolbarInsert.Enabled = True
                ToolbarDelete.Enabled = True

                cmdPlay.Enabled = True
                cmdPause.Enabled = False
                cmdStopPlay.Enabled = False
                cmdRecord.Enabled = True
                cmdClear.Enabled = True

            ' Only the containers are toggled, so each button keeps its own Enabled value for when
            ' EnableAll re-enables the containers.
            Case "DisableAll"
                SSTab.Enabled = False
                ToolStrip1.Enabled = False

            Case "EnableAll"
                SSTab.Enabled = True
                ToolStrip1.Enabled = True
        End Select

    End Sub

#End Region


#Region "Text Media File"
    ''' <summary>
    ''' Overwrites each typed key so typing does not change the path; txtFile is filled only by
    ''' code.
    ''' </summary>
    Private Sub txtFile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFile.KeyPress
        e.KeyChar = ""
    End Sub
#End Region

#Region "TrackBar Duration"

    ''' <summary>
    ''' Stops playback while the thumb is dragged so the graph does not fight the seek.
    ''' </summary>
    Private Sub TBarDuration_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBarDuration.MouseDown
        objControlPlay.StopWhenReady()
    End Sub

    ''' <summary>
    ''' A disabled Play button means playback was running, so only in that case is it resumed after
    ''' the drag.
    ''' </summary>
    Private Sub TBarDuration_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBarDuration.MouseUp
        If cmdPlay.Enabled = True Then
        Else
            objControlPlay.Run()
        End If
    End Sub


    ''' <summary>
    ''' The trackbar value is in seconds, matching CurrentPosition, so it seeks directly.
    ''' </summary>
    Private Sub TBarDuration_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarDuration.Scroll
        objPositionPlay.CurrentPosition = TBarDuration.Value
        lblPercent.Text = CStr(objPositionPlay.CurrentPosition * 100 \ m_iDuration) & "%"
    End Sub
#End Region



#Region "Trackbar Volume"

    ''' <summary>
    ''' Changes only the playback graph; record graphs take the volume when they are created.
    ''' </summary>
    Private Sub TBarVolume_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBarVolume.Scroll
        objAudioPlay.Volume = TBarVolume.Value
    End Sub
#End Region


    ''' <summary>
    ''' Renumbers cell 0 from 1 (three rows get 1, 2, 3) and resets the progress display.
    ''' </summary>
    Private Sub SortHeaderNo()

        For iRowIndex As Integer = 1 To m_iRowCount
            GridFiles.Rows(iRowIndex - 1).Cells(0).Value = iRowIndex
        Next

        m_flgPlaying = False
        lblPercent.Text = "0%"
        TBarDuration.Value = 0


    End Sub

    ''' <summary>
    ''' Sums the existing cell 2 strings without re-reading the files. For example, "1:05" and
    ''' "0:40" give 65 + 40 = 105 s, shown as "1:45"; seconds are not zero-padded.
    ''' </summary>
    Private Sub SimplifiedTotalDuration()
        Dim iMinutes As Integer
        Dim iSeconds As Integer
        Dim iDurationSeconds As Integer
        Dim intIndex As Integer

        Dim sDuration As String

        m_iTotalDuration = 0
        Dim vSp() As String

        For intIndex = 0 To m_iRowCount - 1
            sDuration = GridFiles.Rows(intIndex).Cells(2).Value
            If sDuration <> "" Then
                vSp = Split(sDuration, ":")
                ' With Option Strict Off the split parts convert to numbers implicitly, so "1" and
                ' "05" become 60 + 5.
                iDurationSeconds = vSp(0) * 60 + vSp(1)
                m_iTotalDuration = m_iTotalDuration + iDurationSeconds
            End If

        Next

        If m_iTotalDuration = 0 Then
            lblTotalDuration.Text = ""
        Else
            iMinutes = CInt(m_iTotalDuration \ 60)
            iSeconds = CInt(m_iTotalDuration - iMinutes * 60)
            lblTotalDuration.Text = iMinutes & ":" & iSeconds
        End If

    End Sub

    ''' <summary>
    ''' Unlike SimplifiedTotalDuration, this re-checks every file with IsAudioFileOK and rewrites
    ''' cell 2 before summing. An empty grid shows "0:0" and disables Record.
    ''' </summary>
    Private Sub CalcTotalDuration()
        Dim iMinutes As Integer
        Dim iSeconds As Integer
        Dim iDurationSeconds As Integer
        Dim intIndex As Integer

        Dim sDuration As String
        Dim vSp() As String

        If m_iRowCount = 0 Then 'For Clear All
            lblDuration.Text = "0:0"
            lblTotalDuration.Text = "0:0"
            cmdRecord.Enabled = False
            Exit Sub
        End If

        m_iTotalDuration = 0
        For intIndex = 0 To m_iRowCount - 1

            sDuration = IsAudioFileOK(GridFiles.Rows(intIndex).Cells(1).Value)
            GridFiles.Rows(intIndex).Cells(2).Value = sDuration

            If sDuration <> "" Then
                vSp = Split(sDuration, ":")
                iDurationSeconds = vSp(0) * 60 + vSp(1)
                m_iTotalDuration = m_iTotalDuration + iDurationSeconds
            End If

        Next

        If m_iTotalDuration > 0 Then
            iMinutes = CInt(m_iTotalDuration \ 60)
            iSeconds = CInt(m_iTotalDuration - iMinutes * 60)
            lblTotalDuration.Text = iMinutes & ":" & iSeconds
        Else
            lblTotalDuration.Text = ""
        End If

    End Sub

End Class
