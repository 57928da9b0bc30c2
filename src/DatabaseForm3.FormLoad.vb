' Runs the form's startup: it reads a serial number from the PLC over Modbus and uses it to load
' the primary and secondary category grids. It makes sure the TagName, TrendHist and TrendRealTime
' tables hold rows for that serial, seeding them on first use. It then builds the tag-to-index
' maps, copies each categorised TagName row into paired f_ and m_ arrays by tag prefix, and sets
' default filter values, language strings and display choices. The serial number in m_sSNum is the
' key shared by every query here, so it is read before any table is touched. Option Strict Off is
' what lets the text of the Index column be used directly in arithmetic below.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports AxOWC11.AxChartSpace
Imports Microsoft.Office.Interop.Owc11
Imports System.Reflection
Imports System.Management
Imports System.Threading


Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps run in a fixed order: state reset, serial read, grid fill, table seeding, array
    ''' load, UI defaults, the tab handler call, and finally the timer and m_flgLoaded. A failure
    ''' while seeding either trend table leaves through Exit Sub, so the timer is not started and
    ''' m_flgLoaded stays unset.
    ''' </summary>
    Private Sub frmDB5388_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim j As Integer
        'Label initialization
        m_iMainCurrentRow = 0
        ' Main, sub and tag editors each start at row 0 with no pending action. The status
        ' prefixes are stored on their own and get "None" appended for the first label text.
        m_sMainAction = ""
        m_sMainStatus = "Status : "
        lblMainStatus.Text = m_sMainStatus & "None"

        m_iSubCurrentRow = 0
        m_sSubAction = ""
        m_sSubStatus = "Status : "
        lblSubStatus.Text = m_sSubStatus & "None"

        m_iCurrentRow = 0
        m_sAction = ""
        m_sTagStatus = "Status : "

        ' lblStatusTag is built from two language strings rather than from the stored prefix used
        ' for the other two labels.
        lblStatusTag.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
        g_flgExitRowEnter = True

        Dim sInitialMsg As String = ""
        Dim s, t, u, v, w, x, y As String
        Dim i_a As Integer
        Dim k, m, n, o, iTagA, iTagRA As Integer

        'FYI : insert into TagName Values('SNum',Index,'Tags','Category','sAlias')
        System.Threading.Thread.Sleep(1)

        'Get Serial Number from PLC by Polling
        If UseTcp Then

            ' Function 03 read of 6 registers starting at 214; the reply text is parsed below as
            ' the serial number. TCP takes priority over the serial protocol setting.
            sInitialMsg = Modbus03H_TCP(f_iStation, 214, 6, False)

        Else

            ' If the protocol is neither RTU nor ASCII, sInitialMsg stays empty and the serial
            ' number becomes an empty string.
            If f_sProtocol = "RTU" Then
                sInitialMsg = Modbus03H_RTU(f_iStation, 214, 6, False)
            ElseIf f_sProtocol = "ASCII" Then
                sInitialMsg = Modbus03H_ASCII(f_iStation, 214, 6, False)
            End If

        End If

        'Sample : 00 2E 65 00 02 00 20 82 01 00 00 00
        s = Mid(sInitialMsg, 1, 4)
        ' Mid does not fail on a short reply: pieces past its end are just empty, so a short reply
        ' yields a shorter serial.
        t = Mid(sInitialMsg, 5, 4)
        u = Mid(sInitialMsg, 9, 4)
        v = Mid(sInitialMsg, 13, 4)
        w = Mid(sInitialMsg, 17, 4)
        x = Mid(sInitialMsg, 21, 4)

        ' The six 4-character pieces are joined back in order, so for a full reply m_sSNum is its
        ' first 24 characters. This is the key for every TagName, category and trend query below.
        m_sSNum = s & t & u & v & w & x
        cboDBSNum.Text = m_sSNum

        InitialMainStruct()
        InitialSubStruct()
        InitialDBMainStruct()
        InitialDBSubStruct()

        ' The tab controls are sized from the client area, with the inner one kept 43 pixels
        ' shorter and 25 narrower than the outer so it fits inside it.
        SSTabMain.Height = Me.ClientSize.Height - 35
        SSTabMain.Width = Me.ClientSize.Width - 15
        SSTabMain.Font = g_fFontA9

        SSTabController.Height = SSTabMain.Height - 43
        SSTabController.Width = SSTabMain.Width - 25

        'Pass two important parameter to another module
        m_objMainKey = MainID
        ' Main and sub editors use their ID as key and their description as focus; the TagName
        ' editor uses Tags for both.
        m_objMainUpdateFocus = MDesc

        m_objSubKey = SubID
        m_objSubUpdateFocus = SDesc

        m_sTableName = "TagName"
        m_objKey = Tags
        m_objUpdateFocus = Tags

        'Initial Year Month Day
        m_sYear = Now.Year
        m_sMonth = Now.Month
        ' Month and day are zero-padded to two characters, e.g. 7 becomes "07" while 12 stays as
        ' is.
        m_sMonth = IIf(Len(m_sMonth) = 2, m_sMonth, "0" & m_sMonth)

        m_sDay = Now.Day
        m_sDay = IIf(Len(m_sDay) = 2, m_sDay, "0" & m_sDay)

        'Fill data into GridCategoryMain, and Display data on grpMainClass
        m_sMainTableName = "CategoryPrimary"
        ' Quotes in the serial are doubled so the SQL literal stays valid. The trailing space lets
        ' the Order By clause follow directly, and m_sMainAnd is empty, so the first load adds no
        ' extra filter.
        m_sMainSelectFrom = "Select * From " & m_sMainTableName & " Where sNum='" & m_sSNum.Replace("'", "''") & "' "
        m_sMainAnd = ""
        m_sMainOrderBy = "Order By MDesc"
        ' The table is filled before gs_DisplayRecord reads it, using the same row count and
        ' current row variables.
        gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd & m_sMainOrderBy, m_iMainRowCount, True)
        gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)

        'Fill data into GridCategorySub, and Display data on grpSubClass
        m_sSubTableName = "CategorySecondary"
        ' The sub query is kept as separate pieces in these fields: select, where, the "And
        ' MainID=" head with MainID as its value source, and order. GetSubQuery("") is called only
        ' after all of them are set.
        m_sSubSelectFrom = "Select SubID, SDesc From " & m_sSubTableName
        m_sSubWhere = " Where sNum='" & m_sSNum.Replace("'", "''") & "' "
        m_sSubAndHead1 = "And MainID="
        m_objSubAnd1 = MainID
        m_sSubOrderBy = "Order By SDesc"

        gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)

        gs_SetControlsEnabled(grpMainClass, btnCommit1, btnRollBack1, True)
        gs_SetControlsEnabled(grpSubClass, btnCommit2, btnRollBack2, True)

        Dim SelectSQL As String
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader

        Dim idTagName As Integer
        Dim ret As Integer
        Dim idxTags As Integer

        ' Reads the stored tags for this serial, ordered by Index. Rows seeded below carry an
        ' empty Category, so the load loop further down would skip them in any case.
        SelectSQL = "Select Index, Tags, Category, sAlias From TagName Where SNum=? Order By Index"

        cmd = New OleDbCommand(SelectSQL, g_cnControl)
        cmd.Parameters.AddWithValue("SNum", m_sSNum)
        dr = cmd.ExecuteReader

        ' On first use of a serial, 2016 TagName rows are written, one per tag. Index runs from 1
        ' to 2016 in the order I, Q, M, RM, AI, AQ, AM, RAM, with Category and sAlias left empty.
        If Not dr.HasRows Then
            'TagName doesn't have record, Alias by Serial Number
            Try
                ' I0 to I255 take Index 1 to 256.
                For i As Integer = 0 To 255    '0~255 = 0~0xFF, Modbus 0x00~0xFF
                    idTagName = idTagName + 1
                    ' Columns follow the FYI order above: SNum bound to the ? parameter, then
                    ' Index, the tag name, and empty Category and sAlias.
                    SelectSQL = "Insert Into TagName Values(?," & idTagName & ",'I" & i & "','','')"
                    cmd = New OleDbCommand(SelectSQL, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)
                    ret = cmd.ExecuteNonQuery()
                Next i
            Catch ExceptionErr As Exception
                ' A failed insert ends only this group's loop. The exception is swallowed, and the
                ' next group still runs with idTagName continuing from where it stopped.
                SelectSQL = SelectSQL
            End Try

            Try
                ' Q0 to Q127 take Index 257 to 384.
                For i As Integer = 0 To 127    '0~127 = 0~0x7F, Modbus 0x00~0x7F
                    idTagName = idTagName + 1
                    SelectSQL = "Insert Into TagName Values(?," & idTagName & ",'Q" & i & "','','')"
                    cmd = New OleDbCommand(SelectSQL, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)
                    ret = cmd.ExecuteNonQuery()
                Next i
            Catch ExceptionErr As Exception
                SelectSQL = SelectSQL
            End Try

            Try
                ' M0 to M511 take Index 385 to 896.
                For i As Integer = 0 To 511   '0~511 = 0~0x1FF, Modbus 0x000~0x1FF
                    idTagName = idTagName + 1
                    SelectSQL = "Insert Into TagName Values(?," & idTagName & ",'M" & i & "','','')"
                    cmd = New OleDbCommand(SelectSQL, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)
                    ret = cmd.ExecuteNonQuery()
                Next i
            Catch ExceptionErr As Exception
                SelectSQL = SelectSQL
            End Try

            Try
                ' RM0 to RM255 take Index 897 to 1152.
                For i As Integer = 0 To 255   '0~255 = 0~0xFF, Modbus 0xF100~0xF1FF
                    idTagName = idTagName + 1
                    SelectSQL = "Insert Into TagName Values(?," & idTagName & ",'RM" & i & "','','')"
                    cmd = New OleDbCommand(SelectSQL, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)
                    ret = cmd.ExecuteNonQuery()
                Next i
            Catch ExceptionErr As Exception
                SelectSQL = SelectSQL
            End Try

            'D  - 0x1300 ~ 0x1577 (Total 630) 
            'AI - 0x1000~0x103F (Total 64)
            'AQ - 0x1200~0x121F (Total 32)
            'AM - 0x1400~0x15FF (Total 512)
            '.0~.31, 0x0000~0x01FF, Modbus 0x1400~0x15FF
            Try
                ' AI0 to AI63 take Index 1153 to 1216.
                For i As Integer = 0 To 63   '0~63 = 0~0x3F, Modbus 0x1000~0x103F
                    idTagName = idTagName + 1
                    SelectSQL = "Insert Into TagName Values(?," & idTagName & ",'AI" & i & "','','')"
                    cmd = New OleDbCommand(SelectSQL, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)
                    ret = cmd.ExecuteNonQuery()
                Next i
            Catch ExceptionErr As Exception
                SelectSQL = SelectSQL
            End Try

            Try
                ' AQ0 to AQ31 take Index 1217 to 1248.
                For i As Integer = 0 To 31   '0~31 = 0~0x1F, Modbus 0x1200~0x121F
                    idTagName = idTagName + 1
                    SelectSQL = "Insert Into TagName Values(?," & idTagName & ",'AQ" & i & "','','')"
                    cmd = New OleDbCommand(SelectSQL, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)
                    ret = cmd.ExecuteNonQuery()
                Next i
            Catch ExceptionErr As Exception
                SelectSQL = SelectSQL
            End Try

            Try
                ' AM0 to AM511 take Index 1249 to 1760.
                For i As Integer = 0 To 511   '0~511 = 0~0x1FF, Modbus 0x1400~0x15FF
                    idTagName = idTagName + 1
                    SelectSQL = "Insert Into TagName Values(?," & idTagName & ",'AM" & i & "','','')"
                    cmd = New OleDbCommand(SelectSQL, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)
                    ret = cmd.ExecuteNonQuery()
                Next i
            Catch ExceptionErr As Exception
                SelectSQL = SelectSQL
            End Try

            Try
                ' RAM0 to RAM255 take Index 1761 to 2016, the last seeded row.
                For i As Integer = 0 To 255   '0~255 = 0~0xFF, Modbus 0x1700~0x17FF
                    idTagName = idTagName + 1
                    SelectSQL = "Insert Into TagName Values(?," & idTagName & ",'RAM" & i & "','','')"
                    cmd = New OleDbCommand(SelectSQL, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)
                    ret = cmd.ExecuteNonQuery()
                Next i
            Catch ExceptionErr As Exception
                SelectSQL = SelectSQL
            End Try

        End If

        'Initial Tag Name
        idxTags = -1
        ' Both mapping arrays are rebuilt on every load, whatever the database holds. Position p
        ' holds the tag whose Index is p + 1, mirroring the seeding order: position 256 is Q0 with
        ' Index 257, and position 2015 is RAM255. Each array therefore needs at least 2016
        ' entries.
        For i As Integer = 0 To 255   '0~255 = 0~0xFF, Modbus 0x00~0xFF
            idxTags = idxTags + 1
            f_arrTagIndexMapping(idxTags).Tags = "I" & i
            f_arrTagIndexMapping(idxTags).Index = idxTags + 1

            m_arrDBTagIndexMapping(idxTags).Tags = "I" & i
            m_arrDBTagIndexMapping(idxTags).Index = idxTags + 1
        Next i

        For i As Integer = 0 To 127    '0~127 = 0~0x7F, Modbus 0x00~0x7F
            idxTags = idxTags + 1
            f_arrTagIndexMapping(idxTags).Tags = "Q" & i
            f_arrTagIndexMapping(idxTags).Index = idxTags + 1

            m_arrDBTagIndexMapping(idxTags).Tags = "Q" & i
            m_arrDBTagIndexMapping(idxTags).Index = idxTags + 1
        Next i

        For i As Integer = 0 To 511   '0~511 = 0~0x1FF, Modbus 0x000~0x1FF
            idxTags = idxTags + 1
            f_arrTagIndexMapping(idxTags).Tags = "M" & i
            f_arrTagIndexMapping(idxTags).Index = idxTags + 1

            m_arrDBTagIndexMapping(idxTags).Tags = "M" & i
            m_arrDBTagIndexMapping(idxTags).Index = idxTags + 1
        Next i

        For i As Integer = 0 To 255  '0~255 = 0~0xFF, Modbus 0xF100~0xF1FF
            idxTags = idxTags + 1
            f_arrTagIndexMapping(idxTags).Tags = "RM" & i
            f_arrTagIndexMapping(idxTags).Index = idxTags + 1

            m_arrDBTagIndexMapping(idxTags).Tags = "RM" & i
            m_arrDBTagIndexMapping(idxTags).Index = idxTags + 1
        Next i

        'D  - 0x1300 ~ 0x1577 (Total 630) 
        'AI - 0x1000~0x103F (Total 64)
        'AQ - 0x1200~0x121F (Total 32)
        'AM - 0x1400~0x15FF (Total 512)
        '.0~.31, 0x0000~0x01FF, Modbus 0x1400~0x15FF

        For i As Integer = 0 To 63   '0~63 = 0~0x3F, Modbus 0x1000~0x103F
            idxTags = idxTags + 1
            f_arrTagIndexMapping(idxTags).Tags = "AI" & i
            f_arrTagIndexMapping(idxTags).Index = idxTags + 1

            m_arrDBTagIndexMapping(idxTags).Tags = "AI" & i
            m_arrDBTagIndexMapping(idxTags).Index = idxTags + 1
        Next i

        For i As Integer = 0 To 31  '0~31 = 0~0x1F, Modbus 0x1200~0x121F
            idxTags = idxTags + 1
            f_arrTagIndexMapping(idxTags).Tags = "AQ" & i
            f_arrTagIndexMapping(idxTags).Index = idxTags + 1

            m_arrDBTagIndexMapping(idxTags).Tags = "AQ" & i
            m_arrDBTagIndexMapping(idxTags).Index = idxTags + 1
        Next i

        For i As Integer = 0 To 511   '0~511 = 0~0x1FF, Modbus 0x1400~0x15FF
            idxTags = idxTags + 1
            f_arrTagIndexMapping(idxTags).Tags = "AM" & i
            f_arrTagIndexMapping(idxTags).Index = idxTags + 1

            m_arrDBTagIndexMapping(idxTags).Tags = "AM" & i
            m_arrDBTagIndexMapping(idxTags).Index = idxTags + 1
        Next i

        For i As Integer = 0 To 255   '0~255 = 0~0xFF, Modbus 0x1700~0x17FF
            idxTags = idxTags + 1
            f_arrTagIndexMapping(idxTags).Tags = "RAM" & i
            f_arrTagIndexMapping(idxTags).Index = idxTags + 1

            m_arrDBTagIndexMapping(idxTags).Tags = "RAM" & i
            m_arrDBTagIndexMapping(idxTags).Index = idxTags + 1
        Next i

        'This line will read first row

        Do While dr.Read

            ' Only tags that have been given a Category are copied into the arrays; uncategorised
            ' rows leave their slots as they were.
            If dr.Item("Category").ToString <> "" Then

                ' Single-letter prefixes are tested before the two- and three-letter ones. This
                ' works because RM, AI, AQ, AM and RAM all start with R or A. RAM is reached only
                ' because its first two letters, RA, fail the RM test.
                If Mid(dr.Item("Tags").ToString, 1, 1) = "I" Then   'I0~I255 = 0~255, Modbus 00~FF 
                    ' Index is read as text and converted implicitly. Each group's slot is Index
                    ' minus that group's first Index, e.g. I0 with Index 1 lands in slot 0.
                    i_a = dr.Item("Index").ToString - 1
                    f_arrTagDI(i_a).Index = dr.Item("Index").ToString
                    f_arrTagDI(i_a).Tags = dr.Item("Tags").ToString
                    f_arrTagDI(i_a).Category = dr.Item("Category").ToString
                    f_arrTagDI(i_a).sAlias = dr.Item("sAlias").ToString

                    ' The m_ arrays receive the same values as the f_ arrays, giving two separate
                    ' sets loaded from one row.
                    m_arrDBTagDI(i_a).Index = dr.Item("Index").ToString
                    m_arrDBTagDI(i_a).Tags = dr.Item("Tags").ToString
                    m_arrDBTagDI(i_a).Category = dr.Item("Category").ToString
                    m_arrDBTagDI(i_a).sAlias = dr.Item("sAlias").ToString

                ElseIf Mid(dr.Item("Tags").ToString, 1, 1) = "Q" Then 'Q0~Q127 = 256~383, Modbus 0100~017F
                    ' Example: Q43 has Index 300, so j = 300 - 257 = 43.
                    j = dr.Item("Index").ToString - 257
                    f_arrTagDQ(j).Index = dr.Item("Index").ToString
                    f_arrTagDQ(j).Tags = dr.Item("Tags").ToString
                    f_arrTagDQ(j).Category = dr.Item("Category").ToString
                    f_arrTagDQ(j).sAlias = dr.Item("sAlias").ToString

                    m_arrDBTagDQ(j).Index = dr.Item("Index").ToString
                    m_arrDBTagDQ(j).Tags = dr.Item("Tags").ToString
                    m_arrDBTagDQ(j).Category = dr.Item("Category").ToString
                    m_arrDBTagDQ(j).sAlias = dr.Item("sAlias").ToString

                ElseIf Mid(dr.Item("Tags").ToString, 1, 1) = "M" Then   'M0~M511 = 384~895, Modbus 000~1FF
                    ' M slot = Index - 385, e.g. M0 at Index 385 goes to slot 0.
                    k = dr.Item("Index").ToString - 385
                    f_arrTagDFlag(k).Index = dr.Item("Index").ToString
                    f_arrTagDFlag(k).Tags = dr.Item("Tags").ToString
                    f_arrTagDFlag(k).Category = dr.Item("Category").ToString
                    f_arrTagDFlag(k).sAlias = dr.Item("sAlias").ToString

                    m_arrDBTagDFlag(k).Index = dr.Item("Index").ToString
                    m_arrDBTagDFlag(k).Tags = dr.Item("Tags").ToString
                    m_arrDBTagDFlag(k).Category = dr.Item("Category").ToString
                    m_arrDBTagDFlag(k).sAlias = dr.Item("sAlias").ToString


                ElseIf Mid(dr.Item("Tags").ToString, 1, 2) = "RM" Then 'RM0~RM255 = 896~1151, Modbus F100~F1FF
                    ' RM slot = Index - 897, e.g. RM255 at Index 1152 goes to slot 255.
                    m = dr.Item("Index").ToString - 897
                    f_arrTagDFlagRM(m).Index = dr.Item("Index").ToString
                    f_arrTagDFlagRM(m).Tags = dr.Item("Tags").ToString
                    f_arrTagDFlagRM(m).Category = dr.Item("Category").ToString
                    f_arrTagDFlagRM(m).sAlias = dr.Item("sAlias").ToString

                    m_arrDBTagDFlagRM(m).Index = dr.Item("Index").ToString
                    m_arrDBTagDFlagRM(m).Tags = dr.Item("Tags").ToString
                    m_arrDBTagDFlagRM(m).Category = dr.Item("Category").ToString
                    m_arrDBTagDFlagRM(m).sAlias = dr.Item("sAlias").ToString

                ElseIf Mid(dr.Item("Tags").ToString, 1, 2) = "AI" Then  'AI0~AI63 = 1152~1215, Modbus 1000~103F
                    ' AI slot = Index - 1153, so AI63 at Index 1216 goes to slot 63.
                    n = dr.Item("Index").ToString - 1153
                    f_arrTagAI(n).Index = dr.Item("Index").ToString
                    f_arrTagAI(n).Tags = dr.Item("Tags").ToString
                    f_arrTagAI(n).Category = dr.Item("Category").ToString
                    f_arrTagAI(n).sAlias = dr.Item("sAlias").ToString

                    m_arrDBTagAI(n).Index = dr.Item("Index").ToString
                    m_arrDBTagAI(n).Tags = dr.Item("Tags").ToString
                    m_arrDBTagAI(n).Category = dr.Item("Category").ToString
                    m_arrDBTagAI(n).sAlias = dr.Item("sAlias").ToString

                ElseIf Mid(dr.Item("Tags").ToString, 1, 2) = "AQ" Then  'AQ0~AQ31 = 1216~1247, Modbus 1200~121F
                    ' AQ slot = Index - 1217, so AQ0 at Index 1217 is slot 0.
                    o = dr.Item("Index").ToString - 1217
                    f_arrTagAQ(o).Index = dr.Item("Index").ToString
                    f_arrTagAQ(o).Tags = dr.Item("Tags").ToString
                    f_arrTagAQ(o).Category = dr.Item("Category").ToString
                    f_arrTagAQ(o).sAlias = dr.Item("sAlias").ToString

                    m_arrDBTagAQ(o).Index = dr.Item("Index").ToString
                    m_arrDBTagAQ(o).Tags = dr.Item("Tags").ToString
                    m_arrDBTagAQ(o).Category = dr.Item("Category").ToString
                    m_arrDBTagAQ(o).sAlias = dr.Item("sAlias").ToString

                ElseIf Mid(dr.Item("Tags").ToString, 1, 2) = "AM" Then   'AM0~AM511 = 1248~1759, Modbus 1400~15FF
                    ' AM slot = Index - 1249, so AM511 at Index 1760 is slot 511.
                    iTagA = dr.Item("Index").ToString - 1249
                    f_arrTagAFlag(iTagA).Index = dr.Item("Index").ToString
                    f_arrTagAFlag(iTagA).Tags = dr.Item("Tags").ToString
                    f_arrTagAFlag(iTagA).Category = dr.Item("Category").ToString
                    f_arrTagAFlag(iTagA).sAlias = dr.Item("sAlias").ToString

                    m_arrDBTagAFlag(iTagA).Index = dr.Item("Index").ToString
                    m_arrDBTagAFlag(iTagA).Tags = dr.Item("Tags").ToString
                    m_arrDBTagAFlag(iTagA).Category = dr.Item("Category").ToString
                    m_arrDBTagAFlag(iTagA).sAlias = dr.Item("sAlias").ToString

                ElseIf Mid(dr.Item("Tags").ToString, 1, 3) = "RAM" Then 'RAM0~RAM255 = 1760~2015, Modbus 1700~17FF
                    ' RAM slot = Index - 1761, so RAM255 at Index 2016 is slot 255.
                    iTagRA = dr.Item("Index").ToString - 1761
                    f_arrTagAFlagRAM(iTagRA).Index = dr.Item("Index").ToString
                    f_arrTagAFlagRAM(iTagRA).Tags = dr.Item("Tags").ToString
                    f_arrTagAFlagRAM(iTagRA).Category = dr.Item("Category").ToString
                    f_arrTagAFlagRAM(iTagRA).sAlias = dr.Item("sAlias").ToString

                    m_arrDBTagAFlagRAM(iTagRA).Index = dr.Item("Index").ToString
                    m_arrDBTagAFlagRAM(iTagRA).Tags = dr.Item("Tags").ToString
                    m_arrDBTagAFlagRAM(iTagRA).Category = dr.Item("Category").ToString
                    m_arrDBTagAFlagRAM(iTagRA).sAlias = dr.Item("sAlias").ToString

                End If

            End If

        Loop

        ' Closed here so that cmd and dr can be reused for the TrendHist check on the same
        ' g_cnControl connection.
        dr.Close()

        'Initial Histtrend
        '*****************
        SelectSQL = "Select SNum From TrendHist Where SNum=?"
        cmd = New OleDbCommand(SelectSQL, g_cnControl)
        cmd.Parameters.AddWithValue("SNum", m_sSNum)
        dr = cmd.ExecuteReader

        ' If this serial has no history trend rows, eight pens, Pen1 to Pen8, are created with the
        ' value None.
        If Not dr.HasRows Then
            'TrendHist doesn't have record for this Serial Number
            Try
                For i As Integer = 1 To 8
                    SelectSQL = "Insert Into TrendHist Values(?,'Pen" & i & "','None')"
                    cmd = New OleDbCommand(SelectSQL, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)
                    ret = cmd.ExecuteNonQuery()
                Next i
            Catch ExceptionErr As Exception
                ' Unlike the TagName seeding, a failure here is reported and ends Load early. The
                ' rest of startup, including the timer and m_flgLoaded, does not run.
                MsgBox(ExceptionErr.Message)
                dr.Close()
                Exit Sub
            End Try
        End If

        dr.Close()

        'Initial RTTrend
        '*****************
        SelectSQL = "Select SNum From TrendRealTime Where SNum=?"
        cmd = New OleDbCommand(SelectSQL, g_cnControl)
        cmd.Parameters.AddWithValue("SNum", m_sSNum)
        dr = cmd.ExecuteReader

        If Not dr.HasRows Then

            'TrendRealTime doesn't have record for this Serial Number
            Try

                For i As Integer = 1 To 8

                    ' Real-time pens get None plus the numeric values 100, 100 and 0 in the
                    ' remaining columns.
                    SelectSQL = "Insert Into TrendRealTime Values(?,'Pen" & i & "','None',100,100,0)"
                    cmd = New OleDbCommand(SelectSQL, g_cnControl)
                    cmd.Parameters.AddWithValue("SNum", m_sSNum)
                    ret = cmd.ExecuteNonQuery()

                Next i

            Catch ExceptionErr As Exception
                ' Same early exit as the history trend seeding: the reader is closed and the rest
                ' of Load is skipped.
                MsgBox(ExceptionErr.Message)
                dr.Close()
                Exit Sub
            End Try
        End If

        dr.Close()

        StatusPolling.Image = Nothing

        StatusMessage.Font = g_fFontA9
        ProgressBar1.Size = New Size(200, 22)

        ProgressBar1.Visible = False
        StatusStrip1.Size = New Size(200, 17)
        StatusPolling.Size = New Size(200, 17)

        SSTabController.Font = g_fFontA9
        StatusPolling.Font = g_fFontA9

        ' The four year lists hold the eleven years from ten years ago up to the current one, and
        ' all default to the current year.
        i_a = Year(Now())

        cboDBYearFrom.Items.Clear()
        cboDBYearTo.Items.Clear()
        cboYearFrom.Items.Clear()
        cboYearTo.Items.Clear()
        For i As Integer = i_a - 10 To i_a
            cboDBYearFrom.Items.Add(i)
            cboDBYearTo.Items.Add(i)
            cboYearFrom.Items.Add(i)
            cboYearTo.Items.Add(i)
        Next i

        cboDBYearFrom.Text = i_a
        cboDBYearTo.Text = i_a
        cboYearFrom.Text = i_a
        cboYearTo.Text = i_a


        s = Month(Now)
        ' Same two-digit padding as above, so 3 becomes "03".
        s = IIf(Len(s) = 2, s, "0" & s)
        cboDBMonthFrom.Text = s
        cboDBMonthTo.Text = s
        cboMonthFrom.Text = s
        cboMonthTo.Text = s

        s = DateAndTime.Day(Now)
        ' The day gets the same padding, e.g. 9 becomes "09".
        s = IIf(Len(s) = 2, s, "0" & s)
        cboDBDayFrom.Text = s
        cboDBDayTo.Text = s
        cboDayFrom.Text = s
        cboDayTo.Text = s

        ' Hour and minute defaults span a whole day, 00:00 to 23:59, for both the database and the
        ' controller filters.
        cboDBHourFrom.Text = "00"
        cboDBMinFrom.Text = "00"
        cboDBHourTo.Text = "23"
        cboDBMinTo.Text = "59"

        cboHourFrom.Text = "00"
        cboMinFrom.Text = "00"
        cboHourTo.Text = "23"
        cboMinTo.Text = "59"

        ' Status, settings and protocol filters all default to the text *.
        cboDBStatus.Text = "*"
        cboStatus.Text = "*"

        cboDBSettings.Text = "*"
        cboSettings.Text = "*"

        cboDBProtocol.Text = "*"
        cboProtocol.Text = "*"

        ' The title shows the open database file, and m_sLastDBFile records the same name.
        Me.Text = LoadLangString("1100") & " - " & f_sDatabaseFile
        m_sLastDBFile = f_sDatabaseFile

        ' These flags are cleared before the tab handler call below runs.
        m_flgInitializing = False
        m_flgTabControllerLoaded = False
        m_flgTabDatabaseLoaded = False
        m_flgTabHistTrendLoaded = False
        m_flgTabRTTrendLoaded = False

        OpenCategoryFile.InitialDirectory = Application.StartupPath

        ' Window redrawing is locked while the handler loads the selected tab's data, and
        ' LockWindowUpdate(0) releases it afterwards. The handler is invoked directly with Load's
        ' own sender and EventArgs.
        LockWindowUpdate(CLng(Me.Handle))

        SSTabMain_SelectedIndexChanged(SSTabMain, e) 'Calling Tab Controller Data Load

        LockWindowUpdate(0)

        'Initialization of multi-language use
        TabController.Text = LoadLangString("0100")
        ' Tab captions come from language strings, except those taken from sDigital, sAnalog,
        ' sFlag and sMisc.
        TabDatabase.Text = LoadLangString("1100")
        TabHistTrend.Text = LoadLangString("0101")
        TabRTTrend.Text = LoadLangString("0102")
        TabSystemInfo.Text = LoadLangString("0110")
        TabTagName.Text = LoadLangString("0111")
        TabDigital.Text = sDigital
        TabAnalog.Text = sAnalog
        TabCateAllTags.Text = LoadLangString("0114")
        TabFunBlock.Text = LoadLangString("0115")

        TabCategory.Text = LoadLangString("0210")
        TabTag.Text = LoadLangString("0220")
        TabFlag.Text = sFlag
        TabMisc.Text = sMisc

        TabAnalogFlag.Text = sFlag

        ' Each display selector offers the tag name or the alias and starts on the tag name.
        cboDisplayDIO.Items.Clear()
        cboDisplayDIO.Items.Add(m_sTag)
        cboDisplayDIO.Items.Add(m_sAlias)
        cboDisplayDIO.Text = m_sTag

        cboDisplayDFlag.Items.Clear()
        cboDisplayDFlag.Items.Add(m_sTag)
        cboDisplayDFlag.Items.Add(m_sAlias)
        cboDisplayDFlag.Text = m_sTag

        cboDisplayAIO.Items.Clear()
        cboDisplayAIO.Items.Add(m_sTag)
        cboDisplayAIO.Items.Add(m_sAlias)
        cboDisplayAIO.Text = m_sTag

        cboDisplayAFlag.Items.Clear()
        cboDisplayAFlag.Items.Add(m_sTag)
        cboDisplayAFlag.Items.Add(m_sAlias)
        cboDisplayAFlag.Text = m_sTag

        cboDisplayDB.Items.Clear()
        cboDisplayDB.Items.Add(m_sTag)
        cboDisplayDB.Items.Add(m_sAlias)
        cboDisplayDB.Text = m_sTag

        'Initialize max disconnected time limitation
        If g_isEthernetConnected Then
            ' The limit is 3 for the TCP_RTU client type and 5 for other Ethernet clients. Without
            ' Ethernet, m_iDisconnectedLimit is left unchanged.
            If g_strClientType = "TCP_RTU" Then 'Serial to Ethernet Converter
                m_iDisconnectedLimit = 3
            Else
                m_iDisconnectedLimit = 5
            End If
        End If

        m_isARController = True

        'Start on timer
        TimerMonitor.Enabled = True

        ' Set last, so it becomes true only once every step above has completed.
        m_flgLoaded = True

    End Sub

End Class
