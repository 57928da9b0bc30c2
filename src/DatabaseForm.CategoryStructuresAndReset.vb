' Builds the tag and category data that the form shows, and converts values between formats.
' ResetCategory reloads the category combo boxes and fills a fixed table that maps 1504 tag names
' to index numbers. It then loads the TagName rows for the serial in cboDBSNum into six per-group
' arrays, and inserts a blank tag set when that serial has no rows. It calls EraseTagInfo to blank
' those arrays before they are refilled. The insert numbering, the mapping table and the array
' offsets follow one numbering scheme and must change together. ConvertHexDec rewrites grid cells
' between hex and decimal text, and GetConversion scales a raw reading and can convert it to °F.
Option Explicit On

Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' GetConversion reads these unit selectors: iUnit 1 checks cboUnit1 for °F and iUnit 2 checks
    ''' cboUnit2. WithEvents lets the KeyPress handlers below bind through Handles.
    ''' </summary>
    Friend WithEvents cboUnit1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUnit2 As System.Windows.Forms.ComboBox

    'Database
    Public Structure structTagIndexMapping
        ''' <summary>
        ''' A tag name such as I0 or AM511, paired with its 1-based position in the table that
        ''' ResetCategory builds.
        ''' </summary>
        Dim Tags As String
        Dim Index As Integer
    End Structure
    ''' <summary>
    ''' Holds one TagName row as ResetCategory loads it. Index is the stored 1-based number, and
    ''' rows whose Category is empty are never copied in.
    ''' </summary>
    Public Structure structTagCategory
        Dim Index As Integer
        Dim Tags As String
        Dim Category As String
        Dim sAlias As String
    End Structure

    ''' <summary>
    ''' A main category entry; the main category combo lists its sMDesc.
    ''' </summary>
    Public Structure structMain
        Dim sMainID As String
        Dim sMDesc As String
    End Structure
    ''' <summary>
    ''' A sub category, linked to its main category through a matching sMainID. ResetCategory lists
    ''' sDesc, not sSubID.
    ''' </summary>
    Public Structure structSub
        Dim sMainID As String
        Dim sSubID As String
        Dim sDesc As String
    End Structure

    Private Sub ConvertHexDec()
        Dim sTmpConv As String
        Dim j As Integer, i As Integer
        With GridDatabase
            ' Only columns from index 9 onward are converted; earlier columns are left as they
            ' are. In Hex mode 255 gives FF, which is padded to 00FF and stored as 0x00FF. For
            ' values that need more than four hex digits, Right keeps only the last four.
            For j = 9 To .ColumnCount - 1
                For i = 0 To .RowCount - 1
                    sTmpConv = .Rows(i).Cells(j).Value
                    ' The mode text is compared exactly, so any other text leaves the grid
                    ' unchanged.
                    If cboFormatDB.Text = "Hex" Then
                        sTmpConv = Hex(sTmpConv)
                        sTmpConv = Microsoft.VisualBasic.Right("000" & sTmpConv, 4)
                        .Rows(i).Cells(j).Value = "0x" & sTmpConv
                    ElseIf cboFormatDB.Text = "Dec" Then
                        ' Dec mode strips the 0x prefix and the spaces, hands the remaining digits
                        ' to GetHexValue, and writes its result back into the cell.
                        sTmpConv = Replace(sTmpConv, "0x", "")
                        sTmpConv = Trim(sTmpConv)
                        sTmpConv = GetHexValue(sTmpConv)
                        .Rows(i).Cells(j).Value = sTmpConv
                    End If
                Next
            Next
        End With
    End Sub

    Private Sub lblSerialNumber_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        '複製備號，去Scxxx-Sub-xx的分隔符號
        Dim sTmp As String = "", sSerial As String, j As Integer
        ' Every error, including one from the clipboard call, is skipped silently, so the handler
        ' never raises. Every dash is dropped, so AB-12-3 is copied as AB123.
        On Error Resume Next
        With Me
            sSerial = Trim(.lblSerialNumber.Text)
            For j = 1 To Len(sSerial)
                If Mid(sSerial, j, 1) <> "-" Then
                    sTmp += Mid(sSerial, j, 1)
                End If
            Next
        End With
        System.Windows.Forms.Clipboard.SetText(sTmp)
    End Sub

    Private Function GetConversion(ByVal sngPass As Single, ByVal iType As Integer, ByVal iUnit As Integer) As String
        Dim sngMA As Single, strFmt As String
        ' sngPass is read as parts per thousand of full range. At 500, type 1 gives 10, type 2
        ' gives 75 and any other type gives 12.
        If iType = 1 Then
            sngMA = (sngPass / 1000) * 20      'sngMA=(pass /1000)*20
        ElseIf iType = 2 Then
            sngMA = ((sngPass / 1000) * 250) - 50      'sngMA=(pass /1000)*250-50
        Else
            sngMA = ((sngPass / 1000) * 16) + 4        'sngMA=(pass /1000)*16+4
        End If
        ' Only the combo box that matches iUnit is checked, so an iUnit other than 1 or 2 never
        ' converts. For example, 75 becomes 1.8*75+32 = 167.
        If iUnit = 1 AndAlso cboUnit1.Text = "°F" Then
            sngMA = (1.8 * sngMA) + 32
        ElseIf iUnit = 2 AndAlso cboUnit2.Text = "°F" Then
            sngMA = (1.8 * sngMA) + 32                                                         'sngMA = 1.8 (℃)+32
        End If
        ' The value is rounded to two decimals, then passed back through Single and CStr, which
        ' drops trailing zeros, so 167.00 is returned as "167".
        strFmt = Format(sngMA, "###.00")   ' Format(81.9586, "###.00")
        sngMA = CSng(strFmt)
        GetConversion = CStr(sngMA)
    End Function

    ''' <summary>
    ''' The character of each key typed into the unit box is replaced before the box handles it.
    ''' GetConversion decides on °F by reading this box's Text.
    ''' </summary>
    Private Sub cboUnit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboUnit1.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboUnit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboUnit2.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub ResetCategory()
        Dim i As Integer
        Dim cmdCommand As OleDb.OleDbCommand
        Dim cmdRead As OleDb.OleDbDataReader
        Dim idxMain As Integer, idxSub As Integer
        Dim strMain As String, sSNum As String, iRetcount As Integer
        Dim sMainID As String, sSubID As String, sDesc As String
        Dim iTagCount As Integer
        Dim idxDI As Integer, idxDQ As Integer, idxDFlag As Integer
        Dim idxAI As Integer, idxAQ As Integer, idxAFlag As Integer

        Call InitialDBMainStruct()
        Call InitialDBSubStruct()

        '設定實際程式檔
        If m_flgDBFileChanged = True Then
            Call InitComboBox("Database")
            Call InitComboBox("HistTrend")
            SetHistPens()
            m_flgDBFileChanged = False
        End If

        'Database
        With Me
            .cboMCateDB.Items.Clear()
            .cboMCateDB.Items.Add("All")
            .cboMCateDB.Text = "All"
            .cboSCateDB.Items.Clear()
            .cboSCateDB.Text = ""

            ' Starts at -1 so that the first increment lands on slot 0, and each entry's Index is
            ' its slot plus 1. The six loops give I0-I255 indexes 1-256, Q 257-384, M 385-896, AI
            ' 897-960, AQ 961-992 and AM 993-1504, so the mapping needs slots 0 to 1503.
            iTagCount = -1  '確認個數

            For i = 0 To 255 ' 256
                iTagCount += 1
                m_arrDBTagIndexMapping(iTagCount).Tags = "I" & i
                m_arrDBTagIndexMapping(iTagCount).Index = iTagCount + 1
            Next i
            For i = 0 To 127 ' 128
                iTagCount += 1
                m_arrDBTagIndexMapping(iTagCount).Tags = "Q" & i
                m_arrDBTagIndexMapping(iTagCount).Index = iTagCount + 1
            Next i
            For i = 0 To 511 ' 512
                iTagCount += 1
                m_arrDBTagIndexMapping(iTagCount).Tags = "M" & i
                m_arrDBTagIndexMapping(iTagCount).Index = iTagCount + 1
            Next i
            For i = 0 To 63 ' 64
                iTagCount += 1
                m_arrDBTagIndexMapping(iTagCount).Tags = "AI" & i
                m_arrDBTagIndexMapping(iTagCount).Index = iTagCount + 1
            Next i
            For i = 0 To 31 ' 32
                iTagCount += 1
                m_arrDBTagIndexMapping(iTagCount).Tags = "AQ" & i
                m_arrDBTagIndexMapping(iTagCount).Index = iTagCount + 1
            Next i
            For i = 0 To 511 ' 512
                iTagCount += 1
                m_arrDBTagIndexMapping(iTagCount).Tags = "AM" & i
                m_arrDBTagIndexMapping(iTagCount).Index = iTagCount + 1
            Next i
            ' With no main categories the method stops here, before the TagName query, so the
            ' per-group arrays keep whatever they held before.
            If m_arrDBCateMain Is Nothing Then Exit Sub

            For idxMain = 0 To UBound(m_arrDBCateMain)
                sMainID = m_arrDBCateMain(idxMain).sMainID
                sDesc = m_arrDBCateMain(idxMain).sMDesc
                .cboMCateDB.Items.Add(sDesc)
                If Not m_arrDBCateSub Is Nothing Then
                    ' The sub descriptions of every main category go into one shared list, in
                    ' main-category order. The list is not filtered by the selected main category.
                    For idxSub = 0 To UBound(m_arrDBCateSub)
                        If m_arrDBCateSub(idxSub).sMainID = sMainID Then 'match class A, find sublist
                            sSubID = m_arrDBCateSub(idxSub).sDesc
                            .cboSCateDB.Items.Add(sSubID)
                        End If
                    Next
                End If
            Next

            ' Returns the rows for the serial in cboDBSNum, ordered by Index. The serial is passed
            ' as the single ? parameter.
            sSNum = "Select Index, Tags, Category, sAlias From TagName" & _
                 " Where SNum=? Order By Index"
            cmdCommand = New OleDb.OleDbCommand(sSNum, g_cnControl)
            cmdCommand.Parameters.AddWithValue("@SNum", .cboDBSNum.Text)
            cmdRead = cmdCommand.ExecuteReader
            ' A serial with no rows gets a full blank tag set. The rows use the same 1-based
            ' numbering as the mapping table, with empty Category and sAlias.
            If Not cmdRead.HasRows Then  'not avaialable, then add tags for record 
                iTagCount = 0
                ' Each group has its own Try. A failing insert shows its message and skips the
                ' rest of that group, and the next group still runs.
                Try
                    For i = 0 To 255 ' 256
                        iTagCount += 1
                        strMain = "Insert Into TagName Values(?," & iTagCount & ",'" & _
                                   "I" & i & "','','')"
                        cmdCommand = New OleDb.OleDbCommand(strMain, g_cnControl)
                        cmdCommand.Parameters.AddWithValue("@SNum", .cboDBSNum.Text)
                        iRetcount = cmdCommand.ExecuteNonQuery
                    Next i
                Catch ex As Exception
                    strMain = strMain
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
                Try
                    For i = 0 To 127 ' 128
                        iTagCount += 1
                        strMain = "Insert Into TagName Values(?," & iTagCount & ",'" & _
                                   "Q" & i & "','','')"
                        cmdCommand = New OleDb.OleDbCommand(strMain, g_cnControl)
                        cmdCommand.Parameters.AddWithValue("@SNum", .cboDBSNum.Text)
                        iRetcount = cmdCommand.ExecuteNonQuery
                    Next i
                Catch ex As Exception
                    strMain = strMain
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
                Try
                    For i = 0 To 511 ' 512
                        iTagCount += 1
                        strMain = "Insert Into TagName Values(?," & iTagCount & ",'" & _
                                    "M" & i & "','','')"
                        cmdCommand = New OleDb.OleDbCommand(strMain, g_cnControl)
                        cmdCommand.Parameters.AddWithValue("@SNum", .cboDBSNum.Text)
                        iRetcount = cmdCommand.ExecuteNonQuery
                    Next i
                Catch ex As Exception
                    strMain = strMain
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
                Try
                    For i = 0 To 63 ' 64
                        iTagCount += 1
                        strMain = "Insert Into TagName Values(?," & iTagCount & ",'" & _
                                   "AI" & i & "','','')"
                        cmdCommand = New OleDb.OleDbCommand(strMain, g_cnControl)
                        cmdCommand.Parameters.AddWithValue("@SNum", .cboDBSNum.Text)
                        iRetcount = cmdCommand.ExecuteNonQuery
                    Next i
                Catch ex As Exception
                    strMain = strMain
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
                Try
                    For i = 0 To 31  '32
                        iTagCount += 1
                        strMain = "Insert Into TagName Values(?," & iTagCount & ",'" & _
                                   "AQ" & i & "','','')"
                        cmdCommand = New OleDb.OleDbCommand(strMain, g_cnControl)
                        cmdCommand.Parameters.AddWithValue("@SNum", .cboDBSNum.Text)
                        iRetcount = cmdCommand.ExecuteNonQuery
                    Next i
                Catch ex As Exception
                    strMain = strMain
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
                Try
                    For i = 0 To 511 ' 512
                        iTagCount += 1
                        strMain = "Insert Into TagName Values(?," & iTagCount & ",'" & _
                                   "AM" & i & "','','')"
                        cmdCommand = New OleDb.OleDbCommand(strMain, g_cnControl)
                        cmdCommand.Parameters.AddWithValue("@SNum", .cboDBSNum.Text)
                        iRetcount = cmdCommand.ExecuteNonQuery
                    Next i
                Catch ex As Exception
                    strMain = strMain
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End If
            ' The arrays are blanked before reading, so tags absent from this serial do not keep
            ' earlier values. When the inserts above ran, cmdRead is still the empty reader, so
            ' nothing is loaded on this pass; the new rows have no Category anyway.
            Call EraseTagInfo()
            While cmdRead.Read
                ' Rows with an empty Category are skipped, so their slots stay blank.
                If cmdRead("Category").ToString <> "" Then
                    If Mid(cmdRead("Tags").ToString, 1, 1) = "I" Then
                        idxDI = cmdRead("Index").ToString - 1
                        m_arrDBTagDI(idxDI).Index = cmdRead("Index").ToString
                        m_arrDBTagDI(idxDI).Tags = cmdRead("Tags").ToString
                        m_arrDBTagDI(idxDI).Category = cmdRead("Category").ToString
                        m_arrDBTagDI(idxDI).sAlias = cmdRead("sAlias").ToString

                    ElseIf Mid(cmdRead("Tags").ToString, 1, 1) = "Q" Then
                        ' Q starts at Index 257, so Q0 lands in slot 0 and Q127 at 384 lands in
                        ' slot 127.
                        idxDQ = cmdRead("Index").ToString - (255 + 1 + 1)
                        m_arrDBTagDQ(idxDQ).Index = cmdRead("Index").ToString
                        m_arrDBTagDQ(idxDQ).Tags = cmdRead("Tags").ToString
                        m_arrDBTagDQ(idxDQ).Category = cmdRead("Category").ToString
                        m_arrDBTagDQ(idxDQ).sAlias = cmdRead("sAlias").ToString

                    ElseIf Mid(cmdRead("Tags").ToString, 1, 1) = "M" Then
                        ' M starts at 385: Index 385 gives slot 0, and 896 gives slot 511.
                        idxDFlag = cmdRead("Index").ToString - (383 + 1 + 1)
                        m_arrDBTagDFlag(idxDFlag).Index = cmdRead("Index").ToString
                        m_arrDBTagDFlag(idxDFlag).Tags = cmdRead("Tags").ToString
                        m_arrDBTagDFlag(idxDFlag).Category = cmdRead("Category").ToString
                        m_arrDBTagDFlag(idxDFlag).sAlias = cmdRead("sAlias").ToString

                    ElseIf Mid(cmdRead("Tags").ToString, 1, 2) = "AI" Then
                        ' The A prefixes are tested two letters at a time, and their first letter
                        ' never matches the I, Q or M tests above. AI starts at 897, so AI63 at
                        ' 960 goes to slot 63.
                        idxAI = cmdRead("Index").ToString - (895 + 1 + 1)
                        m_arrDBTagAI(idxAI).Index = cmdRead("Index").ToString
                        m_arrDBTagAI(idxAI).Tags = cmdRead("Tags").ToString
                        m_arrDBTagAI(idxAI).Category = cmdRead("Category").ToString
                        m_arrDBTagAI(idxAI).sAlias = cmdRead("sAlias").ToString

                    ElseIf Mid(cmdRead("Tags").ToString, 1, 2) = "AQ" Then
                        ' AQ starts at 961, so AQ31 at 992 goes to slot 31.
                        idxAQ = cmdRead("Index").ToString - (959 + 1 + 1)
                        m_arrDBTagAQ(idxAQ).Index = cmdRead("Index").ToString
                        m_arrDBTagAQ(idxAQ).Tags = cmdRead("Tags").ToString
                        m_arrDBTagAQ(idxAQ).Category = cmdRead("Category").ToString
                        m_arrDBTagAQ(idxAQ).sAlias = cmdRead("sAlias").ToString

                    ElseIf Mid(cmdRead("Tags").ToString, 1, 2) = "AM" Then
                        ' AM starts at 993, so Index 1504 gives slot 511.
                        idxAFlag = cmdRead("Index").ToString - (991 + 1 + 1)
                        m_arrDBTagAFlag(idxAFlag).Index = cmdRead("Index").ToString
                        m_arrDBTagAFlag(idxAFlag).Tags = cmdRead("Tags").ToString
                        m_arrDBTagAFlag(idxAFlag).Category = cmdRead("Category").ToString
                        m_arrDBTagAFlag(idxAFlag).sAlias = cmdRead("sAlias").ToString

                    End If
                End If
            End While
            ' Closing here frees the reader on the shared connection, g_cnControl, for its next
            ' use.
            cmdRead.Close()
        End With
    End Sub

    ''' <summary>
    ''' Resets every element of the six per-group arrays to Index 0 and empty text. UBound needs
    ''' each array to be allocated before the call.
    ''' </summary>
    Private Sub EraseTagInfo()
        Dim idxDI As Integer, idxDQ As Integer, idxDFlag As Integer
        Dim idxAI As Integer, idxAQ As Integer, idxAFlag As Integer

        For idxDI = 0 To UBound(m_arrDBTagDI)
            m_arrDBTagDI(idxDI).Index = 0
            m_arrDBTagDI(idxDI).Tags = ""
            m_arrDBTagDI(idxDI).Category = ""
            m_arrDBTagDI(idxDI).sAlias = ""
        Next
        For idxDQ = 0 To UBound(m_arrDBTagDQ)
            m_arrDBTagDQ(idxDQ).Index = 0
            m_arrDBTagDQ(idxDQ).Tags = ""
            m_arrDBTagDQ(idxDQ).Category = ""
            m_arrDBTagDQ(idxDQ).sAlias = ""
        Next
        For idxDFlag = 0 To UBound(m_arrDBTagDFlag)
            m_arrDBTagDFlag(idxDFlag).Index = 0
            m_arrDBTagDFlag(idxDFlag).Tags = ""
            m_arrDBTagDFlag(idxDFlag).Category = ""
            m_arrDBTagDFlag(idxDFlag).sAlias = ""
        Next
        For idxAI = 0 To UBound(m_arrDBTagAI)
            m_arrDBTagAI(idxAI).Index = 0
            m_arrDBTagAI(idxAI).Tags = ""
            m_arrDBTagAI(idxAI).Category = ""
            m_arrDBTagAI(idxAI).sAlias = ""
        Next
        For idxAQ = 0 To UBound(m_arrDBTagAQ)
            m_arrDBTagAQ(idxAQ).Index = 0
            m_arrDBTagAQ(idxAQ).Tags = ""
            m_arrDBTagAQ(idxAQ).Category = ""
            m_arrDBTagAQ(idxAQ).sAlias = ""
        Next
        For idxAFlag = 0 To UBound(m_arrDBTagAFlag)
            m_arrDBTagAFlag(idxAFlag).Index = 0
            m_arrDBTagAFlag(idxAFlag).Tags = ""
            m_arrDBTagAFlag(idxAFlag).Category = ""
            m_arrDBTagAFlag(idxAFlag).sAlias = ""
        Next
    End Sub

End Class
