' Shows one tag point in a small dialog, lets the user edit its alias, and can force a coil on or
' off over Modbus. On load, it reads the tag's alias and category code from TagName, looks up the
' main and sub descriptions, and fills labels from the tag prefix. The Update button works in two
' presses: the first checks the categories and unlocks the alias, and the second saves it. The
' save also patches the matching cached entry in DatabaseForm and raises its refresh flags.
' Callers must set the public f_ fields before showing the form, and m_sMainID/m_sSubID carry the
' category from Load into the update.
Imports System.Data.OleDb

Public Class frmForceIO

    ''' <summary>
    ''' Callers fill these before the form loads; Load uses them for the SQL parameters, the window
    ''' title, the On/Off choice and the type and index labels.
    ''' </summary>
    Public f_strTitle As String
    Public f_strNum As String 'ID
    Public f_strTag As String 'I001
    Public f_bolValue As Boolean
    ''' <summary>
    ''' Passed unchanged as the position argument of both Modbus write helpers.
    ''' </summary>
    Public f_iPos As String

    ''' <summary>
    ''' Set in Load from the tag's Category, then joined again by the update to rebuild the Category
    ''' stored in DatabaseForm's cached arrays.
    ''' </summary>
    Private m_sMainID As String
    Private m_sSubID As String

    Private Sub frmForceIO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        '載入目前弱點之點表(Tag)之詳細資訊
        Dim scmd As OleDbCommand
        Dim srd As OleDbDataReader
        Dim strCMD, strTagType As String

        strCMD = "Select * From TagName Where SNum=? And Tags=?"
        scmd = New OleDbCommand(strCMD, g_cnControl)
        ' OleDb binds parameters by position, not by name, so these must be added in the same
        ' order as the ? marks.
        scmd.Parameters.AddWithValue("@SNum", f_strNum)
        scmd.Parameters.AddWithValue("@Tags", f_strTag)
        srd = scmd.ExecuteReader
        ' Only the first matching row is read; the tag number and tag name are expected to pick
        ' one row.
        srd.Read()
        ' Category holds two 4-character IDs, main then sub; for example, "00010002" gives main
        ' ID "0001" and sub ID "0002".
        m_sMainID = Mid(srd("Category").ToString, 1, 4)
        m_sSubID = Mid(srd("Category").ToString, 5, 4)
        txtAlias.Text = srd("sAlias").ToString
        srd.Close()
        strCMD = "Select MDesc From CategoryPrimary Where SNum=? And MainID=?"
        scmd = New OleDbCommand(strCMD, g_cnControl)
        scmd.Parameters.AddWithValue("@SNum", f_strNum)
        scmd.Parameters.AddWithValue("@MainID", m_sMainID)
        srd = scmd.ExecuteReader
        ' When no description is found the box is left blank, and a blank box later stops the
        ' first Update press with a warning.
        If srd.HasRows = True Then
            srd.Read()
            txtMain.Text = srd("MDesc").ToString
        Else
            txtMain.Text = ""
        End If
        srd.Close()

        strCMD = "Select SDesc From CategorySecondary Where SNum=? And SubID=?"
        scmd = New OleDbCommand(strCMD, g_cnControl)
        scmd.Parameters.AddWithValue("@SNum", f_strNum)
        scmd.Parameters.AddWithValue("@SubID", m_sSubID)
        srd = scmd.ExecuteReader
        If srd.HasRows = True Then
            srd.Read()
            txtSub.Text = srd("SDesc").ToString
        Else
            txtSub.Text = ""
        End If
        srd.Close()

        Me.Text = f_strTitle & " - " & f_strTag
        ' Exactly one option is checked, so the Write button always has a value to send.
        If f_bolValue = True Then
            optOn.Checked = True
        Else
            optOff.Checked = True
        End If
        ' Only the first letter is tested: "I" shows Input, "Q" shows Output, and any other prefix
        ' leaves the label text unchanged.
        strTagType = Mid(f_strTag, 1, 1)
        If strTagType = "I" Then
            lblType.Text = "Type : Input"
        ElseIf strTagType = "Q" Then
            lblType.Text = "Type : Output"
        End If
        ' Everything after the first character is the index, so "I001" shows "Index : 001".
        lblIndex.Text = "Index : " & Mid(f_strTag, 2)

        SetLayout()

    End Sub

    Private Sub frmForceIO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        If Asc(e.KeyChar) = 27 Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Late-bound on Object so one routine serves labels and option buttons; size 8 or 9 picks a
    ''' shared font, and any other size keeps the current font.
    ''' </summary>
    Private Sub SetPos(ByRef obj As Object, ByVal x As Integer, ByVal y As Integer, Optional ByVal size As Integer = 9)

        If size = 8 Then
            obj.Font = g_fFontA8
        ElseIf size = 9 Then
            obj.Font = g_fFontA9
        End If
        obj.Left = x
        obj.Top = y

    End Sub

    ''' <summary>
    ''' Fixed pixel layout: the upper group holds the category, alias and address fields with
    ''' Update/Cancel, and the lower area holds type, index, the On/Off options and Write/Exit.
    ''' </summary>
    Private Sub SetLayout()

        Me.Height = 386
        Me.Width = 388

        GroupBox1.SetBounds(23, 13, 334, 211)
        GroupBox1.Font = g_fFontA9

        SetPos(lblMain, 29, 30)
        SetPos(lblSub, 13, 62)
        SetPos(lblAlias, 59, 94)
        SetPos(lblAddress, 77, 126)
        txtMain.SetBounds(132, 27, 186, 21)
        txtMain.Font = g_fFontA9
        txtSub.SetBounds(132, 59, 186, 21)
        txtSub.Font = g_fFontA9
        txtAlias.SetBounds(132, 91, 186, 21)
        txtAlias.Font = g_fFontA9
        txtAddress.SetBounds(132, 123, 186, 21)
        txtAddress.Font = g_fFontA9
        cmdUpdate.SetBounds(102, 164, 55, 28)
        cmdUpdate.Font = g_fFontA9
        ' cmdUpdate_Click compares this caption with "Update", so the text set here decides which
        ' step the first press takes.
        cmdUpdate.Text = g_strCmdUpdate
        cmdCancel.SetBounds(181, 164, 55, 28)
        cmdCancel.Font = g_fFontA9
        cmdCancel.Text = g_strCmdCancel

        SetPos(lblType, 68, 250)
        SetPos(lblIndex, 68, 276)
        SetPos(optOn, 68, 303)
        optOn.Font = g_fFontA9
        SetPos(optOff, 131, 303)
        optOff.Font = g_fFontA9

        cmdWrite.SetBounds(220, 252, 55, 28)
        cmdWrite.Font = g_fFontA9
        cmdExit.SetBounds(220, 295, 55, 28)
        cmdExit.Font = g_fFontA9

    End Sub

    Private Sub cmdWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWrite.Click

        '寫入繼電器(Coil)
        Dim iStatus As String
        Dim strVal As String
        Dim sProtocol As String
        Dim iStation As Integer

        ' The controller database screen that opened this dialog holds the line settings.
        If g_sOpenDBForm = "5288" Then
            sProtocol = DatabaseForm2.f_sProtocol : iStation = DatabaseForm2.f_iStation
        ElseIf g_sOpenDBForm = "5388" Then
            sProtocol = DatabaseForm3.f_sProtocol : iStation = DatabaseForm3.f_iStation
        Else
            sProtocol = DatabaseForm.f_sProtocol : iStation = DatabaseForm.f_iStation
        End If

        ' The On option sends "FF" and the Off option sends "00" as the coil value.
        If optOn.Checked = True Then
            strVal = "FF"
        Else
            strVal = "00"
        End If
        ' Any other protocol string sends nothing, but the dialog still closes below.
        If sProtocol = "RTU" Then
            iStatus = Modbus05H_RTU(iStation, f_iPos, strVal)
        ElseIf sProtocol = "ASCII" Then
            iStatus = Modbus05H_ASCII(iStation, f_iPos, strVal)
        End If
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click

        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click

        '資料更新
        Dim iUpdate As Integer
        Dim strCMD As String
        Dim iTagIndex As Integer
        Dim iIndex As Integer

        ' The button caption holds the edit state: "Update" means browsing, and "OK" means the
        ' alias is being edited and the next press saves it.
        If sender.Text = "Update" Then

            '檢查 Main Category 是否為空白
            If txtMain.Text = "" Then
                MsgBox("Primary Category cannot be empty." & Space(6), vbExclamation, "ATC")
                cmdExit.Focus()
                Exit Sub
            End If

            '檢查 Sub Category 是否為空白
            If txtSub.Text = "" Then
                MsgBox("Secondary Category cannot be empty." & Space(6), vbExclamation, "ATC")
                cmdExit.Focus()
                Exit Sub
            End If

            ' Entering edit mode only after both categories are present means a saved alias always
            ' has a described category to go with it.
            sender.Text = "OK"
            cmdCancel.Enabled = True
            txtAlias.ReadOnly = False
            txtAlias.Focus()
        Else

            '檢查 Alias 是否為空白
            txtAlias.Text = Trim(txtAlias.Text)
            If txtAlias.Text = "" Then
                MsgBox("Alias cannot be empty." & Space(6), vbExclamation, "ATC")
                txtAlias.Focus()
                Exit Sub
            End If

            strCMD = "Update TagName Set sAlias=? Where SNum=? And Tags=?"
            Dim scmd As New OleDbCommand(strCMD, g_cnControl)
            scmd.Parameters.AddWithValue("@sAlias", txtAlias.Text)
            scmd.Parameters.AddWithValue("@SNum", f_strNum)
            scmd.Parameters.AddWithValue("@Tags", f_strTag)
            ' If the write fails, the form stays in the OK state with the alias still editable, so
            ' the user can retry.
            Try
                iUpdate = scmd.ExecuteNonQuery
            Catch ex As Exception
                MsgBox(ex.Message, vbExclamation, "ATC")
                Exit Sub
            End Try

            ' The prefix chooses which cached array to patch. "AI", "AQ" and "AM" start with "A",
            ' so they never match the one-letter "I", "Q" or "M" tests.
            If Mid(f_strTag, 1, 1) = "I" Then

                '更新主畫面 TagIndexMapping DI 相關資料
                For iIndex = 0 To 255
                    If DatabaseForm.f_arrTagIndexMapping(iIndex).Tags = f_strTag Then
                        Exit For
                    End If
                Next iIndex
                DatabaseForm.f_arrTagDI(iIndex).Tags = f_strTag
                DatabaseForm.f_arrTagDI(iIndex).Category = m_sMainID & m_sSubID
                DatabaseForm.f_arrTagDI(iIndex).sAlias = txtAlias.Text
                DatabaseForm.f_flgDigitalRefresh = True

            ElseIf Mid(f_strTag, 1, 1) = "Q" Then

                '更新主畫面 TagIndexMapping DQ 相關資料
                For iIndex = 256 To 383
                    If DatabaseForm.f_arrTagIndexMapping(iIndex).Tags = f_strTag Then
                        iTagIndex = DatabaseForm.f_arrTagIndexMapping(iIndex).Index
                        Exit For
                    End If
                Next iIndex
                DatabaseForm.f_arrTagDQ(iTagIndex - 257).Tags = f_strTag
                DatabaseForm.f_arrTagDQ(iTagIndex - 257).Category = m_sMainID & m_sSubID
                DatabaseForm.f_arrTagDQ(iTagIndex - 257).sAlias = txtAlias.Text
                DatabaseForm.f_flgDigitalRefresh = True

            ElseIf Mid(f_strTag, 1, 1) = "M" Then

                '更新主畫面 TagIndexMapping DFlag 相關資料
                For iIndex = 384 To 895
                    If DatabaseForm.f_arrTagIndexMapping(iIndex).Tags = f_strTag Then
                        iTagIndex = DatabaseForm.f_arrTagIndexMapping(iIndex).Index
                        Exit For
                    End If
                Next iIndex
                DatabaseForm.f_arrTagDFlag(iTagIndex - 385).Tags = f_strTag
                DatabaseForm.f_arrTagDFlag(iTagIndex - 385).Category = m_sMainID & m_sSubID
                DatabaseForm.f_arrTagDFlag(iTagIndex - 385).sAlias = txtAlias.Text
                DatabaseForm.f_flgDigitalRefresh = True

            ElseIf Mid(f_strTag, 1, 2) = "AI" Then

                '更新主畫面 TagIndexMapping AI 相關資料
                For iIndex = 896 To 959
                    If DatabaseForm.f_arrTagIndexMapping(iIndex).Tags = f_strTag Then
                        iTagIndex = DatabaseForm.f_arrTagIndexMapping(iIndex).Index
                        Exit For
                    End If
                Next iIndex
                DatabaseForm.f_arrTagAI(iTagIndex - 897).Tags = f_strTag
                DatabaseForm.f_arrTagAI(iTagIndex - 897).Category = m_sMainID & m_sSubID
                DatabaseForm.f_arrTagAI(iTagIndex - 897).sAlias = txtAlias.Text
                DatabaseForm.f_flgAnalogRefresh = True

            ElseIf Mid(f_strTag, 1, 2) = "AQ" Then

                '更新主畫面 TagIndexMapping AQ 相關資料
                For iIndex = 960 To 991
                    If DatabaseForm.f_arrTagIndexMapping(iIndex).Tags = f_strTag Then
                        iTagIndex = DatabaseForm.f_arrTagIndexMapping(iIndex).Index
                        Exit For
                    End If
                Next iIndex
                DatabaseForm.f_arrTagAQ(iTagIndex - 961).Tags = f_strTag
                DatabaseForm.f_arrTagAQ(iTagIndex - 961).Category = m_sMainID & m_sSubID
                DatabaseForm.f_arrTagAQ(iTagIndex - 961).sAlias = txtAlias.Text
                DatabaseForm.f_flgAnalogRefresh = True

            ElseIf Mid(f_strTag, 1, 2) = "AM" Then

                '更新主畫面 TagIndexMapping AFlag 相關資料
                For iIndex = 992 To 1503
                    If DatabaseForm.f_arrTagIndexMapping(iIndex).Tags = f_strTag Then
                        iTagIndex = DatabaseForm.f_arrTagIndexMapping(iIndex).Index
                        Exit For
                    End If
                Next iIndex
                DatabaseForm.f_arrTagAFlag(iTagIndex - 993).Tags = f_strTag
                DatabaseForm.f_arrTagAFlag(iTagIndex - 993).Category = m_sMainID & m_sSubID
                DatabaseForm.f_arrTagAFlag(iTagIndex - 993).sAlias = txtAlias.Text
                DatabaseForm.f_flgAnalogRefresh = True

            End If

            ' Returns to the browsing state so the next press starts the check again.
            sender.Text = "Update"
            cmdCancel.Enabled = False
            txtAlias.ReadOnly = True

            '當資料修改後需要更新主畫面列表中的資料
            DatabaseForm.f_flgIOUpdate = True
            DatabaseForm.f_sPrimaryCategory = txtMain.Text
            DatabaseForm.f_sSecondaryCategory = txtSub.Text

            MsgBox("The operation is completed." & Space(6), vbInformation, "ATC")

        End If

    End Sub

    ''' <summary>
    ''' Leaves edit mode without writing to the database or the cached arrays.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        cmdUpdate.Text = "Update"
        sender.Enabled = False
        txtAlias.ReadOnly = True
        cmdExit.Focus()

    End Sub

End Class
