Public Class frmTagInformation
    ''' <summary>
    ''' Load reads these public fields, so the caller must set them before showing the form. If
    ''' f_sFormName contains "1188", the status fields of DatabaseForm are cleared; otherwise those
    ''' of DatabaseForm2 are.
    ''' </summary>
    Public f_sFormName As String
    Public f_strNum As String     'Keep the ID of board parameter file 
    Public f_strTag As String     'Keep the objet name such as DI0000

    ''' <summary>
    ''' Load fills both from the TagName row's Category: characters 1 to 4 go to m_sMainID and 5 to
    ''' 8 to m_sSubID. For example, "00120034" gives "0012" and "0034". cmdUpdate_Click joins them
    ''' back together when it writes to the in-memory tag arrays.
    ''' </summary>
    Private m_sMainID As String
    Private m_sSubID As String
    
    ''' <summary>
    ''' Runs three lookups in sequence, then sizes and labels the controls. OleDb binds the ?
    ''' placeholders by position, not by parameter name, so each AddWithValue order must match the ?
    ''' order in its query. A Nothing field is passed as an empty string.
    ''' </summary>
    Private Sub frmTagInformation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim cmdTag As OleDb.OleDbCommand
        Dim rs As OleDb.OleDbDataReader
        Dim sQuery As String

        sQuery = "Select * From TagName Where SNum=? And Tags=?"
        cmdTag = New OleDb.OleDbCommand(sQuery, g_cnControl)
        cmdTag.Parameters.AddWithValue("@SNum", If(f_strNum, ""))
        cmdTag.Parameters.AddWithValue("@Tags", If(f_strTag, ""))

        rs = cmdTag.ExecuteReader
        ' If no row matches, the form closes itself and the rest of the setup is skipped.
        rs.Read()

        If rs.HasRows = False Then
            rs.Close()
            Close()
        Else
            ' Mid returns an empty string when the start is past the end of the text. A Category
            ' shorter than five characters therefore leaves m_sSubID empty, and the secondary
            ' lookup then finds no row.
            m_sMainID = Mid(rs.Item("Category").ToString, 1, 4)
            m_sSubID = Mid(rs.Item("Category").ToString, 5, 4)

            txtTag.Text = f_strTag
            txtAlias.Text = rs.Item("sAlias").ToString
            rs.Close()

            ' When no description row matches, the box is left empty. cmdUpdate_Click refuses to
            ' enter edit mode while this box or txtSub is empty, so a missing category row blocks
            ' alias editing.
            sQuery = "Select MDesc From CategoryPrimary Where SNum=? And MainID=?"

            cmdTag = New OleDb.OleDbCommand(sQuery, g_cnControl)
            cmdTag.Parameters.AddWithValue("@SNum", If(f_strNum, ""))
            cmdTag.Parameters.AddWithValue("@MainID", If(m_sMainID, ""))
            rs = cmdTag.ExecuteReader

            If rs.HasRows = True Then
                rs.Read()
                txtMain.Text = rs.Item("MDesc").ToString
            Else
                txtMain.Text = ""
            End If
            rs.Close()

            sQuery = "Select SDesc From CategorySecondary Where SNum=? And SubID=?"

            cmdTag = New OleDb.OleDbCommand(sQuery, g_cnControl)
            cmdTag.Parameters.AddWithValue("@SNum", If(f_strNum, ""))
            cmdTag.Parameters.AddWithValue("@SubID", If(m_sSubID, ""))
            rs = cmdTag.ExecuteReader

            If rs.HasRows = True Then
                rs.Read()
                txtSub.Text = rs.Item("SDesc").ToString
            Else
                txtSub.Text = ""
            End If
            rs.Close()

            Me.Size = New Size(392, 277)
            ' The window title is a language string followed by the tag name, so each open
            ' instance shows which tag it is editing.
            Me.Text = modOperation.LoadLangString("0234") & " - " & f_strTag

            ' Clears the status text and the f_flgIOUpdate flag on whichever database form opened
            ' this one. cmdUpdate_Click later sets f_flgIOUpdate on DatabaseForm after a save.
            If InStr(f_sFormName, "1188") > 0 Then
                DatabaseForm.StatusMessage.Text = ""
                DatabaseForm.Status2.Text = ""
                DatabaseForm.f_flgIOUpdate = False
            Else
                DatabaseForm2.StatusMessage.Text = ""
                DatabaseForm2.Status2.Text = ""
                DatabaseForm2.f_flgIOUpdate = False
            End If

            ' All labels end at x = 148 (47+101, 31+117, 108+40, 95+53), so they sit right-aligned
            ' just left of the text boxes, which start at x = 150. Rows are 33 pixels apart.
            lblMain.SetBounds(47, 20, 101, 15)
            lblMain.Font = modOperation.g_fFontA9
            lblMain.Text = modOperation.LoadLangString("0211")
            lblSub.SetBounds(31, 53, 117, 15)
            lblSub.Font = modOperation.g_fFontA9
            lblSub.Text = modOperation.LoadLangString("0217")
            lblTag.SetBounds(108, 86, 40, 15)
            lblTag.Font = modOperation.g_fFontA9
            lblTag.Text = modOperation.LoadLangString("0220")
            lblAlias.SetBounds(108, 119, 40, 15)
            lblAlias.Font = modOperation.g_fFontA9
            lblAlias.Text = modOperation.LoadLangString("0221")
            lblAddress.SetBounds(95, 152, 53, 15)
            lblAddress.Font = modOperation.g_fFontA9
            lblAddress.Text = modOperation.LoadLangString("0232")

            txtMain.SetBounds(150, 17, 174, 21)
            txtMain.Font = modOperation.g_fFontC9
            txtSub.SetBounds(150, 50, 174, 21)
            txtSub.Font = modOperation.g_fFontC9
            txtTag.SetBounds(150, 83, 174, 21)
            txtTag.Font = modOperation.g_fFontC9
            txtAlias.SetBounds(150, 116, 174, 21)
            txtAlias.Font = modOperation.g_fFontC9
            txtAddress.SetBounds(150, 149, 174, 21)
            txtAlias.Font = modOperation.g_fFontC9

            ' cmdUpdate_Click picks its mode by comparing the button text with the literal
            ' "Update". The first click takes the edit-mode branch only when g_strCmdUpdate holds
            ' that same text.
            cmdUpdate.SetBounds(87, 193, 55, 28)
            cmdUpdate.Font = modOperation.g_fFontA9
            cmdUpdate.Text = modOperation.g_strCmdUpdate

            cmdCancel.SetBounds(166, 193, 55, 28)
            cmdCancel.Font = modOperation.g_fFontA9
            ' Cancel stays disabled until cmdUpdate_Click switches to edit mode, and is disabled
            ' again after a save or a cancel.
            cmdCancel.Enabled = False
            cmdCancel.Text = modOperation.g_strCmdCancel

            cmdExit.SetBounds(166, 193, 55, 28)
            cmdExit.Font = modOperation.g_fFontA9
            cmdExit.Text = modOperation.g_strCmdExit

        End If
    End Sub

    Private Sub frmTagInformation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Asc of the typed character is compared with Keys.Escape (27), so pressing Escape closes
        ' and disposes the form.
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Escape Then Close()
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Escape Then Dispose()
    End Sub

    ''' <summary>
    ''' One button with two states. With the text "Update", it checks both categories and unlocks
    ''' the alias box. With "OK", it saves the alias to the database and then mirrors the change
    ''' into DatabaseForm's in-memory arrays.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim nCounter As Integer
        Dim nIndex As Integer
        Dim nResult As Integer
        Dim sSQL As String

        Dim cmdTag As OleDb.OleDbCommand

        If sender.Text = "Update" Then
            If txtMain.Text = "" Then
                MsgBox("Primary Category cannot be empty." & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                cmdExit.Focus()
                Exit Sub
            End If

            If txtSub.Text = "" Then
                MsgBox("Secondary Category cannot be empty." & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                cmdExit.Focus()
                Exit Sub
            End If

            ' Changing the caption to "OK" is what sends the next click into the save branch.
            sender.Text = "OK"
            cmdCancel.Enabled = True

            txtAlias.ReadOnly = False
            txtAlias.Focus()
        Else 'not in update mode, in OK mode
            ' The alias is trimmed before the empty check, so a value made only of spaces is
            ' rejected.
            txtAlias.Text = Trim(txtAlias.Text)
            If txtAlias.Text = "" Then
                MsgBox("Alias cannot be empty." & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                txtAlias.Focus()
                Exit Sub
            End If

            ' Matches on SNum and the tag shown in txtTag. The parameters are added in the same
            ' order as the ? placeholders: alias, SNum, tag.
            sSQL = "Update TagName Set sAlias=? Where SNum=? And Tags=?"
            cmdTag = New OleDb.OleDbCommand(sSQL, g_cnControl)
            cmdTag.Parameters.AddWithValue("@sAlias", txtAlias.Text)
            cmdTag.Parameters.AddWithValue("@SNum", If(f_strNum, ""))
            cmdTag.Parameters.AddWithValue("@Tags", txtTag.Text)

            ' On an exception the form stays in OK mode with the alias still editable, so the user
            ' can correct it and retry or press Cancel.
            Try
                nResult = cmdTag.ExecuteNonQuery
            Catch eSQLError As Exception
                MsgBox(eSQLError.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                Exit Sub
            End Try

            ' The tag's prefix chooses both the slice of f_arrTagIndexMapping to search and the
            ' target array. The single-letter prefixes I, Q and M are tested first. Tags starting
            ' with "A" fail those tests and reach the AI, AQ and AM branches.
            If Mid(txtTag.Text, 1, 1) = "I" Then
                For nIndex = 0 To 255
                    If DatabaseForm.f_arrTagIndexMapping(nIndex).Tags = txtTag.Text Then Exit For
                Next nIndex
                DatabaseForm.f_arrTagDI(nIndex).Tags = txtTag.Text
                DatabaseForm.f_arrTagDI(nIndex).Category = m_sMainID & m_sSubID
                DatabaseForm.f_arrTagDI(nIndex).sAlias = txtAlias.Text
                DatabaseForm.f_flgDigitalRefresh = True
            ElseIf Mid(txtTag.Text, 1, 1) = "Q" Then
                ' For Q, M, AI, AQ and AM tags, the target slot is the mapping entry's Index field
                ' minus a fixed offset. For example, an Index of 257 gives f_arrTagDQ(0) and an
                ' Index of 300 gives f_arrTagDQ(43).
                For nIndex = 256 To 383
                    If DatabaseForm.f_arrTagIndexMapping(nIndex).Tags = txtTag.Text Then
                        nCounter = DatabaseForm.f_arrTagIndexMapping(nIndex).Index
                        Exit For
                    End If
                Next nIndex
                DatabaseForm.f_arrTagDQ(nCounter - 257).Tags = txtTag.Text
                DatabaseForm.f_arrTagDQ(nCounter - 257).Category = m_sMainID & m_sSubID
                DatabaseForm.f_arrTagDQ(nCounter - 257).sAlias = txtAlias.Text
                DatabaseForm.f_flgDigitalRefresh = True
            ElseIf Mid(txtTag.Text, 1, 1) = "M" Then
                ' M tags take mapping slots 384 to 895 (512 entries) and use the offset 385.
                For nIndex = 384 To 895
                    If DatabaseForm.f_arrTagIndexMapping(nIndex).Tags = txtTag.Text Then
                        nCounter = DatabaseForm.f_arrTagIndexMapping(nIndex).Index
                        Exit For
                    End If
                Next nIndex
                DatabaseForm.f_arrTagDFlag(nCounter - 385).Tags = txtTag.Text
                DatabaseForm.f_arrTagDFlag(nCounter - 385).Category = m_sMainID & m_sSubID
                DatabaseForm.f_arrTagDFlag(nCounter - 385).sAlias = txtAlias.Text
                DatabaseForm.f_flgDigitalRefresh = True
            ElseIf Mid(txtTag.Text, 1, 2) = "AI" Then
                ' The analog ranges are AI 896 to 959 (64 entries, offset 897), AQ 960 to 991 (32,
                ' offset 961) and AM 992 to 1503 (512, offset 993). These branches set
                ' f_flgAnalogRefresh instead of the digital flag.
                For nIndex = 896 To 959
                    If DatabaseForm.f_arrTagIndexMapping(nIndex).Tags = txtTag.Text Then
                        nCounter = DatabaseForm.f_arrTagIndexMapping(nIndex).Index
                        Exit For
                    End If
                Next nIndex
                DatabaseForm.f_arrTagAI(nCounter - 897).Tags = txtTag.Text
                DatabaseForm.f_arrTagAI(nCounter - 897).Category = m_sMainID & m_sSubID
                DatabaseForm.f_arrTagAI(nCounter - 897).sAlias = txtAlias.Text
                DatabaseForm.f_flgAnalogRefresh = True
            ElseIf Mid(txtTag.Text, 1, 2) = "AQ" Then
                For nIndex = 960 To 991
                    If DatabaseForm.f_arrTagIndexMapping(nIndex).Tags = txtTag.Text Then
                        nCounter = DatabaseForm.f_arrTagIndexMapping(nIndex).Index
                        Exit For
                    End If
                Next nIndex
                DatabaseForm.f_arrTagAQ(nCounter - 961).Tags = txtTag.Text
                DatabaseForm.f_arrTagAQ(nCounter - 961).Category = m_sMainID & m_sSubID
                DatabaseForm.f_arrTagAQ(nCounter - 961).sAlias = txtAlias.Text
                DatabaseForm.f_flgAnalogRefresh = True
            ElseIf Mid(txtTag.Text, 1, 2) = "AM" Then
                For nIndex = 992 To 1503
                    If DatabaseForm.f_arrTagIndexMapping(nIndex).Tags = txtTag.Text Then
                        nCounter = DatabaseForm.f_arrTagIndexMapping(nIndex).Index
                        Exit For
                    End If
                Next nIndex
                DatabaseForm.f_arrTagAFlag(nCounter - 993).Tags = txtTag.Text
                DatabaseForm.f_arrTagAFlag(nCounter - 993).Category = m_sMainID & m_sSubID
                DatabaseForm.f_arrTagAFlag(nCounter - 993).sAlias = txtAlias.Text
                DatabaseForm.f_flgAnalogRefresh = True
            End If

            ' Returns to view mode: the caption goes back to "Update", Cancel is disabled and the
            ' alias box is locked again.
            sender.Text = "Update"
            cmdCancel.Enabled = False

            txtAlias.ReadOnly = True

            ' Signals DatabaseForm that I/O data changed and passes it the category descriptions
            ' shown here.
            DatabaseForm.f_flgIOUpdate = True

            DatabaseForm.f_sPrimaryCategory = txtMain.Text
            DatabaseForm.f_sSecondaryCategory = txtSub.Text

            MsgBox("The operation is completed." & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ATC")
        End If
    End Sub

    ''' <summary>
    ''' Only restores view mode. Whatever was typed in txtAlias stays in the box, but nothing is
    ''' written to the database or to the arrays.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        cmdUpdate.Text = "Update"
        sender.Enabled = False
        txtAlias.ReadOnly = True
        cmdExit.Focus()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' Same close-and-dispose sequence as the Escape key handler.
        Close()
        Dispose()
    End Sub
End Class
