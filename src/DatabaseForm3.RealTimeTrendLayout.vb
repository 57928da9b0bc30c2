' Builds the real-time trend screen of DatabaseForm3: eight identical pen group boxes in a
' two-column, four-row grid, each holding a panel of captioned labels, a thin vertical divider,
' four small buttons, a chart and a column of ten indicator lights, plus a column of master
' controls on the right. SetRTTrendLayout sets positions and captions every time it runs, but when
' m_isFromResize is True it skips the tooltips, the database load, and the per-pen reset of
' buffers, charts and lights. On a full run it calls SetRealPens first, so pen names, limits and
' the high/low buffers are filled before each chart is zeroed and repainted. The alarm sound file
' name is taken from Alarm.txt beside the executable, and that file is created with a default path
' when it is missing.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class DatabaseForm3
	Inherits System.Windows.Forms.Form

    Private Sub SetRTTrendLayout()
        Dim iDataIndex, iTop As Integer
        ' iHeight is used as the x coordinate of the indicator lights, not a height. iStart is the
        ' top of the lowest light; with an 8 px step, light 0 sits at y 80 and light 9 at y 80 -
        ' 72 = 8, and each 7 px light leaves a 1 px gap.
        Dim iHeight As Integer = 103
        Dim iStart As Integer = 80
        Dim i As Integer
        Dim j As Integer

        ' Group boxes are 440 x 141 at x 4 and x 450, leaving a 6 px gap between columns. Rows
        ' start at y 12, 157, 304 and 451.
        PenGroupBox1.SetBounds(4, 12, 440, 141)
        PenGroupBox1.Font = g_fFontA8
        PenGroupBox1.Text = " " & LoadLangString("0270") & " 1 "

        ' Panel and divider coordinates are relative to their group box, so the same values are
        ' used for all eight pens.
        Panel1.SetBounds(5, 16, 141, 115)

        VerticalPen1.SetBounds(117, 2, 1, 87)
        VerticalPen1.BackColor = Color.White

        ' The caption labels are stacked 15 px apart from y 8 to y 68. Each one lines up with a
        ' value label placed at x 57 in the per-pen loop at the end of this method.
        SetPosII(lblDataL1, -2, 8, 62, 15, 8)
        lblDataL1.Text = LoadLangString("0274")
        SetPosII(lblMaxL1, -2, 23, 62, 15, 8)
        lblMaxL1.Text = LoadLangString("0275")
        SetPosII(lblValL1, -2, 38, 62, 15, 8)
        lblValL1.Text = LoadLangString("0276")
        SetPosII(lblHighL1, -2, 53, 62, 15, 8)
        lblHighL1.Text = LoadLangString("0277")
        SetPosII(LowLeftLabel1, -2, 68, 62, 15, 8)
        LowLeftLabel1.Text = LoadLangString("0278")

        ' This label sits beside lblPercentLeft, which the final loop places at x 95 on the same
        ' row (y 92).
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


        PenGroupBox3.SetBounds(4, 157, 440, 141)
        PenGroupBox3.Font = g_fFontA8
        PenGroupBox3.Text = " " & LoadLangString("0270") & " 3 "


        Panel3.SetBounds(5, 16, 141, 115)

        VerticalPen3.SetBounds(117, 2, 1, 87)
        VerticalPen3.BackColor = Color.White

        SetPosII(lblDataL3, -2, 8, 62, 15, 8)
        lblDataL3.Text = LoadLangString("0274")
        SetPosII(lblMaxL3, -2, 23, 62, 15, 8)
        lblMaxL3.Text = LoadLangString("0275")
        SetPosII(lblValL3, -2, 38, 62, 15, 8)
        lblValL3.Text = LoadLangString("0276")
        SetPosII(lblHighL3, -2, 53, 62, 15, 8)
        lblHighL3.Text = LoadLangString("0277")
        SetPosII(LowLeftLabel3, -2, 68, 62, 15, 8)
        LowLeftLabel3.Text = LoadLangString("0278")

        SetPosII(lblPercentR3, 120, 92, 15, 15, 8)

        PenGroup4.SetBounds(450, 157, 440, 141)
        PenGroup4.Font = g_fFontA8
        PenGroup4.Text = " " & LoadLangString("0270") & " 4 "

        Panel4.SetBounds(5, 16, 141, 115)

        VerticalPenPanel4.SetBounds(117, 2, 1, 87)
        VerticalPenPanel4.BackColor = Color.White

        SetPosII(lblDataL4, -2, 8, 62, 15, 8)
        lblDataL4.Text = LoadLangString("0274")
        SetPosII(lblMaxL4, -2, 23, 62, 15, 8)
        lblMaxL4.Text = LoadLangString("0275")
        SetPosII(lblValL4, -2, 38, 62, 15, 8)
        lblValL4.Text = LoadLangString("0276")
        SetPosII(lblHighL4, -2, 53, 62, 15, 8)
        lblHighL4.Text = LoadLangString("0277")
        SetPosII(LeftLowLabel4, -2, 68, 62, 15, 8)
        LeftLowLabel4.Text = LoadLangString("0278")

        SetPosII(lblPercentR4, 120, 92, 15, 15, 8)


        grpPen5.SetBounds(4, 304, 440, 141)
        grpPen5.Font = g_fFontA8
        grpPen5.Text = " " & LoadLangString("0270") & " 5 "

        Panel5.SetBounds(5, 16, 141, 115)

        VerticalPen5.SetBounds(117, 2, 1, 87)
        VerticalPen5.BackColor = Color.White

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


        PenGroup6.SetBounds(450, 304, 440, 141)
        PenGroup6.Font = g_fFontA8
        PenGroup6.Text = " " & LoadLangString("0270") & " 6 "

        Panel6.SetBounds(5, 16, 141, 115)

        VerticalPenPanel6.SetBounds(117, 2, 1, 87)
        VerticalPenPanel6.BackColor = Color.White

        SetPosII(lblDataL6, -2, 8, 62, 15, 8)
        lblDataL6.Text = LoadLangString("0274")
        SetPosII(lblMaxL6, -2, 23, 62, 15, 8)
        lblMaxL6.Text = LoadLangString("0275")
        SetPosII(lblValL6, -2, 38, 62, 15, 8)
        lblValL6.Text = LoadLangString("0276")
        SetPosII(lblHighL6, -2, 53, 62, 15, 8)
        lblHighL6.Text = LoadLangString("0277")
        SetPosII(LeftLowLabel6, -2, 68, 62, 15, 8)
        LeftLowLabel6.Text = LoadLangString("0278")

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

        VerticalPenPanel8.SetBounds(117, 2, 1, 87)
        VerticalPenPanel8.BackColor = Color.White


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

        ' Tooltips do not depend on the window size, so they are set only on a full layout.
        If m_isFromResize = False Then
            ' The word order depends on the language. English gives the phrase followed by the pen
            ' number; other languages put the pen caption and number before the phrase.
            If frmMainMDI.f_sLanguage = "Eng" Then
                For i = 1 To 8
                    ToolTip1.SetToolTip(cmdSwitch(i), LoadLangString("0281") & " " & CStr(i))
                    ToolTip1.SetToolTip(cmdPen(i), LoadLangString("0282") & " " & CStr(i))
                    ToolTip1.SetToolTip(cmdAlarm(i), LoadLangString("0283") & " " & CStr(i))
                    ToolTip1.SetToolTip(cmdTagInfo(i), LoadLangString("0284") & " " & CStr(i))
                Next
            Else
                For i = 1 To 8
                    ToolTip1.SetToolTip(cmdSwitch(i), LoadLangString("0270") & " " & CStr(i) & " " & LoadLangString("0281"))
                    ToolTip1.SetToolTip(cmdPen(i), LoadLangString("0270") & " " & CStr(i) & " " & LoadLangString("0282"))
                    ToolTip1.SetToolTip(cmdAlarm(i), LoadLangString("0270") & " " & CStr(i) & " " & LoadLangString("0283"))
                    ToolTip1.SetToolTip(cmdTagInfo(i), LoadLangString("0270") & " " & CStr(i) & " " & LoadLangString("0284"))
                Next

            End If

        End If
        ' The master controls sit at x 900, just right of the second column of group boxes, which
        ' ends at 450 + 440 = 890.
        cmdMainSwitch.SetBounds(900, 32, 33, 33)
        SetPos(Label3, 897, 67, 9)
        Label3.Text = LoadLangString("0103")
        SetPos(lblRTStatus, 897, 86, 9)
        lblRTStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0271")

        cmdAudioFile.SetBounds(900, 122, 33, 33)
        SetPos(Label4, 897, 157, 9)
        Label4.Text = LoadLangString("0273")

        cmdMainAlarm.SetBounds(900, 196, 33, 33)
        SetPos(Label5, 897, 232, 9)
        Label5.Text = LoadLangString("0104")
        SetPos(lblRTStatusII, 897, 251, 9)
        lblRTStatusII.Text = LoadLangString("0153") & " : " & LoadLangString("0271")

        If m_isFromResize = False Then
            ' SetRealPens reads the database, so a resize only repositions controls and keeps the
            ' loaded pen data.
            SetRealPens()
        End If

        ' bWriteAll is set only when Alarm.txt could be read, which means the file exists.
        ' bReadAll is set when that read returned text, or when the file could not be created and
        ' the default sound path is used instead.
        Dim sAlarm As String = ""
        Dim bWriteAll As Boolean = False
        Dim bReadAll As Boolean = False
        Try
            ' ReadAllText throws when Alarm.txt is missing, so bWriteAll stays False in that case.
            sAlarm = My.Computer.FileSystem.ReadAllText(Application.StartupPath + "\Alarm.txt", System.Text.Encoding.Default)
            bWriteAll = True
            If sAlarm <> "" Then
                bReadAll = True
            End If
        Catch ex As Exception
            sAlarm = sAlarm
        End Try

        ' When Alarm.txt could not be read, it is created and the default path is written into it.
        ' If that also fails, the default path is kept in memory only, and bReadAll stops any
        ' further read of the file.
        If bWriteAll = False Then
            Try
                Dim fsFileData As System.IO.FileStream
                fsFileData = System.IO.File.Create(Application.StartupPath + "\Alarm.txt")
                fsFileData.Close()
                My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\Alarm.txt", Application.StartupPath + "\Alarm.wav", False, System.Text.Encoding.Default)

            Catch ex As Exception
                sAlarm = Application.StartupPath + "\Alarm.wav"
                bReadAll = True
            End Try
        End If

        ' This is reached when the file existed but was empty, or was just created. The file is
        ' read again and trimmed, and blank content is replaced on disk and in memory by the
        ' default path.
        If bReadAll = False Then
            sAlarm = My.Computer.FileSystem.ReadAllText(Application.StartupPath + "\Alarm.txt", System.Text.Encoding.Default)
            sAlarm = Trim(sAlarm)
            If sAlarm = "" Then
                My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\Alarm.txt", Application.StartupPath + "\Alarm.wav", False, System.Text.Encoding.Default)
                sAlarm = Application.StartupPath + "\Alarm.wav"
            End If
        End If

        Dim aryWavePath() As String
        ' Only the last segment of the path is kept. For example, "C:\App\Alarm.wav" splits into
        ' "C:", "App" and "Alarm.wav", giving "Alarm.wav". A value with no backslash is kept
        ' whole.
        aryWavePath = Split(sAlarm, "\")
        m_sAudioFile = aryWavePath(UBound(aryWavePath))

        OpenAudioFile.FileName = m_sAudioFile
        ' The open dialog starts in the application folder with the current sound file
        ' preselected.
        OpenAudioFile.InitialDirectory = Application.StartupPath

        ' Everything below resets pen data and is done only on a full layout.
        If m_isFromResize = True Then Exit Sub

        ' The control arrays are indexed 1 to 8, one entry per pen group.
        For iDataIndex = 1 To 8
            lblDataRight(iDataIndex).SetBounds(57, 8, 42, 15)
            lblDataRight(iDataIndex).Font = g_fFontC8

            SetPosII(lblMaxRight(iDataIndex), 57, 23, 42, 15, 8)
            SetPosII(lblValRight(iDataIndex), 57, 38, 42, 15, 8)
            lblValRight(iDataIndex).Text = CStr(0)

            SetPosII(lblHighRight(iDataIndex), 57, 53, 42, 15, 8)
            SetPosII(lblLowRight(iDataIndex), 57, 68, 42, 15, 8)
            SetPosII(lblPercentLeft(iDataIndex), 95, 92, 28, 15, 8)

            cmdSwitch(iDataIndex).SetBounds(10, 89, 20, 20)
            cmdPen(iDataIndex).SetBounds(30, 89, 20, 20)
            cmdAlarm(iDataIndex).SetBounds(50, 89, 20, 20)
            cmdTagInfo(iDataIndex).SetBounds(70, 89, 20, 20)

            ' The chart starts just right of the panel: the panel at x 5 with width 141 ends at
            ' 146, the chart begins at 151, and its width of 282 ends at 433, inside the 440 px
            ' group box.
            AxChartPens(iDataIndex).Location = New System.Drawing.Point(151, 15)
            AxChartPens(iDataIndex).Height = 115
            AxChartPens(iDataIndex).Width = 282

            ' The trend buffer is cleared before painting, so each chart starts from a flat zero
            ' line.
            For i = 0 To m_iRealTimeTrendLength - 1
                m_arrRealTimeValue(iDataIndex)(i) = 0
            Next i
            PaintRealTimeTrends(iDataIndex)
            ' The ten lights are stacked from the bottom up at x 103. Each starts light gray,
            ' which is the unlit state at layout time.
            For j = 0 To 9
                iTop = iStart - j * 8
                arrLight(iDataIndex)(j).SetBounds(iHeight, iTop, 29, 7)
                arrLight(iDataIndex)(j).BackColor = Color.FromArgb(230, 230, 230)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Reads one TrendRealTime row per pen for the current m_sSNum, in Pen order. Each row supplies
    ''' the pen name and index, the right-hand labels, and the high/low buffers used by the trend
    ''' charts.
    ''' </summary>
    Private Sub SetRealPens()
        Dim iCnt As Integer
        Dim cmdT As OleDbCommand
        Dim rdT As OleDbDataReader
        Dim sSql As String
        Dim i As Integer
        iCnt = 0
        ' OleDb binds parameters by position, so the "?" name passed below serves only as a
        ' placeholder.
        sSql = "Select * From TrendRealTime Where SNum=? Order By Pen"
        cmdT = New OleDbCommand(sSql, g_cnControl)
        ' Appending "" turns a Nothing m_sSNum into an empty string before it is bound.
        cmdT.Parameters.AddWithValue("?", m_sSNum & "")
        rdT = cmdT.ExecuteReader
        Try
        While rdT.Read
            ' iCnt is the 1-based row number. m_sPenName and m_iPenIndex are indexed iCnt - 1 from
            ' 0, while the label arrays and high/low buffers use iCnt from 1.
            iCnt = iCnt + 1
            ' "None" marks an unassigned pen, which gets index -1.
            If rdT("sData").ToString = "None" Then
                m_sPenName(iCnt - 1) = "None"
                m_iPenIndex(iCnt - 1) = -1
            Else
                ' A "RAM" prefix is three characters; any other source has a two-character prefix.
                ' For example, "RAM12" gives name "RAM" and index 12, and "XY7" gives "XY" and 7.
                ' The remainder is turned into an integer by implicit conversion under Option
                ' Strict Off.
                If Mid(rdT("sData").ToString, 1, 3) = "RAM" Then
                    m_sPenName(iCnt - 1) = Strings.Left(rdT("sData").ToString, 3)
                    m_iPenIndex(iCnt - 1) = Strings.Right(rdT("sData").ToString, Len(rdT("sData").ToString) - 3)
                Else
                    m_sPenName(iCnt - 1) = Strings.Left(rdT("sData").ToString, 2)
                    m_iPenIndex(iCnt - 1) = Strings.Right(rdT("sData").ToString, Len(rdT("sData").ToString) - 2)
                End If
            End If
            ' The label shows the raw sData text, not the split name and index.
            lblDataRight(iCnt).Text = rdT("sData").ToString
            lblMaxRight(iCnt).Text = rdT("iMax").ToString
            lblHighRight(iCnt).Text = rdT("iHigh").ToString
            lblLowRight(iCnt).Text = rdT("iLow").ToString

            ' Every slot of the high and low buffers gets the same limit, so the limit lines drawn
            ' from them are flat. The text is converted implicitly to the buffer element type.
            For i = 0 To m_iRealTimeTrendLength - 1
                m_arrHighValue(iCnt)(i) = rdT("iHigh").ToString
                m_arrLowValue(iCnt)(i) = rdT("iLow").ToString
            Next i
        End While
        Finally
            ' The Finally block closes the reader and disposes the command even when a row fails
            ' to convert partway through the loop.
            rdT.Close()
            cmdT.Dispose()
        End Try
    End Sub
End Class
