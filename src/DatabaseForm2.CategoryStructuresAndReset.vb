' Rebuilds the category combo boxes and the per-station tag tables of the database form.
' ResetCategory fills the main combo with "All" plus each main category description, and the sub
' combo with the sub categories linked to them. It then lays out a fixed 1504-entry tag numbering
' across the I, Q, M, AI, AQ and AM ranges, numbered from 1. Next it reads the TagName rows for
' the station in cboDBSNum, seeds default rows when the station has none, and copies each
' categorised row into one of six per-kind arrays at a slot derived from its Index. EraseTagInfo
' clears those six arrays first so entries from a previously loaded station do not linger.
Imports System.Data.OleDb
Imports System.Math
Imports Microsoft.Office.Interop

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

#Region "Structure for DB5288"
    ''' <summary>
    ''' Pairs a tag name such as "Q3" with its 1-based position in the combined tag numbering built
    ''' by ResetCategory.
    ''' </summary>
    Structure structTagIndexMapping
        Dim Tags As String
        Dim Index As Integer
    End Structure

    ''' <summary>
    ''' Holds one TagName row: Index and Tags locate the tag, and Category and sAlias carry its
    ''' assigned values. After EraseTagInfo, a slot with Index 0 and empty strings marks an unused
    ''' entry.
    ''' </summary>
    Structure structTagCategory
        Dim Index As Integer
        Dim Tags As String
        Dim Category As String
        Dim sAlias As String
    End Structure

    ''' <summary>
    ''' Describes a main category; sMainID is the key that structSub.sMainID refers to.
    ''' </summary>
    Structure structMain
        Dim sMainID As String
        Dim sMDesc As String
    End Structure

    ''' <summary>
    ''' Describes a sub category, linked to its parent main category through sMainID.
    ''' </summary>
    Structure structSub
        Dim sMainID As String
        Dim sSubID As String
        Dim sDesc As String
    End Structure

#End Region

#Region "Reset Category Combo Box"
    Private Sub ResetCategory()
        Dim iTagNum As Integer
        Dim iTagIndex As Integer

        Dim Kstme As Integer
        Dim Lstme As Integer
        Dim iDFlagSlot As Integer

        Dim iAISlot As Integer
        Dim iAQSlot As Integer
        Dim iAFlagSlot As Integer

        Dim tmpCom As OleDbCommand
        Dim tmpDR As OleDbDataReader
        Dim tmpSQL As String
        Dim tmpI As Integer

        Dim sM_ID As String
        Dim sM_DESC As String
        Dim sS_DESC As String

        '==== Initial DB Main & Sub Struct =====
        InitialDBMainStruct()
        InitialDBSubStruct()

        ' The Database and HistTrend combos and the history pens are rebuilt only once per
        ' database file change; clearing the flag afterwards stops later resets from repeating
        ' that work.
        If (m_flgDBFileChanged = True) Then 'can't remove, because when file changed it need.
            InitComboBox("Database")
            InitComboBox("HistTrend")
            SetHistPens()

            m_flgDBFileChanged = False
        End If

        '########################## Main Category Init ###########################
        cboMCateDB.Items.Clear()
        cboMCateDB.Items.Add("All")
        cboMCateDB.Text = "All"

        '########################## Sub Category Init ############################
        cboSCateDB.Items.Clear()
        cboSCateDB.Text = ""


        ' Starting at -1 and incrementing before use makes the first array slot 0, while each
        ' entry's Index is slot + 1, so the numbering stored in the entries is 1-based.
        iTagIndex = -1       '<<<---- for control index statrt from 0

        ' The ranges are laid out back to back: I0-I255 get Index 1-256, Q0-Q127 get 257-384,
        ' M0-M511 get 385-896, AI0-AI63 get 897-960, AQ0-AQ31 get 961-992 and AM0-AM511 get
        ' 993-1504. m_arrDBTagIndexMapping must therefore hold at least 1504 entries (slots
        ' 0-1503).
        For iTagNum = 0 To 255
            iTagIndex += 1

            m_arrDBTagIndexMapping(iTagIndex).Tags = "I" & iTagNum
            m_arrDBTagIndexMapping(iTagIndex).Index = iTagIndex + 1

        Next

        For iTagNum = 0 To 127
            iTagIndex += 1

            m_arrDBTagIndexMapping(iTagIndex).Tags = "Q" & iTagNum
            m_arrDBTagIndexMapping(iTagIndex).Index = iTagIndex + 1

        Next

        For iTagNum = 0 To 511
            iTagIndex += 1

            m_arrDBTagIndexMapping(iTagIndex).Tags = "M" & iTagNum
            m_arrDBTagIndexMapping(iTagIndex).Index = iTagIndex + 1

        Next

        For iTagNum = 0 To 63
            iTagIndex += 1

            m_arrDBTagIndexMapping(iTagIndex).Tags = "AI" & iTagNum
            m_arrDBTagIndexMapping(iTagIndex).Index = iTagIndex + 1

        Next

        For iTagNum = 0 To 31
            iTagIndex += 1

            m_arrDBTagIndexMapping(iTagIndex).Tags = "AQ" & iTagNum
            m_arrDBTagIndexMapping(iTagIndex).Index = iTagIndex + 1

        Next

        For iTagNum = 0 To 511
            iTagIndex += 1

            m_arrDBTagIndexMapping(iTagIndex).Tags = "AM" & iTagNum
            m_arrDBTagIndexMapping(iTagIndex).Index = iTagIndex + 1

        Next

        ' With no main categories the method returns here, so the TagName query and the tag arrays
        ' below are skipped and keep whatever they held before.
        If (m_arrDBCateMain Is Nothing) = True Then
            Exit Sub
        End If
        '######################## Category Related Combo Box Init Start ##############################
        For Kstme = 0 To UBound(m_arrDBCateMain)
            sM_ID = m_arrDBCateMain(Kstme).sMainID
            sM_DESC = m_arrDBCateMain(Kstme).sMDesc
            cboMCateDB.Items.Add(sM_DESC)
            ' The sub combo lists the sub categories of every main category, grouped in
            ' main-category order, not only those of the selected one. A sub whose sMainID matches
            ' no main entry is left out.
            If (m_arrDBCateSub Is Nothing) = False Then
                For Lstme = 0 To UBound(m_arrDBCateSub)
                    If m_arrDBCateSub(Lstme).sMainID = sM_ID Then
                        sS_DESC = m_arrDBCateSub(Lstme).sDesc
                        cboSCateDB.Items.Add(sS_DESC)
                    End If
                Next
            End If
        Next
        ' Rows are fetched per station, with the station number from cboDBSNum passed as a
        ' positional parameter; ordering by Index returns them in the layout order above.
        tmpSQL = "Select Index, Tags, Category, sAlias From TagName Where SNum=? Order By Index"
        tmpCom = New OleDbCommand(tmpSQL, g_cnControl)
        tmpCom.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
        tmpDR = tmpCom.ExecuteReader
        ' A station with no TagName rows gets one default row per tag with empty Category and
        ' sAlias. The numbering matches the mapping loops: iTagIndex restarts at 0 and is
        ' incremented before each insert, so indices run from 1 to 1504.
        If tmpDR.HasRows = False Then
            iTagIndex = 0
            ' Each tag range has its own Try, so a failed insert ends only that range's loop and
            ' shows a message naming the station, and the next range is still attempted.
            Try

                For tmpI = 0 To 255
                    iTagIndex += 1
                    ' Only the station number is a parameter; the index and tag name are built
                    ' into the SQL text. The five values are written positionally, so they must
                    ' follow the table's column order.
                    tmpSQL = "Insert Into TagName Values(?," & iTagIndex & ",'I" & tmpI & "','','')"
                    tmpCom = New OleDbCommand(tmpSQL, g_cnControl)
                    tmpCom.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
                    Lstme = tmpCom.ExecuteNonQuery()

                Next


            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show("Tag rows for station " & cboDBSNum.Text & " were not fully created: " & ex.Message)
            End Try
            Try

                For tmpI = 0 To 127
                    iTagIndex += 1
                    tmpSQL = "Insert Into TagName Values(?," & iTagIndex & ",'Q" & tmpI & "','','')"
                    tmpCom = New OleDbCommand(tmpSQL, g_cnControl)
                    tmpCom.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
                    Lstme = tmpCom.ExecuteNonQuery()

                Next


            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show("Tag rows for station " & cboDBSNum.Text & " were not fully created: " & ex.Message)
            End Try
            Try

                For tmpI = 0 To 511
                    iTagIndex += 1
                    tmpSQL = "Insert Into TagName Values(?," & iTagIndex & ",'M" & tmpI & "','','')"
                    tmpCom = New OleDbCommand(tmpSQL, g_cnControl)
                    tmpCom.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
                    Lstme = tmpCom.ExecuteNonQuery()

                Next


            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show("Tag rows for station " & cboDBSNum.Text & " were not fully created: " & ex.Message)
            End Try
            Try

                For tmpI = 0 To 63
                    iTagIndex += 1
                    tmpSQL = "Insert Into TagName Values(?," & iTagIndex & ",'AI" & tmpI & "','','')"
                    tmpCom = New OleDbCommand(tmpSQL, g_cnControl)
                    tmpCom.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
                    Lstme = tmpCom.ExecuteNonQuery()

                Next


            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show("Tag rows for station " & cboDBSNum.Text & " were not fully created: " & ex.Message)
            End Try
            Try

                For tmpI = 0 To 31
                    iTagIndex += 1
                    tmpSQL = "Insert Into TagName Values(?," & iTagIndex & ",'AQ" & tmpI & "','','')"
                    tmpCom = New OleDbCommand(tmpSQL, g_cnControl)
                    tmpCom.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
                    Lstme = tmpCom.ExecuteNonQuery()

                Next


            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show("Tag rows for station " & cboDBSNum.Text & " were not fully created: " & ex.Message)
            End Try
            Try

                For tmpI = 0 To 511
                    iTagIndex += 1
                    tmpSQL = "Insert Into TagName Values(?," & iTagIndex & ",'AM" & tmpI & "','','')"
                    tmpCom = New OleDbCommand(tmpSQL, g_cnControl)
                    tmpCom.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
                    Lstme = tmpCom.ExecuteNonQuery()

                Next


            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show("Tag rows for station " & cboDBSNum.Text & " were not fully created: " & ex.Message)
            End Try

        End If

        '================ Get Tag Information =================
        EraseTagInfo()

        ' The reader was opened before any inserts, so for a newly seeded station it has no rows
        ' and the arrays stay cleared. Otherwise each row with a non-empty Category is stored, and
        ' uncategorised rows leave their slot blank.
        Do While tmpDR.Read

            If tmpDR("Category").ToString() <> "" Then
                ' Prefixes are checked on one character for I, Q and M and on two for AI, AQ and
                ' AM. Because the analog names start with A, they never match the single-letter
                ' tests, and a row with any other prefix is ignored.
                If Mid(tmpDR("Tags").ToString(), 1, 1) = "I" Then
                    ' The slot is Index minus the first Index of the range; Index goes through
                    ' CDbl before CInt, so numeric text such as "5.0" is accepted. Example: I0 has
                    ' Index 1, giving slot 0.
                    Kstme = CInt(CDbl(tmpDR("Index").ToString()) - 1)

                    m_arrDBTagDI(Kstme).Index = CInt(tmpDR("Index").ToString())
                    m_arrDBTagDI(Kstme).Tags = tmpDR("Tags").ToString()
                    m_arrDBTagDI(Kstme).Category = tmpDR("Category").ToString()
                    m_arrDBTagDI(Kstme).sAlias = tmpDR("sAlias").ToString()

                ElseIf Mid(tmpDR("Tags").ToString(), 1, 1) = "Q" Then
                    ' Q tags start at Index 257, so Q0 lands in slot 0 and Q127 (Index 384) in
                    ' slot 127.
                    Lstme = CInt(CDbl(tmpDR("Index").ToString()) - 257)

                    m_arrDBTagDQ(Lstme).Index = CInt(tmpDR("Index").ToString())
                    m_arrDBTagDQ(Lstme).Tags = tmpDR("Tags").ToString()
                    m_arrDBTagDQ(Lstme).Category = tmpDR("Category").ToString()
                    m_arrDBTagDQ(Lstme).sAlias = tmpDR("sAlias").ToString()

                ElseIf Mid(tmpDR("Tags").ToString(), 1, 1) = "M" Then
                    ' M tags start at Index 385, so M10 (Index 395) lands in slot 10.
                    iDFlagSlot = CInt(CDbl(tmpDR("Index").ToString()) - 385)

                    m_arrDBTagDFlag(iDFlagSlot).Index = CInt(tmpDR("Index").ToString())
                    m_arrDBTagDFlag(iDFlagSlot).Tags = tmpDR("Tags").ToString()
                    m_arrDBTagDFlag(iDFlagSlot).Category = tmpDR("Category").ToString()
                    m_arrDBTagDFlag(iDFlagSlot).sAlias = tmpDR("sAlias").ToString()

                ElseIf Mid(tmpDR("Tags").ToString(), 1, 2) = "AI" Then
                    ' Example: AI5 has Index 897 + 5 = 902, so 902 - 897 puts it in slot 5. The
                    ' arithmetic relies on the stored Index following the 1504-entry layout.
                    iAISlot = CInt(CDbl(tmpDR("Index").ToString()) - 897)

                    m_arrDBTagAI(iAISlot).Index = CInt(tmpDR("Index").ToString())
                    m_arrDBTagAI(iAISlot).Tags = tmpDR("Tags").ToString()
                    m_arrDBTagAI(iAISlot).Category = tmpDR("Category").ToString()
                    m_arrDBTagAI(iAISlot).sAlias = tmpDR("sAlias").ToString()

                ElseIf Mid(tmpDR("Tags").ToString(), 1, 2) = "AQ" Then
                    ' AQ tags start at Index 961, so AQ31 (Index 992) lands in slot 31.
                    iAQSlot = CInt(CDbl(tmpDR("Index").ToString()) - 961)

                    m_arrDBTagAQ(iAQSlot).Index = CInt(tmpDR("Index").ToString())
                    m_arrDBTagAQ(iAQSlot).Tags = tmpDR("Tags").ToString()
                    m_arrDBTagAQ(iAQSlot).Category = tmpDR("Category").ToString()
                    m_arrDBTagAQ(iAQSlot).sAlias = tmpDR("sAlias").ToString()

                ElseIf Mid(tmpDR("Tags").ToString(), 1, 2) = "AM" Then
                    ' AM tags start at Index 993, so AM0 lands in slot 0 and AM511 (Index 1504) in
                    ' slot 511.
                    iAFlagSlot = CInt(CDbl(tmpDR("Index").ToString()) - 993)

                    m_arrDBTagAFlag(iAFlagSlot).Index = CInt(tmpDR("Index").ToString())
                    m_arrDBTagAFlag(iAFlagSlot).Tags = tmpDR("Tags").ToString()
                    m_arrDBTagAFlag(iAFlagSlot).Category = tmpDR("Category").ToString()
                    m_arrDBTagAFlag(iAFlagSlot).sAlias = tmpDR("sAlias").ToString()
                End If

            End If


        Loop
        tmpDR.Close()

    End Sub

    ''' <summary>
    ''' Resets every slot of the six tag arrays to Index 0 and empty strings. UBound requires each
    ''' array to be already allocated. ResetCategory calls this just before reading the station's
    ''' rows, so only the current station's categorised tags remain afterwards.
    ''' </summary>
    Private Sub EraseTagInfo()
        Dim iDI As Integer
        Dim iDQ As Integer
        Dim iDFlag As Integer

        Dim iAI As Integer
        Dim iAQ As Integer
        Dim iAFlag As Integer

        For iDI = 0 To UBound(m_arrDBTagDI)
            m_arrDBTagDI(iDI).Index = 0
            m_arrDBTagDI(iDI).Tags = ""
            m_arrDBTagDI(iDI).Category = ""
            m_arrDBTagDI(iDI).sAlias = ""

        Next

        For iDQ = 0 To UBound(m_arrDBTagDQ)
            m_arrDBTagDQ(iDQ).Index = 0
            m_arrDBTagDQ(iDQ).Tags = ""
            m_arrDBTagDQ(iDQ).Category = ""
            m_arrDBTagDQ(iDQ).sAlias = ""

        Next

        For iDFlag = 0 To UBound(m_arrDBTagDFlag)
            m_arrDBTagDFlag(iDFlag).Index = 0
            m_arrDBTagDFlag(iDFlag).Tags = ""
            m_arrDBTagDFlag(iDFlag).Category = ""
            m_arrDBTagDFlag(iDFlag).sAlias = ""

        Next

        For iAI = 0 To UBound(m_arrDBTagAI)
            m_arrDBTagAI(iAI).Index = 0
            m_arrDBTagAI(iAI).Tags = ""
            m_arrDBTagAI(iAI).Category = ""
            m_arrDBTagAI(iAI).sAlias = ""
        Next

        For iAQ = 0 To UBound(m_arrDBTagAQ)
            m_arrDBTagAQ(iAQ).Index = 0
            m_arrDBTagAQ(iAQ).Tags = ""
            m_arrDBTagAQ(iAQ).Category = ""
            m_arrDBTagAQ(iAQ).sAlias = ""
        Next

        For iAFlag = 0 To UBound(m_arrDBTagAFlag)
            m_arrDBTagAFlag(iAFlag).Index = 0
            m_arrDBTagAFlag(iAFlag).Tags = ""
            m_arrDBTagAFlag(iAFlag).Category = ""
            m_arrDBTagAFlag(iAFlag).sAlias = ""
        Next

    End Sub


#End Region

End Class
