' Rebuilds the category view for the station number shown in cboDBSNum. It refreshes the main and
' sub category combo boxes from m_arrDBCateMain and m_arrDBCateSub, fills a fixed table mapping
' tag names to indexes, and loads each categorised TagName row into one of eight per-type arrays.
' When TagName holds no rows for that station, ResetCategory first seeds it with default rows
' numbered 1 to 2016. EraseTagInfo clears the eight arrays and runs just before the read loop. The
' structures at the end define the records held in these arrays.
Option Explicit On

Imports System.Data.OleDb

Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    Private Sub ResetCategory()
        Dim iTagIndex As Integer
        Dim iAI As Integer
        Dim iAQ As Integer
        Dim iAMFlag As Integer
        Dim iAMFlagRAM As Integer
        Dim iDI As Integer
        Dim iDQ As Integer
        Dim iDMFlag As Integer
        Dim iDMFlagRM As Integer
        Dim sSQL As String
        Dim dtrCategory As OleDbDataReader
        Dim cmdSelect As OleDbCommand
        Dim sDesc As String
        Dim sSubDesc As String
        Dim sMainID As String
        Dim iTag As Integer
        Dim iSub As Integer
        Dim iCmd As Integer

        InitialDBMainStruct()
        InitialDBSubStruct()

        ' Only when the database file has changed are the Database and HistTrend combo boxes and
        ' the history pens rebuilt; clearing the flag keeps later calls from repeating that work.
        If m_flgDBFileChanged = True Then
            InitComboBox("Database")
            InitComboBox("HistTrend")
            SetHistPens()
            m_flgDBFileChanged = False
        End If

        ' The main category list always starts with "All" selected, while the sub category list
        ' starts empty with no text.
        cboMCateDB.Items.Clear()
        cboMCateDB.Items.Add("All")
        cboMCateDB.Text = "All"
        cboSCateDB.Items.Clear()
        cboSCateDB.Text = ""

        ' Starting at -1 makes the first pre-increment land on slot 0, and each Index is its slot
        ' plus one. So I0..I255 get 1..256, Q0..Q127 get 257..384, M0..M511 get 385..896,
        ' AI0..AI63 get 897..960, AQ0..AQ31 get 961..992 and AM0..AM511 get 993..1504.
        iTagIndex = -1
        For iDI = 0 To 255
            iTagIndex = iTagIndex + 1
            m_arrDBTagIndexMapping(iTagIndex).Tags = "I" & CStr(iDI)
            m_arrDBTagIndexMapping(iTagIndex).Index = iTagIndex + 1
        Next

        For iDQ = 0 To 127
            iTagIndex = iTagIndex + 1
            m_arrDBTagIndexMapping(iTagIndex).Tags = "Q" & CStr(iDQ)
            m_arrDBTagIndexMapping(iTagIndex).Index = iTagIndex + 1
        Next

        For iDMFlag = 0 To 511
            iTagIndex = iTagIndex + 1
            m_arrDBTagIndexMapping(iTagIndex).Tags = "M" & CStr(iDMFlag)
            m_arrDBTagIndexMapping(iTagIndex).Index = iTagIndex + 1
        Next

        ' This table has no RM or RAM groups, so from AI onward its Index values differ from the
        ' TagName numbering used further down, where AI0 is 1153.
        For iAI = 0 To 63
            iTagIndex = iTagIndex + 1
            m_arrDBTagIndexMapping(iTagIndex).Tags = "AI" & CStr(iAI)
            m_arrDBTagIndexMapping(iTagIndex).Index = iTagIndex + 1
        Next

        For iAQ = 0 To 31
            iTagIndex = iTagIndex + 1
            m_arrDBTagIndexMapping(iTagIndex).Tags = "AQ" & CStr(iAQ)
            m_arrDBTagIndexMapping(iTagIndex).Index = iTagIndex + 1
        Next

        For iAMFlag = 0 To 511
            iTagIndex = iTagIndex + 1
            m_arrDBTagIndexMapping(iTagIndex).Tags = "AM" & CStr(iAMFlag)
            m_arrDBTagIndexMapping(iTagIndex).Index = iTagIndex + 1
        Next


        ' With no main categories nothing below runs: the combo boxes keep only "All", TagName is
        ' neither read nor seeded, and the eight tag arrays keep whatever they held before.
        If m_arrDBCateMain Is Nothing Then
        Else
            For iDI = 0 To UBound(m_arrDBCateMain)


                sMainID = m_arrDBCateMain(iDI).sMainID
                sDesc = m_arrDBCateMain(iDI).sMDesc
                cboMCateDB.Items.Add(sDesc)


                If m_arrDBCateSub Is Nothing Then
                Else
                    ' Subs are matched to the current main by sMainID, so the sub list collects
                    ' every matching sub of every main, in main-category order, not just the subs
                    ' of the selected main.
                    For iDQ = 0 To UBound(m_arrDBCateSub)

                        If m_arrDBCateSub(iDQ).sMainID = sMainID Then
                            sSubDesc = m_arrDBCateSub(iDQ).sDesc
                            cboSCateDB.Items.Add(sSubDesc)
                        End If
                    Next
                End If

            Next
            ' OleDb placeholders are positional, so the @SNum name is only a label; the station
            ' number comes straight from the combo box text.
            sSQL = "Select Index, Tags, Category, sAlias From TagName Where SNum=? Order By Index"
            cmdSelect = New OleDbCommand(sSQL, g_cnControl)
            cmdSelect.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
            dtrCategory = cmdSelect.ExecuteReader()
            ' An empty result for this station triggers seeding. Because this reader already found
            ' no rows, the read loop below loads nothing on this call.
            If Not dtrCategory.HasRows Then
                ' The counter restarts at 0 and is pre-incremented, so rows get Index values in
                ' group order: I 1-256, Q 257-384, M 385-896, RM 897-1152, AI 1153-1216, AQ
                ' 1217-1248, AM 1249-1760 and RAM 1761-2016.
                iTagIndex = 0
                ' Each group has its own Try, so a failed insert ends only the rest of that group.
                ' The next group still runs and continues from the counter's current value. The
                ' Catch only reassigns sSQL, so the error itself is dropped.
                Try
                    For iDI = 0 To 255
                        iTagIndex = iTagIndex + 1
                        ' Only SNum is a parameter; Index and tag name are built into the SQL
                        ' text. Category and sAlias start as empty strings, which the read loop
                        ' treats as uncategorised.
                        sSQL = "Insert Into TagName Values(?," & CStr(iTagIndex) & _
                               ",'I" & CStr(iDI) & "','','')"
                        cmdSelect = New OleDbCommand(sSQL, g_cnControl)
                        cmdSelect.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
                        iCmd = cmdSelect.ExecuteNonQuery()
                    Next
                Catch ex As Exception
                    sSQL = sSQL

                End Try

                Try
                    For iDQ = 0 To 127
                        iTagIndex = iTagIndex + 1
                        sSQL = "Insert Into TagName Values(?," & CStr(iTagIndex) & _
                               ",'Q" & CStr(iDQ) & "','','')"
                        cmdSelect = New OleDbCommand(sSQL, g_cnControl)
                        cmdSelect.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
                        iCmd = cmdSelect.ExecuteNonQuery()
                    Next
                Catch ex As Exception
                    sSQL = sSQL

                End Try

                Try
                    For iDMFlag = 0 To 511
                        iTagIndex = iTagIndex + 1
                        sSQL = "Insert Into TagName Values(?," & CStr(iTagIndex) & _
                               ",'M" & CStr(iDMFlag) & "','','')"
                        cmdSelect = New OleDbCommand(sSQL, g_cnControl)
                        cmdSelect.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
                        iCmd = cmdSelect.ExecuteNonQuery()
                    Next
                Catch ex As Exception
                    sSQL = sSQL

                End Try

                ' RM tags are inserted between M and AI, which is why AI starts at 1153 in
                ' TagName.
                Try
                    For iDMFlagRM = 0 To 255
                        iTagIndex = iTagIndex + 1
                        sSQL = "Insert Into TagName Values(?," & CStr(iTagIndex) & _
                               ",'RM" & CStr(iDMFlagRM) & "','','')"
                        cmdSelect = New OleDbCommand(sSQL, g_cnControl)
                        cmdSelect.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
                        iCmd = cmdSelect.ExecuteNonQuery()
                    Next
                Catch ex As Exception
                    sSQL = sSQL
                End Try

                Try
                    For iAI = 0 To 63
                        iTagIndex = iTagIndex + 1
                        sSQL = "Insert Into TagName Values(?," & CStr(iTagIndex) & _
                               ",'AI" & CStr(iAI) & "','','')"
                        cmdSelect = New OleDbCommand(sSQL, g_cnControl)
                        cmdSelect.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
                        iCmd = cmdSelect.ExecuteNonQuery()
                    Next
                Catch ex As Exception
                    sSQL = sSQL

                End Try

                Try
                    For iAQ = 0 To 31
                        iTagIndex = iTagIndex + 1
                        sSQL = "Insert Into TagName Values(?," & CStr(iTagIndex) & _
                               ",'AQ" & CStr(iAQ) & "','','')"
                        cmdSelect = New OleDbCommand(sSQL, g_cnControl)
                        cmdSelect.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
                        iCmd = cmdSelect.ExecuteNonQuery()
                    Next
                Catch ex As Exception
                    sSQL = sSQL
                End Try

                Try
                    For iAMFlag = 0 To 511
                        iTagIndex = iTagIndex + 1
                        sSQL = "Insert Into TagName Values(?," & CStr(iTagIndex) & _
                               ",'AM" & CStr(iAMFlag) & "','','')"
                        cmdSelect = New OleDbCommand(sSQL, g_cnControl)
                        cmdSelect.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
                        iCmd = cmdSelect.ExecuteNonQuery()
                    Next
                Catch ex As Exception
                    sSQL = sSQL
                End Try

                Try
                    For iAMFlagRAM = 0 To 255
                        iTagIndex = iTagIndex + 1
                        sSQL = "Insert Into TagName Values(?," & CStr(iTagIndex) & _
                               ",'RAM" & CStr(iAMFlagRAM) & "','','')"
                        cmdSelect = New OleDbCommand(sSQL, g_cnControl)
                        cmdSelect.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
                        iCmd = cmdSelect.ExecuteNonQuery()
                    Next
                Catch ex As Exception
                    sSQL = sSQL
                End Try

            End If


            ' Clearing first leaves slots whose row has no category at Index 0 with empty strings,
            ' instead of values from a previous station.
            EraseTagInfo()
            Do While dtrCategory.Read()

                ' Rows with an empty Category are skipped, so their array slot stays cleared.
                If dtrCategory.Item("Category").ToString() <> "" Then
                    ' The single-letter tests for I, Q and M cannot catch the longer prefixes,
                    ' because those all start with A or R. RAM also fails the RM test, because its
                    ' first two letters are RA.
                    If Mid(dtrCategory.Item("Tags").ToString(), 1, 1) = "I" Then
                        ' The slot is Index minus the group's first Index. For example, I0 at
                        ' Index 1 goes to slot 0. The Index text is converted implicitly to a
                        ' number before the subtraction.
                        iTag = CInt(dtrCategory.Item("Index").ToString() - 1)
                        m_arrDBTagDI(iTag).Index = CInt(dtrCategory.Item("Index").ToString())
                        m_arrDBTagDI(iTag).Tags = dtrCategory.Item("Tags").ToString()
                        m_arrDBTagDI(iTag).Category = dtrCategory.Item("Category").ToString()
                        m_arrDBTagDI(iTag).sAlias = dtrCategory.Item("sAlias").ToString()

                    ElseIf Mid(dtrCategory.Item("Tags").ToString(), 1, 1) = "Q" Then
                        ' Q rows start at 257, so Q0 goes to slot 0 and Q127 at Index 384 goes to
                        ' slot 127.
                        iTag = CInt(dtrCategory.Item("Index").ToString() - 257)
                        m_arrDBTagDQ(iTag).Index = CInt(dtrCategory.Item("Index").ToString())
                        m_arrDBTagDQ(iTag).Tags = dtrCategory.Item("Tags").ToString()
                        m_arrDBTagDQ(iTag).Category = dtrCategory.Item("Category").ToString()
                        m_arrDBTagDQ(iTag).sAlias = dtrCategory.Item("sAlias").ToString()

                    ElseIf Mid(dtrCategory.Item("Tags").ToString(), 1, 1) = "M" Then
                        iTag = CInt(dtrCategory.Item("Index").ToString() - 385)
                        m_arrDBTagDFlag(iTag).Index = CInt(dtrCategory.Item("Index").ToString())
                        m_arrDBTagDFlag(iTag).Tags = dtrCategory.Item("Tags").ToString()
                        m_arrDBTagDFlag(iTag).Category = dtrCategory.Item("Category").ToString()
                        m_arrDBTagDFlag(iTag).sAlias = dtrCategory.Item("sAlias").ToString()

                    ElseIf Mid(dtrCategory.Item("Tags").ToString(), 1, 2) = "RM" Then
                        ' For example, a row with Index 900 and tag RM3 maps to slot 900 - 897 =
                        ' 3.
                        iTag = CInt(dtrCategory.Item("Index").ToString() - 897)
                        m_arrDBTagDFlagRM(iTag).Index = CInt(dtrCategory.Item("Index").ToString())
                        m_arrDBTagDFlagRM(iTag).Tags = dtrCategory.Item("Tags").ToString()
                        m_arrDBTagDFlagRM(iTag).Category = dtrCategory.Item("Category").ToString()
                        m_arrDBTagDFlagRM(iTag).sAlias = dtrCategory.Item("sAlias").ToString()

                    ElseIf Mid(dtrCategory.Item("Tags").ToString(), 1, 2) = "AI" Then
                        ' AI0 seeded at Index 1153 lands in slot 0, and AI63 at 1216 lands in slot
                        ' 63.
                        iTag = CInt(dtrCategory.Item("Index").ToString() - 1153)
                        m_arrDBTagAI(iTag).Index = CInt(dtrCategory.Item("Index").ToString())
                        m_arrDBTagAI(iTag).Tags = dtrCategory.Item("Tags").ToString()
                        m_arrDBTagAI(iTag).Category = dtrCategory.Item("Category").ToString()
                        m_arrDBTagAI(iTag).sAlias = dtrCategory.Item("sAlias").ToString()

                    ElseIf Mid(dtrCategory.Item("Tags").ToString(), 1, 2) = "AQ" Then
                        iTag = CInt(dtrCategory.Item("Index").ToString() - 1217)
                        m_arrDBTagAQ(iTag).Index = CInt(dtrCategory.Item("Index").ToString())
                        m_arrDBTagAQ(iTag).Tags = dtrCategory.Item("Tags").ToString()
                        m_arrDBTagAQ(iTag).Category = dtrCategory.Item("Category").ToString()
                        m_arrDBTagAQ(iTag).sAlias = dtrCategory.Item("sAlias").ToString()

                    ElseIf Mid(dtrCategory.Item("Tags").ToString(), 1, 2) = "AM" Then
                        ' AM rows begin at 1249, so AM0 goes to slot 0 and AM511 at Index 1760
                        ' goes to slot 511.
                        iTag = CInt(dtrCategory.Item("Index").ToString() - 1249)
                        m_arrDBTagAFlag(iTag).Index = CInt(dtrCategory.Item("Index").ToString())
                        m_arrDBTagAFlag(iTag).Tags = dtrCategory.Item("Tags").ToString()
                        m_arrDBTagAFlag(iTag).Category = dtrCategory.Item("Category").ToString()
                        m_arrDBTagAFlag(iTag).sAlias = dtrCategory.Item("sAlias").ToString()

                    ElseIf Mid(dtrCategory.Item("Tags").ToString(), 1, 3) = "RAM" Then
                        ' The RAM offset of 1761 matches the seeding order, where RAM follows the
                        ' 512 AM rows.
                        iTag = CInt(dtrCategory.Item("Index").ToString() - 1761)
                        m_arrDBTagAFlagRAM(iTag).Index = CInt(dtrCategory.Item("Index").ToString())
                        m_arrDBTagAFlagRAM(iTag).Tags = dtrCategory.Item("Tags").ToString()
                        m_arrDBTagAFlagRAM(iTag).Category = dtrCategory.Item("Category").ToString()
                        m_arrDBTagAFlagRAM(iTag).sAlias = dtrCategory.Item("sAlias").ToString()
                    End If
                End If
            Loop
            ' The reader is closed only on this path, which is also the only path that opens it.
            dtrCategory.Close()

        End If
    End Sub

    ''' <summary>
    ''' Resets every slot of all eight per-type tag arrays to Index 0 and empty strings. Each array
    ''' must already be allocated, because UBound is taken on it.
    ''' </summary>
    Private Sub EraseTagInfo()
        Dim i As Integer

        For i = 0 To UBound(m_arrDBTagDI)
            m_arrDBTagDI(i).Index = 0
            m_arrDBTagDI(i).Tags = ""
            m_arrDBTagDI(i).Category = ""
            m_arrDBTagDI(i).sAlias = ""
        Next
        For i = 0 To UBound(m_arrDBTagDQ)
            m_arrDBTagDQ(i).Index = 0
            m_arrDBTagDQ(i).Tags = ""
            m_arrDBTagDQ(i).Category = ""
            m_arrDBTagDQ(i).sAlias = ""
        Next
        For i = 0 To UBound(m_arrDBTagDFlag)
            m_arrDBTagDFlag(i).Index = 0
            m_arrDBTagDFlag(i).Tags = ""
            m_arrDBTagDFlag(i).Category = ""
            m_arrDBTagDFlag(i).sAlias = ""
        Next
        For i = 0 To UBound(m_arrDBTagDFlagRM)
            m_arrDBTagDFlagRM(i).Index = 0
            m_arrDBTagDFlagRM(i).Tags = ""
            m_arrDBTagDFlagRM(i).Category = ""
            m_arrDBTagDFlagRM(i).sAlias = ""
        Next
        For i = 0 To UBound(m_arrDBTagAI)
            m_arrDBTagAI(i).Index = 0
            m_arrDBTagAI(i).Tags = ""
            m_arrDBTagAI(i).Category = ""
            m_arrDBTagAI(i).sAlias = ""
        Next
        For i = 0 To UBound(m_arrDBTagAQ)
            m_arrDBTagAQ(i).Index = 0
            m_arrDBTagAQ(i).Tags = ""
            m_arrDBTagAQ(i).Category = ""
            m_arrDBTagAQ(i).sAlias = ""
        Next
        For i = 0 To UBound(m_arrDBTagAFlag)
            m_arrDBTagAFlag(i).Index = 0
            m_arrDBTagAFlag(i).Tags = ""
            m_arrDBTagAFlag(i).Category = ""
            m_arrDBTagAFlag(i).sAlias = ""
        Next
        For i = 0 To UBound(m_arrDBTagAFlagRAM)
            m_arrDBTagAFlagRAM(i).Index = 0
            m_arrDBTagAFlagRAM(i).Tags = ""
            m_arrDBTagAFlagRAM(i).Category = ""
            m_arrDBTagAFlagRAM(i).sAlias = ""
        Next
    End Sub

    ''' <summary>
    ''' One main category. Its sMainID is the key that structSub.sMainID is compared with when the
    ''' sub category list is built.
    ''' </summary>
    Public Structure structMain
        Public sMainID As String
        Public sMDesc As String
    End Structure

    ''' <summary>
    ''' One sub category, linked to its main category through sMainID; only sDesc is shown in the
    ''' combo box.
    ''' </summary>
    Public Structure structSub
        Public sMainID As String
        Public sSubID As String
        Public sDesc As String
    End Structure

    ''' <summary>
    ''' One TagName row as loaded into the per-type arrays. An Index of 0 marks a slot cleared by
    ''' EraseTagInfo and not filled from a categorised row.
    ''' </summary>
    Public Structure structTagCategory
        Public Index As Integer
        Public Tags As String
        Public Category As String
        Public sAlias As String
    End Structure

    ''' <summary>
    ''' Pairs a tag name with its one-based position in m_arrDBTagIndexMapping, so Index is always
    ''' the slot number plus one.
    ''' </summary>
    Public Structure structTagIndexMapping
        Public Tags As String
        Public Index As Integer
    End Structure

End Class
