' Positions the controls of the eight-pen real-time trend screen and sets up its master controls
' and alarm sound file. SetRTTrendLayout runs on every layout pass, but m_isFromResize makes a
' resize pass only move and relabel controls, skipping tooltips, the database read, buffer resets
' and painting. SetRealPens is called before the per-pen loop, so pen names, limit labels and the
' high and low arrays are already filled when each pen's buffer is cleared and PaintRealTimeTrends
' is called. The sound file name is taken from Alarm.txt beside the executable, which is created
' with a default path when it cannot be read.
Imports System.Data.OleDb
Imports System.Convert
Imports System.Math
Imports System.IO

Imports System.Text


Imports System.Drawing.Printing


Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form


    '-------------------------------------------------------------------------------------------
    '   Function to set layout of Trend screen Real-Time Mode.
    '
    '-------------------------------------------------------------------------------------------
    Private Sub SetRTTrendLayout()

        ' The alarm lights of every pen sit in the column at x 103, with the bottom light at y 80.
        Const c_iColumn2ndPos = 103
        Const c_iRowStartPos = 80
        Dim iTagName() As String
        Dim bOK, bOK1 As Boolean
        Dim iRowPos As Integer


        'Frame
        grpPen1.SetBounds(4, 12, 440, 141)
        ' All eight group boxes are 440 by 141, in two columns at x 4 and 450 and four rows at y
        ' 12, 157, 304 and 451. Each caption is the text for 0270 and the pen number, padded with
        ' a space on both sides.
        grpPen1.Font = g_fFontA8
        grpPen1.Text = " " & LoadLangString("0270") & " 1 "

        ' The panel and the 1-pixel-wide, 87-pixel-tall white PenV strip at x 117 use the same
        ' bounds for every pen.
        Panel1.SetBounds(5, 16, 141, 115)

        PenV1.SetBounds(117, 2, 1, 87)
        PenV1.BackColor = Color.White


        ' The caption labels step down by 15 pixels from y 8 to 68. These are the same y values
        ' the final loop gives the value labels at x 57, so each caption lines up with its value.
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

        'Percentage right //iStart, iTop, iWidth, iHeight, iFontSize
        SetPosII(lblPercentR1, 120, 92, 15, 15, 8)


        ' Pens 2 to 8 repeat the pen 1 layout. Only the group box position and the number in its
        ' caption change.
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


        'Percentage right //iStart, iTop, iWidth, iHeight, iFontSize
        SetPosII(lblPercentR2, 120, 92, 15, 15, 8)


        '==================================================================

        'Lefttop
        'X, Y, Width, Height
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


        'Percentage right //iStart, iTop, iWidth, iHeight, iFontSize
        SetPosII(lblPercentR3, 120, 92, 15, 15, 8)
        '==================================================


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


        'Percentage right //iStart, iTop, iWidth, iHeight, iFontSize
        SetPosII(lblPercentR4, 120, 92, 15, 15, 8)

        'LeftBottom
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


        'Percentage right //iStart, iTop, iWidth, iHeight, iFontSize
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


        'Percentage right //iStart, iTop, iWidth, iHeight, iFontSize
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


        'Percentage right //iStart, iTop, iWidth, iHeight, iFontSize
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


        'Percentage right //iStart, iTop, iWidth, iHeight, iFontSize
        SetPosII(lblPercentR8, 120, 92, 15, 15, 8)

        ' Tooltips are built only on the first layout. A resize pass keeps the ones already set.
        If m_isFromResize = False Then
            '-----------------------------------------------------------
            'Tooltip construction
            If frmMainMDI.f_sLanguage = "Eng" Then
                ' English puts the action text before the pen number. Other languages put the pen
                ' word and number first: for pen 3, English gives 0281 then 3, while other
                ' languages give 0270, 3, then 0281.
                For i = 1 To 8

                    ToolTip1.SetToolTip(cmdSwitch(i), LoadLangString("0281") & " " & i)

                    ToolTip1.SetToolTip(cmdPen(i), LoadLangString("0282") & " " & i)
                    ToolTip1.SetToolTip(cmdAlarm(i), LoadLangString("0283") & " " & i)
                    ToolTip1.SetToolTip(cmdTagInfo(i), LoadLangString("0284") & " " & i)
                Next
            Else
                For i = 1 To 8

                    ToolTip1.SetToolTip(cmdSwitch(i), LoadLangString("0270") & " " & i & " " & LoadLangString("0281"))

                    ToolTip1.SetToolTip(cmdPen(i), LoadLangString("0270") & " " & i & " " & LoadLangString("0282"))
                    ToolTip1.SetToolTip(cmdAlarm(i), LoadLangString("0270") & " " & i & " " & LoadLangString("0283"))
                    ToolTip1.SetToolTip(cmdTagInfo(i), LoadLangString("0270") & " " & i & " " & LoadLangString("0284"))
                Next
            End If
        End If

        '-----------------------------------------------------------


        'Second Screen
        cmdMainSwitch.SetBounds(900, 32, 33, 33)

        ' The master controls sit at x 897 to 900, just right of the pen grid, which ends at x
        ' 890. Both status labels start with the text for 0271.
        SetPos(Label3, 897, 67, 9)
        Label3.Text = LoadLangString("0103") 'Sound

        SetPos(lblRTStatus, 897, 86, 9)
        lblRTStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0271") 'Status = On


        cmdAudioFile.SetBounds(900, 122, 33, 33)

        SetPos(Label4, 897, 157, 9)
        Label4.Text = LoadLangString("0273") 'Audio

        cmdMainAlarm.SetBounds(900, 196, 33, 33)

        SetPos(Label5, 897, 232, 9)
        Label5.Text = LoadLangString("0104") 'Alarm

        SetPos(lblRTStatusII, 897, 251, 9)
        lblRTStatusII.Text = LoadLangString("0153") & " : " & LoadLangString("0271") 'Status = On

        If Not m_isFromResize Then
            ' On the first pass this fills the right-hand labels and the limit arrays before the
            ' per-pen loop below clears the buffers.
            SetRealPens()
        End If
        '=======================================================================
        'Set audio file 
        Dim sAlarmString As String = ""

        ' bOK records that Alarm.txt could be read, and bOK1 records that it gave a non-empty
        ' value. The three blocks below fall through until one of them supplies sAlarmString.
        bOK = False
        bOK1 = False


        Try
            ' Any read failure, including a missing file, lands in the Catch with bOK still False.
            ' A file holding only blanks still counts as non-empty here, because this test is made
            ' before any trimming.
            sAlarmString = My.Computer.FileSystem.ReadAllText(Application.StartupPath + "\Alarm.txt", System.Text.Encoding.Default)
            bOK = True
            'Alarm.txt file is exist;  check value
            If Not sAlarmString = "" Then
                bOK1 = True
            End If


        Catch ex As Exception
            sAlarmString = sAlarmString
        End Try

        If Not bOK Then ' file not found or error
            'create file and fill text "Alarm.wav"
            Try
                ' If creating and writing the file succeed, bOK1 stays False, so the next block
                ' rereads the default that was just written. Only when creating or writing throws
                ' is the default path taken straight from memory.
                Dim fsAlarm As FileStream = File.Create(Application.StartupPath + "\Alarm.txt")
                fsAlarm.Close()

                My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\Alarm.txt", Application.StartupPath + "\Alarm.wav", False, System.Text.Encoding.Default)

            Catch ex As Exception
                sAlarmString = Application.StartupPath + "\Alarm.wav"
                bOK1 = True
            End Try
        End If

        ' not found value
        If Not bOK1 Then
            ' This runs when the file read as empty or has just been written. This read is not
            ' inside a Try, so an I/O error here leaves the method by exception. If the trimmed
            ' text is empty, the default path is written back and used.
            sAlarmString = My.Computer.FileSystem.ReadAllText(Application.StartupPath + "\Alarm.txt", System.Text.Encoding.Default)
            sAlarmString = Trim(sAlarmString)
            'file found value  = 0
            If sAlarmString = "" Then
                'write real file exist

                My.Computer.FileSystem.WriteAllText(Application.StartupPath + "\Alarm.txt", Application.StartupPath + "\Alarm.wav", False, System.Text.Encoding.Default)
                sAlarmString = Application.StartupPath + "\Alarm.wav"
            End If

        End If

        '=======================================================================

        iTagName = Split(sAlarmString, "\")
        ' Only the text after the last backslash is kept, so "<startup folder>\Alarm.wav" gives
        ' m_sAudioFile = "Alarm.wav". A value with no backslash is kept whole.
        m_sAudioFile = iTagName(UBound(iTagName))

        ' The sound file dialog opens in the startup folder with the stored file name already
        ' filled in.
        OpenAudioFile.FileName = m_sAudioFile
        OpenAudioFile.InitialDirectory = Application.StartupPath


        'For left signal name
        If Not m_isFromResize Then
            ' The per-pen control arrays are indexed 1 to 8, and these controls are placed and
            ' reset only on the first pass.
            For i = 1 To 8

                ' The data label is the only value label set with SetBounds and the g_fFontC8
                ' font. The others go through SetPosII with size 8.
                lblDataRight(i).SetBounds(57, 8, 42, 15)
                lblDataRight(i).Font = g_fFontC8


                SetPosII(lblMaxRight(i), 57, 23, 42, 15, 8)

                'Val
                SetPosII(lblValRight(i), 57, 38, 42, 15, 8)
                ' The current-value label shows 0 at first.
                lblValRight(i).Text = 0

                '===============================================================
                'High
                SetPosII(lblHighRight(i), 57, 53, 42, 15, 8)
                'Low
                SetPosII(lblLowRight(i), 57, 68, 42, 15, 8)


                'Percentage right //iStart, iTop, iWidth, iHeight, iFontSize
                SetPosII(lblPercentLeft(i), 95, 92, 28, 15, 8)

                ' The four pen buttons are 20 pixels square, side by side at x 10, 30, 50 and 70
                ' along y 89.
                cmdSwitch(i).SetBounds(10, 89, 20, 20)
                cmdPen(i).SetBounds(30, 89, 20, 20)
                cmdAlarm(i).SetBounds(50, 89, 20, 20)
                cmdTagInfo(i).SetBounds(70, 89, 20, 20)

                ' The chart sits at x 151, just right of the 141-wide panel, and is the same 115
                ' pixels tall.
                AxChartPens(i).Location = New Point(151, 15)

                AxChartPens(i).Height = 115
                AxChartPens(i).Width = 282


                ' All m_iRealTimeTrendLength slots of pen i's buffer are zeroed, so painting
                ' starts with no earlier readings.
                For j = 0 To m_iRealTimeTrendLength - 1
                    m_arrRealTimeValue(i)(j) = 0
                Next

                'now draw realtime trends
                PaintRealTimeTrends(i)

                'Alarm light
                'x       X   X   X   X   x
                For j = 0 To 9
                    'X, Y, W, H
                    iRowPos = c_iRowStartPos - j * 8

                    ' Ten lights stack upward using iRowPos = 80 - j*8: j=0 sits at y 80 and j=9
                    ' at y 8. Each light is 7 pixels tall, leaving a 1-pixel gap, and every light
                    ' starts light grey.
                    arrLight(i)(j).SetBounds(c_iColumn2ndPos, iRowPos, 29, 7)
                    arrLight(i)(j).BackColor = Color.FromArgb(230, 230, 230)
                Next


            Next
        End If



    End Sub

    '-------------------------------------------------------------------------------------------
    '   Function to set real time pens assignment
    '
    '-------------------------------------------------------------------------------------------
    Private Sub SetRealPens()
        Dim i As Integer

        ' Rows are numbered by their position in Pen order, so the first row returned fills pen 1
        ' whatever its Pen value. Pens past the last row returned keep their earlier names, labels
        ' and limits.
        i = 0
        Dim sqlStr As String
        Dim Cmd As OleDbCommand
        Dim Reader As OleDbDataReader

        ' SNum is the only filter. OleDb binds the ? by position, so the @SNum name is only a
        ' label, and a Nothing m_sSNum is sent as an empty string.
        sqlStr = "Select * From TrendRealTime Where SNum=? Order By Pen"

        Cmd = New OleDbCommand(sqlStr, g_cnControl)
        Cmd.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        Reader = Cmd.ExecuteReader()

        Try
        While Reader.Read()
            ' i is 1-based for the label and limit arrays, while m_sPenName and m_iPenIndex are
            ' indexed with i - 1.
            i = i + 1   'pen number

            ' "None" marks an unassigned pen and gets index -1.
            If Reader.Item("sData").ToString = "None" Then
                m_sPenName(i - 1) = "None"
                m_iPenIndex(i - 1) = -1
            Else
                ' Otherwise sData is split into a two-character prefix and the rest, which is
                ' converted on assignment: "AI12" gives "AI" and 12. Text shorter than two
                ' characters makes Strings.Right throw on a negative length, and a non-numeric
                ' rest fails the conversion.
                m_sPenName(i - 1) = Strings.Left(Reader.Item("sData").ToString, 2)
                m_iPenIndex(i - 1) = Strings.Right(Reader.Item("sData").ToString, Len(Reader.Item("sData").ToString) - 2)
            End If

            '==========================
            lblDataRight(i).Text = Reader.Item("sData").ToString
            ' The right-hand labels show the raw column text, including "None".
            lblMaxRight(i).Text = Reader.Item("iMax").ToString

            lblHighRight(i).Text = Reader.Item("iHigh").ToString
            lblLowRight(i).Text = Reader.Item("iLow").ToString

            'Memory high low
            For j = 0 To m_iRealTimeTrendLength - 1
                ' Every slot gets the same limit, so the high and low arrays hold a constant value
                ' along the whole trend length. The column text is converted to the arrays'
                ' element type on assignment.
                m_arrHighValue(i)(j) = Reader.Item("iHigh").ToString
                m_arrLowValue(i)(j) = Reader.Item("iLow").ToString
            Next
            '=========================================================================
        End While

        Finally
            ' The reader is closed and the command disposed even when a row throws during
            ' conversion.
            Reader.Close()
            Cmd.Dispose()
        End Try

    End Sub


End Class
