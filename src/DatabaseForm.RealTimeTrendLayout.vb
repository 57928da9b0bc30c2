' Lays out the form's real-time trend view: eight pen group boxes in a two-column grid, the power,
' audio and alarm-reset controls on the right, and each pen's labels, buttons, chart and light
' bar. SetRTTrendLayout runs in full or, when m_isFromResize is set, skips the tooltips, the pen
' loading and the per-pen setup, so a resize only moves the fixed controls and re-reads the alarm
' sound path. A full run calls SetRealPens first, which fills pen names, pen indices, limit labels
' and the high/low history arrays from TrendRealTime rows for m_sSNum. The per-pen loop then
' clears the value history and repaints each trend, leaving the texts SetRealPens wrote in place.
' The alarm sound name comes from Alarm.txt in the startup folder, which is created with a default
' path when it cannot be read.
Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    Private Sub SetRTTrendLayout()

        Dim i As Integer
        ' Left is the x of the light-bar column and MaxTop the top of its lowest segment; the loop
        ' at the end stacks ten 7-pixel segments upward in 8-pixel steps, so segment 0 sits at 80
        ' and segment 9 at 80 - 9*8 = 8, one pixel apart.
        Dim Left As Integer = 103
        Dim Top As Integer
        Dim MaxTop As Integer = 80
        Dim k As Integer
        Dim j As Integer

        ' The group boxes form a 2 x 4 grid: x is 4 or 450 and y steps by 145 (141 high plus a
        ' 4-pixel gap) through 12, 157, 304 and 451.
        grpPen1.SetBounds(4, 12, 440, 141)
        grpPen1.Font = g_fFontA8
        grpPen1.Text = " " & LoadLangString("0270") & " 1 "

        ' Every pen reuses the same inner coordinates for its panel, divider line and labels, so a
        ' change here must be repeated in all eight blocks below.
        Panel1.SetBounds(5, 16, 141, 115)
        PenV1.SetBounds(117, 2, 1, 87)
        PenV1.BackColor = Color.White

        ' Caption rows sit at y 8, 23, 38, 53 and 68, 15 pixels apart, matching the value labels
        ' placed at x 57 in the per-pen loop.
        SetPosII(lblDataL1, -2, 8, 62, 15, 8)
        lblDataL1.Text = LoadLangString("0274")
        SetPosII(lblMaxL1, -2, 23, 62, 15, 8)
        lblMaxL1.Text = LoadLangString("0275")
        SetPosII(lblValL1, -2, 38, 62, 15, 8)
        lblValL1.Text = LoadLangString("0276")
        SetPosII(lblHighL1, -2, 53, 62, 15, 8)
        lblHighL1.Text = LoadLangString("0277")
        SetPosII(lblLowL1, -2, 68, 62, 15, 8)
        lblLowL1.Text = LoadLangString("0278")
        SetPosII(lblPercentR1, 120, 92, 15, 15, 8)

        grpPen2.SetBounds(450, 12, 440, 141)
        grpPen2.Font = g_fFontA8
        grpPen2.Text = " " & LoadLangString("0270") & " 2 "

        Panel2.SetBounds(5, 16, 141, 115)
        PenV2.SetBounds(117, 2, 1, 87)
        PenV2.BackColor = Color.White

        SetPosII(lblDataL2, -2, 8, 62, 15, 8)
        lblDataL2.Text = LoadLangString("0274")
        SetPosII(lblMaxL2, -2, 23, 62, 15, 8)
        lblMaxL2.Text = LoadLangString("0275")
        SetPosII(lblValL2, -2, 38, 62, 15, 8)
        lblValL2.Text = LoadLangString("0276")
        SetPosII(lblHighL2, -2, 53, 62, 15, 8)
        lblHighL2.Text = LoadLangString("0277")
        SetPosII(lblLowL2, -2, 68, 62, 15, 8)
        lblLowL2.Text = LoadLangString("0278")
        SetPosII(lblPercentR2, 120, 92, 15, 15, 8)

        grpPen3.SetBounds(4, 157, 440, 141)
        grpPen3.Font = g_fFontA8
        grpPen3.Text = " " & LoadLangString("0270") & " 3 "

        Panel3.SetBounds(5, 16, 141, 115)
        PenV3.SetBounds(117, 2, 1, 87)
        PenV3.BackColor = Color.White

        SetPosII(lblDataL3, -2, 8, 62, 15, 8)
        lblDataL3.Text = LoadLangString("0274")
        SetPosII(lblMaxL3, -2, 23, 62, 15, 8)
        lblMaxL3.Text = LoadLangString("0275")
        SetPosII(lblValL3, -2, 38, 62, 15, 8)
        lblValL3.Text = LoadLangString("0276")
        SetPosII(lblHighL3, -2, 53, 62, 15, 8)
        lblHighL3.Text = LoadLangString("0277")
        SetPosII(lblLowL3, -2, 68, 62, 15, 8)
        lblLowL3.Text = LoadLangString("0278")
        SetPosII(lblPercentR3, 120, 92, 15, 15, 8)

        grpPen4.SetBounds(450, 157, 440, 141)
        grpPen4.Font = g_fFontA8
        grpPen4.Text = " " & LoadLangString("0270") & " 4 "

        Panel4.SetBounds(5, 16, 141, 115)
        PenV4.SetBounds(117, 2, 1, 87)
        PenV4.BackColor = Color.White

        SetPosII(lblDataL4, -2, 8, 62, 15, 8)
        lblDataL4.Text = LoadLangString("0274")
        SetPosII(lblMaxL4, -2, 23, 62, 15, 8)
        lblMaxL4.Text = LoadLangString("0275")
        SetPosII(lblValL4, -2, 38, 62, 15, 8)
        lblValL4.Text = LoadLangString("0276")
        SetPosII(lblHighL4, -2, 53, 62, 15, 8)
        lblHighL4.Text = LoadLangString("0277")
        SetPosII(lblLowL4, -2, 68, 62, 15, 8)
        lblLowL4.Text = LoadLangString("0278")
        SetPosII(lblPercentR4, 120, 92, 15, 15, 8)

        grpPen5.SetBounds(4, 304, 440, 141)
        grpPen5.Font = g_fFontA8
        grpPen5.Text = " " & LoadLangString("0270") & " 5 "

        Panel5.SetBounds(5, 16, 141, 115)
        PenV5.SetBounds(117, 2, 1, 87)
        PenV5.BackColor = Color.White

        SetPosII(lblDataL5, -2, 8, 62, 15, 8)
        lblDataL5.Text = LoadLangString("0274")
        SetPosII(lblMaxL5, -2, 23, 62, 15, 8)
        lblMaxL5.Text = LoadLangString("0275")
        SetPosII(lblValL5, -2, 38, 62, 15, 8)
        lblValL5.Text = LoadLangString("0276")
        SetPosII(lblHighL5, -2, 53, 62, 15, 8)
        lblHighL5.Text = LoadLangString("0277")
        SetPosII(lblLowL5, -2, 68, 62, 15, 8)
        lblLowL5.Text = LoadLangString("0278")
        SetPosII(lblPercentR5, 120, 92, 15, 15, 8)

        grpPen6.SetBounds(450, 304, 440, 141)
        grpPen6.Font = g_fFontA8
        grpPen6.Text = " " & LoadLangString("0270") & " 6 "

        Panel6.SetBounds(5, 16, 141, 115)
        PenV6.SetBounds(117, 2, 1, 87)
        PenV6.BackColor = Color.White

        SetPosII(lblDataL6, -2, 8, 62, 15, 8)
        lblDataL6.Text = LoadLangString("0274")
        SetPosII(lblMaxL6, -2, 23, 62, 15, 8)
        lblMaxL6.Text = LoadLangString("0275")
        SetPosII(lblValL6, -2, 38, 62, 15, 8)
        lblValL6.Text = LoadLangString("0276")
        SetPosII(lblHighL6, -2, 53, 62, 15, 8)
        lblHighL6.Text = LoadLangString("0277")
        SetPosII(lblLowL6, -2, 68, 62, 15, 8)
        lblLowL6.Text = LoadLangString("0278")
        SetPosII(lblPercentR6, 120, 92, 15, 15, 8)

        grpPen7.SetBounds(4, 451, 440, 141)
        grpPen7.Font = g_fFontA8
        grpPen7.Text = " " & LoadLangString("0270") & " 7 "

        Panel7.SetBounds(5, 16, 141, 115)
        PenV7.SetBounds(117, 2, 1, 87)
        PenV7.BackColor = Color.White

        SetPosII(lblDataL7, -2, 8, 62, 15, 8)
        lblDataL7.Text = LoadLangString("0274")
        SetPosII(lblMaxL7, -2, 23, 62, 15, 8)
        lblMaxL7.Text = LoadLangString("0275")
        SetPosII(lblValL7, -2, 38, 62, 15, 8)
        lblValL7.Text = LoadLangString("0276")
        SetPosII(lblHighL7, -2, 53, 62, 15, 8)
        lblHighL7.Text = LoadLangString("0277")
        SetPosII(lblLowL7, -2, 68, 62, 15, 8)
        lblLowL7.Text = LoadLangString("0278")
        SetPosII(lblPercentR7, 120, 92, 15, 15, 8)

        grpPen8.SetBounds(450, 451, 440, 141)
        grpPen8.Font = g_fFontA8
        grpPen8.Text = " " & LoadLangString("0270") & " 8 "

        Panel8.SetBounds(5, 16, 141, 115)
        PenV8.SetBounds(117, 2, 1, 87)
        PenV8.BackColor = Color.White

        SetPosII(lblDataL8, -2, 8, 62, 15, 8)
        lblDataL8.Text = LoadLangString("0274")
        SetPosII(lblMaxL8, -2, 23, 62, 15, 8)
        lblMaxL8.Text = LoadLangString("0275")
        SetPosII(lblValL8, -2, 38, 62, 15, 8)
        lblValL8.Text = LoadLangString("0276")
        SetPosII(lblHighL8, -2, 53, 62, 15, 8)
        lblHighL8.Text = LoadLangString("0277")
        SetPosII(lblLowL8, -2, 68, 62, 15, 8)
        lblLowL8.Text = LoadLangString("0278")
        SetPosII(lblPercentR8, 120, 92, 15, 15, 8)

        ' Tooltips are set only on a full layout. English puts the pen number after the text (i =
        ' 3 gives "<0281 text> 3"); other languages build "<0270 text> 3 <0281 text>".
        If Not m_isFromResize Then
            If frmMainMDI.f_sLanguage = "Eng" Then
                For i = 1 To 8

                    ToolTip1.SetToolTip(cmdSwitch(i), LoadLangString("0281") & " " & i)
                    ToolTip1.SetToolTip(cmdPen(i), LoadLangString("0282") & " " & i)
                    ToolTip1.SetToolTip(cmdAlarm(i), LoadLangString("0283") & " " & i)
                    ToolTip1.SetToolTip(cmdTagInfo(i), LoadLangString("0284") & " " & i)

                Next i
            Else
                For i = 1 To 8
                    ToolTip1.SetToolTip(cmdSwitch(i), LoadLangString("0270") & " " & i & " " & LoadLangString("0281"))
                    ToolTip1.SetToolTip(cmdPen(i), LoadLangString("0270") & " " & i & " " & LoadLangString("0282"))
                    ToolTip1.SetToolTip(cmdAlarm(i), LoadLangString("0270") & " " & i & " " & LoadLangString("0283"))
                    ToolTip1.SetToolTip(cmdTagInfo(i), LoadLangString("0270") & " " & i & " " & LoadLangString("0284"))
                Next i
            End If
        End If

        ''''Main ON/OFF power Switch''''
        cmdMainSwitch.SetBounds(900, 32, 33, 33)
        ' The three right-hand controls share column x 897–900, and each has a caption and, for
        ' power and alarm reset, a status line beneath it.
        SetPos(Label3, 897, 67, 9)
        Label3.Text = LoadLangString("0103")
        SetPos(lblRTStatus, 897, 86, 9)
        lblRTStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0271")

        ''''AudioFile Button''''
        cmdAudioFile.SetBounds(900, 122, 33, 33)
        SetPos(Label4, 897, 157, 9)
        Label4.Text = LoadLangString("0273")

        ''''Alarm Reset''''
        cmdMainAlarm.SetBounds(900, 196, 33, 33)
        SetPos(Label5, 897, 232, 9)
        Label5.Text = LoadLangString("0104")
        SetPos(lblRTStatusII, 897, 251, 9)
        lblRTStatusII.Text = LoadLangString("0153") & " : " & LoadLangString("0271")

        'Set the real pen names if the database has them
        If Not m_isFromResize Then
            ' SetRealPens must run before the per-pen loop: the loop sets only bounds and the
            ' value label, so the data, max, high and low texts it wrote stay visible.
            SetRealPens()
        End If

        Dim sAudioPath As String = ""
        Dim flgAlarmTxtRead As Boolean = False
        Dim txtExist As Boolean = False

        'Deklarasi String pada Alarm.Txt
        Try
            ' ReadAllText throws when the file cannot be read, which leaves flgAlarmTxtRead False;
            ' a file that reads but is empty leaves txtExist False.
            sAudioPath = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\Alarm.txt", System.Text.Encoding.Default)
            flgAlarmTxtRead = True
            If Not sAudioPath = "" Then
                txtExist = True
            End If
        Catch ex As Exception
            sAudioPath = sAudioPath
        End Try

        ' flgAlarmTxtRead stays False only when the read above threw, for example because Alarm.txt does
        ' not exist. The file is then created and given the default sound path.
        If flgAlarmTxtRead = False Then
            ' The file is created and given the default path. If creation or writing fails, the
            ' default path is used in memory only and txtExist is set so the re-read below is
            ' skipped.
            Try
                Dim configFile As System.IO.FileStream
                configFile = System.IO.File.Create(Application.StartupPath & "\Alarm.txt")
                configFile.Close()

                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\Alarm.txt", Application.StartupPath & "\Alarm.wav", False, System.Text.Encoding.Default)
            Catch ex As Exception
                sAudioPath = Application.StartupPath & "\Alarm.wav"
                txtExist = True
            End Try
        End If

        ' This is reached for an empty or blank file, or a missing one that could be created. Trimming happens only on this path,
        ' so a non-empty file is used exactly as read.
        If txtExist = False Then
            ' On this path the file is read again, trimmed, and rewritten with the default when it
            ' holds only whitespace.
            sAudioPath = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\Alarm.txt", System.Text.Encoding.Default)
            sAudioPath = Trim(sAudioPath)
            If sAudioPath = "" Then
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\Alarm.txt", Application.StartupPath & "\Alarm.wav", False, System.Text.Encoding.Default)
                sAudioPath = Application.StartupPath & "\Alarm.wav"
            End If
        End If

        ' Only the last backslash-separated part is kept, so "C:\App\Alarm.wav" gives "Alarm.wav"
        ' and a path with no backslash is used whole; the dialog then opens in the startup folder.
        Dim arrAudiofile() As String
        arrAudiofile = Split(sAudioPath, "\")
        m_sAudioFile = arrAudiofile(UBound(arrAudiofile))
        OpenAudioFile.FileName = m_sAudioFile
        OpenAudioFile.InitialDirectory = Application.StartupPath

        ' A resize stops here, so existing pen state, chart data and light colours are left
        ' untouched.
        If m_isFromResize Then
            Exit Sub
        End If

        ' The per-pen control arrays are indexed 1 to 8, unlike m_sPenName and m_iPenIndex, which
        ' SetRealPens fills from 0.
        For k = 1 To 8

            lblDataRight(k).SetBounds(57, 8, 42, 15)
            lblDataRight(k).Font = g_fFontC8

            SetPosII(lblMaxRight(k), 57, 23, 42, 15, 8)
            SetPosII(lblValRight(k), 57, 38, 42, 15, 8)
            ' The integer 0 is converted to the text "0".
            lblValRight(k).Text = 0
            SetPosII(lblHighRight(k), 57, 53, 42, 15, 8)
            SetPosII(lblLowRight(k), 57, 68, 42, 15, 8)

            SetPosII(lblPercentLeft(k), 95, 92, 28, 15, 8)

            cmdSwitch(k).SetBounds(10, 89, 20, 20)
            cmdPen(k).SetBounds(30, 89, 20, 20)
            cmdAlarm(k).SetBounds(50, 89, 20, 20)
            cmdTagInfo(k).SetBounds(70, 89, 20, 20)

            AxChartPens(k).Location = New Point(151, 15)
            AxChartPens(k).Height = 115
            AxChartPens(k).Width = 282
            ' The value history is zeroed before PaintRealTimeTrends so each chart starts from an
            ' empty trace over m_iRealTimeTrendLength points.
            For j = 0 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(k)(j) = 0
            Next j

            PaintRealTimeTrends(k)

            ' Each light-bar segment starts in the same light grey.
            For i = 0 To 9
                Top = MaxTop - i * 8
                arrLight(k)(i).SetBounds(Left, Top, 29, 7)
                arrLight(k)(i).BackColor = Color.FromArgb(230, 230, 230)
            Next i

        Next k

    End Sub


    ''' <summary>
    ''' Reads the TrendRealTime rows for this form's m_sSNum in Pen order, and the nth row fills pen
    ''' slot n. Pen slots without a row keep their previous names, labels and limits.
    ''' </summary>
    Private Sub SetRealPens()

        Dim i As Integer = 0
        Dim j As Integer
        Dim cmdData As OleDb.OleDbCommand
        Dim rstData As OleDb.OleDbDataReader

        Dim strSQL As String = "Select * From TrendRealTime Where SNum=? Order By Pen"
        cmdData = New OleDb.OleDbCommand(strSQL, g_cnControl)
        ' OleDb binds "?" placeholders by position, so the parameter name is not used for
        ' matching; concatenating with "" turns a Nothing m_sSNum into an empty string.
        cmdData.Parameters.AddWithValue("@SNum", "" & m_sSNum)
        rstData = cmdData.ExecuteReader
        Try

        Do While rstData.Read
            i = i + 1


            ' "None" marks an unassigned pen, and its index is set to -1.
            If rstData("sData").ToString = "None" Then
                m_sPenName(i - 1) = "None"
                m_iPenIndex(i - 1) = -1
            Else
                ' Other values are split after the second character: "XY15" gives name "XY" and
                ' index 15. A value shorter than two characters makes Right throw, and a
                ' non-numeric remainder fails the conversion to Integer.
                m_sPenName(i - 1) = Microsoft.VisualBasic.Left(rstData("sData").ToString, 2)
                m_iPenIndex(i - 1) = Microsoft.VisualBasic.Right(rstData("sData").ToString, Len(rstData("sData").ToString) - 2)
            End If

            lblDataRight(i).Text = rstData("sData").ToString
            lblMaxRight(i).Text = rstData("iMax").ToString
            lblHighRight(i).Text = rstData("iHigh").ToString
            lblLowRight(i).Text = rstData("iLow").ToString

            For j = 0 To m_iRealTimeTrendLength - 1
                ' Each history slot gets the same limit, converted from text, across the whole
                ' trend length.
                m_arrHighValue(i)(j) = rstData("iHigh").ToString
                m_arrLowValue(i)(j) = rstData("iLow").ToString
            Next j

        Loop

        Finally
            ' The reader is closed and the command disposed even when a conversion in the loop
            ' throws.
            rstData.Close()
            cmdData.Dispose()
        End Try

    End Sub

End Class
