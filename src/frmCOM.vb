''' <summary>
''' Serial-port options form. It edits two Modbus mode check boxes, a station number range, one of
''' six frame formats, a timeout and a set of baud-rate check boxes. Load fills the controls from
''' shared global values. When g_flgYcTest and g_flgSettingsMDB are both True, Load then replaces
''' them with the first row of the Modbus, Station, Settings, Timeout and BaudRate tables over
''' g_cnSettings. Each control's Click or LostFocus handler writes its own change to its table
''' straight away under those same two flags, so the tables follow the screen one edit at a time and
''' there is no separate save. The station and timeout boxes update their globals when they lose
''' focus, and Disposed copies the check box and radio states into the global arrays, so the next
''' Load shows what was left on screen.
''' </summary>
Public Class frmCOM
    ''' <summary>
    ''' Becomes True only as the last step of Load; Resize checks it so that picCOM is not resized
    ''' before the form has been set up.
    ''' </summary>
    Private m_flgLoaded As Boolean = False
    ''' <summary>
    ''' Indexable view of the six format radio buttons, filled in Load so that index n holds
    ''' radSettingsn, which matches g_flgRadSettings(n). Declared bound 5 gives slots 0 to 5. Empty
    ''' until Load runs.
    ''' </summary>
    Public radSettings(5) As RadioButton
    ''' <summary>
    ''' Indexable view of the sixteen baud-rate check boxes, filled in Load so that index n holds
    ''' chkBaudRaten, which matches g_flgChkBaudRate(n). Bound 15 gives slots 0 to 15.
    ''' </summary>
    Public chkBaudRate(15) As CheckBox

    ''' <summary>
    ''' The order of steps matters: globals are applied first and the database second. When both
    ''' flags are True, the tables therefore win for every control they cover, and the globals
    ''' remain only for controls that no table column feeds.
    ''' </summary>
    Private Sub frmCOM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SqlString As String
        Dim rstp As System.Data.OleDb.OleDbDataReader
        Dim Cmd As System.Data.OleDb.OleDbCommand

        '---Set parent of mdi child window
        Me.MdiParent = frmMainMDI

        '---Center picCOMPort is MDI window
        picCOM.Location = New Point(3, 5)

        ' The arrays hold references to the same controls as the named fields, so a change made
        ' through radSettings(2) is the same change as one made through radSettings2.
        radSettings(0) = Me.radSettings0
        radSettings(1) = Me.radSettings1
        radSettings(2) = Me.radSettings2
        radSettings(3) = Me.radSettings3
        radSettings(4) = Me.radSettings4
        radSettings(5) = Me.radSettings5

        chkBaudRate(0) = chkBaudRate0
        chkBaudRate(1) = chkBaudRate1
        chkBaudRate(2) = chkBaudRate2
        chkBaudRate(3) = chkBaudRate3
        chkBaudRate(4) = chkBaudRate4
        chkBaudRate(5) = chkBaudRate5
        chkBaudRate(6) = chkBaudRate6
        chkBaudRate(7) = chkBaudRate7
        chkBaudRate(8) = chkBaudRate8
        chkBaudRate(9) = chkBaudRate9
        chkBaudRate(10) = chkBaudRate10
        chkBaudRate(11) = chkBaudRate11
        chkBaudRate(12) = chkBaudRate12
        chkBaudRate(13) = chkBaudRate13
        chkBaudRate(14) = chkBaudRate14
        chkBaudRate(15) = chkBaudRate15

        ' Captions come from LoadLangString by key. Group box titles get one space on each side;
        ' the two labels do not.
        grpStationNo.Text = " " & LoadLangString("0051") & " "
        Label7.Text = LoadLangString("0055")
        Label6.Text = LoadLangString("0056")

        grpSettings.Text = " " & LoadLangString("0052") & " "
        grpBaudRate.Text = " " & LoadLangString("0054") & " "
        grpTimeout.Text = " " & LoadLangString("0053") & " "

        ' Setting Checked in code raises CheckedChanged but not Click, so none of the Click
        ' handlers below write to the database during Load.
        chkModbus0.Checked = g_flgChkModbus(0)
        chkModbus1.Checked = g_flgChkModbus(1)
        ' Assigning the station text raises TextChanged, which fills lblHex0 and lblHex1 with the
        ' hex preview as soon as the form opens.
        txtStation0.Text = g_iStation0
        txtStation1.Text = g_iStation1

        radSettings0.Checked = g_flgRadSettings(0)
        radSettings1.Checked = g_flgRadSettings(1)
        radSettings2.Checked = g_flgRadSettings(2)
        radSettings3.Checked = g_flgRadSettings(3)
        radSettings4.Checked = g_flgRadSettings(4)
        radSettings5.Checked = g_flgRadSettings(5)

        ' g_iTxtTimeout is the value that txtTimeout_LostFocus keeps current, so the box reopens
        ' with the last value that left focus.
        txtTimeout.Text = g_iTxtTimeout
        chkBaudRate0.Checked = g_flgChkBaudRate(0)
        chkBaudRate1.Checked = g_flgChkBaudRate(1)
        chkBaudRate2.Checked = g_flgChkBaudRate(2)
        chkBaudRate3.Checked = g_flgChkBaudRate(3)
        chkBaudRate4.Checked = g_flgChkBaudRate(4)
        chkBaudRate5.Checked = g_flgChkBaudRate(5)
        chkBaudRate6.Checked = g_flgChkBaudRate(6)
        chkBaudRate7.Checked = g_flgChkBaudRate(7)
        chkBaudRate8.Checked = g_flgChkBaudRate(8)
        chkBaudRate9.Checked = g_flgChkBaudRate(9)
        chkBaudRate10.Checked = g_flgChkBaudRate(10)
        chkBaudRate11.Checked = g_flgChkBaudRate(11)
        chkBaudRate12.Checked = g_flgChkBaudRate(12)
        chkBaudRate13.Checked = g_flgChkBaudRate(13)
        chkBaudRate14.Checked = g_flgChkBaudRate(14)
        chkBaudRate15.Checked = g_flgChkBaudRate(15)

        ' Needs g_cnSettings to be open, because ExecuteReader throws on a closed connection. Each
        ' table is read with a single Read whose result is not checked, so each table must hold at
        ' least one row, and only its first row is used.
        If g_flgYcTest = True And g_flgSettingsMDB = True Then
            SqlString = "Select * From Modbus"
            Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
            rstp = Cmd.ExecuteReader()
            rstp.Read()
            ' Only a stored 1 checks the box, while 0, 2 or any other number clears it. A field
            ' that does not convert with CDbl, such as an empty text from a null value, throws,
            ' and nothing here catches it.
            chkModbus0.Checked = IIf(CDbl(rstp.Item("RTU").ToString) = 1, True, False)
            chkModbus1.Checked = IIf(CDbl(rstp.Item("ASCII").ToString) = 1, True, False)
            rstp.Close()

            SqlString = "Select * From Station"
            Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
            rstp = Cmd.ExecuteReader()
            rstp.Read()
            ' The stored values go into the boxes as they are, without the 1 to 255 clamp, until
            ' the user leaves the box and LostFocus applies it.
            txtStation0.Text = rstp.Item("iFrom").ToString
            txtStation1.Text = rstp.Item("iTo").ToString

            rstp.Close()
            SqlString = "Select * From Settings"
            Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
            rstp = Cmd.ExecuteReader()
            rstp.Read()
            ' Each radio button maps to one format string, from radSettings0 for n,8,1 through
            ' radSettings5 for o,8,2, the same table UpdateSettings uses in reverse. A stored
            ' value that matches none of the six leaves the buttons as the globals set them.
            Dim strFormat As String
            strFormat = rstp.Item("Format").ToString
            If strFormat = "n,8,1" Then
                radSettings0.Checked = True
            ElseIf strFormat = "e,8,1" Then
                radSettings1.Checked = True
            ElseIf strFormat = "o,8,1" Then
                radSettings2.Checked = True
            ElseIf strFormat = "n,8,2" Then
                radSettings3.Checked = True
            ElseIf strFormat = "e,8,2" Then
                radSettings4.Checked = True
            ElseIf strFormat = "o,8,2" Then
                radSettings5.Checked = True
            End If
            rstp.Close()

            SqlString = "Select * From Timeout"
            Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
            rstp = Cmd.ExecuteReader()
            rstp.Read()
            ' Copied as text with no check, so txtTimeout shows whatever the column holds until
            ' the box next loses focus.
            txtTimeout.Text = rstp.Item("Timeout").ToString
            rstp.Close()

            ' Only boxes 0 to 12 have columns, from C1200 to C921600 in ascending order. Boxes 13
            ' to 15 keep the state taken from g_flgChkBaudRate above.
            SqlString = "Select * From BaudRate"
            Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
            rstp = Cmd.ExecuteReader()
            rstp.Read()
            chkBaudRate0.Checked = IIf(CDbl(rstp.Item("C1200").ToString) = 1, True, False)
            chkBaudRate1.Checked = IIf(CDbl(rstp.Item("C2400").ToString) = 1, True, False)
            chkBaudRate2.Checked = IIf(CDbl(rstp.Item("C4800").ToString) = 1, True, False)
            chkBaudRate3.Checked = IIf(CDbl(rstp.Item("C9600").ToString) = 1, True, False)
            chkBaudRate4.Checked = IIf(CDbl(rstp.Item("C14400").ToString) = 1, True, False)
            chkBaudRate5.Checked = IIf(CDbl(rstp.Item("C19200").ToString) = 1, True, False)
            chkBaudRate6.Checked = IIf(CDbl(rstp.Item("C28800").ToString) = 1, True, False)
            chkBaudRate7.Checked = IIf(CDbl(rstp.Item("C38400").ToString) = 1, True, False)
            chkBaudRate8.Checked = IIf(CDbl(rstp.Item("C57600").ToString) = 1, True, False)
            chkBaudRate9.Checked = IIf(CDbl(rstp.Item("C115200").ToString) = 1, True, False)
            chkBaudRate10.Checked = IIf(CDbl(rstp.Item("C230400").ToString) = 1, True, False)
            chkBaudRate11.Checked = IIf(CDbl(rstp.Item("C460800").ToString) = 1, True, False)
            chkBaudRate12.Checked = IIf(CDbl(rstp.Item("C921600").ToString) = 1, True, False)
            rstp.Close()


        End If

        ' Set last so that any Resize raised while Load runs is skipped.
        m_flgLoaded = True

    End Sub
    ''' <summary>
    ''' Copies the check box and radio states into the global arrays that Load reads next time. The
    ''' station and timeout globals are not touched here because their LostFocus handlers already
    ''' keep them current.
    ''' </summary>
    Private Sub frmCOM_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        g_flgChkModbus(0) = chkModbus0.Checked
        g_flgChkModbus(1) = chkModbus1.Checked
        g_flgRadSettings(0) = radSettings0.Checked
        g_flgRadSettings(1) = radSettings1.Checked
        g_flgRadSettings(2) = radSettings2.Checked
        g_flgRadSettings(3) = radSettings3.Checked
        g_flgRadSettings(4) = radSettings4.Checked
        g_flgRadSettings(5) = radSettings5.Checked
        g_flgChkBaudRate(0) = chkBaudRate0.Checked
        g_flgChkBaudRate(1) = chkBaudRate1.Checked
        g_flgChkBaudRate(2) = chkBaudRate2.Checked
        g_flgChkBaudRate(3) = chkBaudRate3.Checked
        g_flgChkBaudRate(4) = chkBaudRate4.Checked
        g_flgChkBaudRate(5) = chkBaudRate5.Checked
        g_flgChkBaudRate(6) = chkBaudRate6.Checked
        g_flgChkBaudRate(7) = chkBaudRate7.Checked
        g_flgChkBaudRate(8) = chkBaudRate8.Checked
        g_flgChkBaudRate(9) = chkBaudRate9.Checked
        g_flgChkBaudRate(10) = chkBaudRate10.Checked
        g_flgChkBaudRate(11) = chkBaudRate11.Checked
        g_flgChkBaudRate(12) = chkBaudRate12.Checked
        g_flgChkBaudRate(13) = chkBaudRate13.Checked
        g_flgChkBaudRate(14) = chkBaudRate14.Checked
        g_flgChkBaudRate(15) = chkBaudRate15.Checked
    End Sub

    ''' <summary>
    ''' The form can be resized before Load has run; the m_flgLoaded check makes those early events
    ''' do nothing.
    ''' </summary>
    Private Sub frmCOM_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If m_flgLoaded = False Then Exit Sub
        ' Keeps picCOM 8 pixels smaller than the form in each direction; it sits at location (3,
        ' 5), which Load sets.
        picCOM.Height = Me.Height - 8
        picCOM.Width = Me.Width - 8
    End Sub

    ''' <summary>
    ''' A CheckBox toggles Checked before Click is raised, so chkModbus0.Checked already holds the
    ''' new state here. The two Modbus boxes are independent, so both, one or neither can be
    ''' checked.
    ''' </summary>
    Private Sub chkModbus0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkModbus0.Click
        Dim RetValue As Integer
        Dim iRTU As Integer
        Dim iASCII As Integer
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand

        ' With either flag False, the click changes only the screen, and the state reaches
        ' g_flgChkModbus later through Disposed.
        If g_flgYcTest = False Then Exit Sub
        If g_flgSettingsMDB = False Then Exit Sub

        SqlString = ""
        iRTU = IIf(chkModbus0.Checked, 1, 0)
        iASCII = IIf(chkModbus1.Checked, 1, 0)
        ' The update has no Where clause, so it sets RTU in every row of Modbus; Load reads back
        ' only the first row. 1 means checked, which is the same encoding Load tests.
        SqlString = "Update Modbus Set RTU=" & iRTU
        Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
        Try
            RetValue = Cmd.ExecuteNonQuery()
        Catch Exception As System.Exception
            ' A failed write shows the error text padded with six spaces. The box keeps its new
            ' state, so screen and table can differ until the form is reopened.
            MsgBox(Exception.Message & Space(6), _
                 MsgBoxStyle.Exclamation, "ATC")
        End Try
    End Sub

    ''' <summary>
    ''' Same as chkModbus0_Click but writes only the ASCII column, from chkModbus1.
    ''' </summary>
    Private Sub chkModbus1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkModbus1.Click
        Dim RetValue As Integer
        Dim iRTU As Integer
        Dim iASCII As Integer
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand

        If g_flgYcTest = False Then Exit Sub
        If g_flgSettingsMDB = False Then Exit Sub

        SqlString = ""
        iRTU = IIf(chkModbus0.Checked, 1, 0)
        iASCII = IIf(chkModbus1.Checked, 1, 0)
        SqlString = "Update Modbus Set ASCII=" & iASCII
        Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
        Try
            RetValue = Cmd.ExecuteNonQuery()
        Catch Exception As System.Exception
            MsgBox(Exception.Message & Space(6), _
                 MsgBoxStyle.Exclamation, "ATC")
        End Try
    End Sub

    ''' <summary>
    ''' Preview only, so the box may still hold more than 255 here. Example: 10 gives A, padded to
    ''' 0A, and a blank box gives 00. A longer hex result is shown as it is, so 999 shows 3E7
    ''' until LostFocus clamps it.
    ''' </summary>
    Private Sub txtStation0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStation0.TextChanged
        Dim strHex As String

        ' Val reads the leading digits; the number it returns is stored as text, and Hex$ turns
        ' that text back into a number.
        strHex = Val(Trim(txtStation0.Text))
        strHex = Hex$(strHex)
        strHex = IIf(Len(strHex) >= 2, strHex, "0" & strHex)

        lblHex0.Text = "(Hex : " & strHex & ")"
    End Sub

    ''' <summary>
    ''' Only Backspace (character code 8) and the digits 0 to 9 (codes 48 to 57) pass. Every other
    ''' key has its character replaced, which keeps signs, letters and spaces out of the box as it
    ''' is typed.
    ''' </summary>
    Private Sub txtStation0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStation0.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Commits the first station number: it clamps the box, updates g_iStation0, refreshes the hex
    ''' label and writes iFrom.
    ''' </summary>
    Public Sub txtStation0_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtStation0.LostFocus
        Dim sStation As String
        Dim strHex As String
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand
        Dim RetValue As Integer

        ' Trimmed first so that a box holding only spaces counts as blank below.
        txtStation0.Text = Trim(txtStation0.Text)
        sStation = Val(txtStation0.Text)
        ' Rules: a blank box becomes 1, a value above 255 becomes 255, and anything else is
        ' rewritten from Val. For example, 0300 becomes 255 with hex FF, 007 becomes 7 with hex
        ' 07, 0 stays 0 with hex 00, and blank becomes 1 with hex 01.
        If Len(txtStation0.Text) = 0 Then
            txtStation0.Text = "1"
            sStation = "1"
        ElseIf Val(sStation) > 255 Then
            txtStation0.Text = 255
            sStation = 255
        Else
            txtStation0.Text = sStation
        End If
        ' Load reads this global to refill the box the next time the form opens.
        g_iStation0 = Val(txtStation0.Text)


        strHex = Hex$(sStation)
        strHex = IIf(Len(strHex) = 2, strHex, "0" & strHex)

        lblHex0.Text = "(Hex : " & strHex & ")"
        ' A failed write is ignored without a message, unlike the check box and radio handlers;
        ' the box and the global keep the new value.
        If g_flgYcTest = True And g_flgSettingsMDB = True Then
            SqlString = ""
            SqlString = "Update Station Set iFrom=" & Val(txtStation0.Text)
            Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
            Try
                RetValue = Cmd.ExecuteNonQuery()
            Catch Exception As System.Exception
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Hex preview for the second box, fed to lblHex1 by the same rules as txtStation0_TextChanged.
    ''' </summary>
    Private Sub txtStation1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStation1.TextChanged
        Dim strHex As String

        strHex = Val(Trim(txtStation1.Text))
        strHex = Hex$(strHex)
        strHex = IIf(Len(strHex) >= 2, strHex, "0" & strHex)

        lblHex1.Text = "(Hex : " & strHex & ")"
    End Sub

    ''' <summary>
    ''' Same digits-and-Backspace filter as txtStation0_KeyPress.
    ''' </summary>
    Private Sub txtStation1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStation1.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same clamp to 1..255 as txtStation0_LostFocus, applied to this box only. It updates
    ''' g_iStation1 and writes the iTo column; a failed write is ignored.
    ''' </summary>
    Public Sub txtStation1_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtStation1.LostFocus
        Dim sStation As String
        Dim strHex As String
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand
        Dim RetValue As Integer

        txtStation1.Text = Trim(txtStation1.Text)
        sStation = Val(txtStation1.Text)

        If Len(txtStation1.Text) = 0 Then
            txtStation1.Text = "1"
            sStation = "1"
        ElseIf Val(sStation) > 255 Then
            txtStation1.Text = 255
            sStation = 255
        Else
            txtStation1.Text = sStation
        End If
        g_iStation1 = Val(txtStation1.Text)

        strHex = Hex$(sStation)
        strHex = IIf(Len(strHex) = 2, strHex, "0" & strHex)

        lblHex1.Text = "(Hex : " & strHex & ")"
        If g_flgYcTest = True And g_flgSettingsMDB = True Then
            SqlString = ""
            SqlString = "Update Station Set iTo=" & Val(txtStation1.Text)
            Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
            Try
                RetValue = Cmd.ExecuteNonQuery()
            Catch Exception As System.Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' All six radio Click handlers call UpdateSettings, which ignores the sender and reads
    ''' whichever button is checked. Clicking an already checked button therefore writes the same
    ''' value again.
    ''' </summary>
    Private Sub radSettings0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSettings0.Click
        UpdateSettings()
    End Sub

    Private Sub radSettings1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSettings1.Click
        UpdateSettings()
    End Sub

    Private Sub radSettings2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSettings2.Click
        UpdateSettings()
    End Sub

    Private Sub radSettings3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSettings3.Click
        UpdateSettings()
    End Sub

    Private Sub radSettings4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSettings4.Click
        UpdateSettings()
    End Sub

    Private Sub radSettings5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSettings5.Click
        UpdateSettings()
    End Sub

    ''' <summary>
    ''' Writes the checked frame format to Settings.Format. Like the other writes, it runs only when
    ''' g_flgYcTest and g_flgSettingsMDB are both True.
    ''' </summary>
    Private Sub UpdateSettings()
        Dim strFormat, SqlString As String
        Dim Cmd As OleDb.OleDbCommand
        Dim RetValue As Integer

        If g_flgYcTest = True And g_flgSettingsMDB = True Then
            SqlString = ""
            strFormat = ""
            ' The first checked button wins. If none is checked, strFormat stays empty and an
            ' empty string is stored, which Load's matching then ignores.
            If radSettings0.Checked = True Then
                strFormat = "n,8,1"
            ElseIf radSettings1.Checked = True Then
                strFormat = "e,8,1"
            ElseIf radSettings2.Checked = True Then
                strFormat = "o,8,1"
            ElseIf radSettings3.Checked = True Then
                strFormat = "n,8,2"
            ElseIf radSettings4.Checked = True Then
                strFormat = "e,8,2"
            ElseIf radSettings5.Checked = True Then
                strFormat = "o,8,2"
            End If
            ' The value is one of the six fixed strings above, quoted for the SQL. The update has
            ' no Where clause, so every Settings row receives it.
            SqlString = "Update Settings Set Format='" & strFormat & "'"
            Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
            Try
                RetValue = Cmd.ExecuteNonQuery()
            Catch Exception As System.Exception
                ' A failed write is reported in a message box; the radio selection stays as
                ' clicked.
                MsgBox(Exception.Message & Space(6), _
                     MsgBoxStyle.Exclamation, "ATC")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Same digits-and-Backspace filter as the station boxes.
    ''' </summary>
    Private Sub txtTimeout_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeout.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Commits the timeout: a blank box becomes 250, and any other digit string is rewritten
    ''' through Val. For example, 0300 becomes 300. There is no upper bound.
    ''' </summary>
    Private Sub txtTimeout_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeout.LostFocus
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand
        Dim RetValue As Integer

        ' sender is typed Object, so .Text is resolved at run time and refers to txtTimeout
        ' itself.
        If sender.Text = "" Then
            sender.Text = 250
        End If
        txtTimeout.Text = Val(txtTimeout.Text)
        g_iTimeout = Val(txtTimeout.Text)
        ' Both globals receive the same number: g_iTimeout is the working value and g_iTxtTimeout
        ' is what Load puts back in the box.
        g_iTxtTimeout = Val(txtTimeout.Text)

        If g_flgYcTest = True And g_flgSettingsMDB = True Then
            SqlString = ""
            ' The update has no Where clause, so every Timeout row is updated; errors are ignored
            ' without a message.
            SqlString = "Update Timeout Set Timeout=" & g_iTimeout
            Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
            Try
                RetValue = Cmd.ExecuteNonQuery()
            Catch Exception As System.Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The baud-rate handlers share one pattern. Each writes 1 or 0 for its own box into its own
    ''' column, 0 to C1200 up to 12 to C921600, and guards, update and error message are the same as
    ''' in chkModbus0_Click.
    ''' </summary>
    Private Sub chkBaudRate0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate0.Click
        Dim RetValue As Integer
        Dim iValue As Integer
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand

        If g_flgYcTest = False Then Exit Sub
        If g_flgSettingsMDB = False Then Exit Sub

        SqlString = ""
        ' A box toggles before Click, so iValue reflects the new state; Load later treats only 1
        ' as checked.
        iValue = IIf(chkBaudRate0.Checked, 1, 0)
        SqlString = "Update BaudRate Set C1200=" & iValue & ""

        Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
        Try
            RetValue = Cmd.ExecuteNonQuery()
        Catch Exception As System.Exception
            MsgBox(Exception.Message & Space(6), _
                 MsgBoxStyle.Exclamation, "ATC")
        End Try

    End Sub

    ''' <summary>
    ''' Writes box 1 to column C2400.
    ''' </summary>
    Private Sub chkBaudRate1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate1.Click
        Dim RetValue As Integer
        Dim iValue As Integer
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand

        If g_flgYcTest = False Then Exit Sub
        If g_flgSettingsMDB = False Then Exit Sub

        SqlString = ""
        iValue = IIf(chkBaudRate1.Checked, 1, 0)
        SqlString = "Update BaudRate Set C2400=" & iValue

        Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
        Try
            RetValue = Cmd.ExecuteNonQuery()
        Catch Exception As System.Exception
            MsgBox(Exception.Message & Space(6), _
                 MsgBoxStyle.Exclamation, "ATC")
        End Try

    End Sub

    ''' <summary>
    ''' Writes box 2 to column C4800.
    ''' </summary>
    Private Sub chkBaudRate2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate2.Click
        Dim RetValue As Integer
        Dim iValue As Integer
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand

        If g_flgYcTest = False Then Exit Sub
        If g_flgSettingsMDB = False Then Exit Sub

        SqlString = ""
        iValue = IIf(chkBaudRate2.Checked, 1, 0)
        SqlString = "Update BaudRate Set C4800=" & iValue

        Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
        Try
            RetValue = Cmd.ExecuteNonQuery()
        Catch Exception As System.Exception
            MsgBox(Exception.Message & Space(6), _
                 MsgBoxStyle.Exclamation, "ATC")
        End Try
    End Sub

    ''' <summary>
    ''' Writes box 3 to column C9600; the SQL text is built across two lines but is a single
    ''' statement.
    ''' </summary>
    Private Sub chkBaudRate3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate3.Click
        Dim RetValue As Integer
        Dim iValue As Integer
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand

        If g_flgYcTest = False Then Exit Sub
        If g_flgSettingsMDB = False Then Exit Sub

        SqlString = ""
        iValue = IIf(chkBaudRate3.Checked, 1, 0)
        SqlString = "Update BaudRate Set " & _
        " C9600=" & iValue
        Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
        Try
            RetValue = Cmd.ExecuteNonQuery()
        Catch Exception As System.Exception
            MsgBox(Exception.Message & Space(6), _
                 MsgBoxStyle.Exclamation, "ATC")
        End Try
    End Sub

    ''' <summary>
    ''' Writes box 4 to column C14400.
    ''' </summary>
    Private Sub chkBaudRate4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate4.Click
        Dim RetValue As Integer
        Dim iValue As Integer
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand

        If g_flgYcTest = False Then Exit Sub
        If g_flgSettingsMDB = False Then Exit Sub

        SqlString = ""
        iValue = IIf(chkBaudRate4.Checked, 1, 0)
        SqlString = "Update BaudRate Set C14400=" & iValue
        Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
        Try
            RetValue = Cmd.ExecuteNonQuery()
        Catch Exception As System.Exception
            MsgBox(Exception.Message & Space(6), _
                 MsgBoxStyle.Exclamation, "ATC")
        End Try

    End Sub

    ''' <summary>
    ''' Writes box 5 to column C19200.
    ''' </summary>
    Private Sub chkBaudRate5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate5.Click
        Dim RetValue As Integer
        Dim iValue As Integer
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand

        If g_flgYcTest = False Then Exit Sub
        If g_flgSettingsMDB = False Then Exit Sub

        SqlString = ""
        iValue = IIf(chkBaudRate5.Checked, 1, 0)
        SqlString = "Update BaudRate Set C19200=" & iValue
        Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
        Try
            RetValue = Cmd.ExecuteNonQuery()
        Catch Exception As System.Exception
            MsgBox(Exception.Message & Space(6), _
                 MsgBoxStyle.Exclamation, "ATC")
        End Try

    End Sub

    ''' <summary>
    ''' Writes box 6 to column C28800.
    ''' </summary>
    Private Sub chkBaudRate6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate6.Click
        Dim RetValue As Integer
        Dim iValue As Integer
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand

        If g_flgYcTest = False Then Exit Sub
        If g_flgSettingsMDB = False Then Exit Sub

        SqlString = ""
        iValue = IIf(chkBaudRate6.Checked, 1, 0)
        SqlString = "Update BaudRate Set C28800=" & iValue
        Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
        Try
            RetValue = Cmd.ExecuteNonQuery()
        Catch Exception As System.Exception
            MsgBox(Exception.Message & Space(6), _
                 MsgBoxStyle.Exclamation, "ATC")
        End Try
    End Sub

    ''' <summary>
    ''' Writes box 7 to column C38400.
    ''' </summary>
    Private Sub chkBaudRate7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate7.Click
        Dim RetValue As Integer
        Dim iValue As Integer
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand

        If g_flgYcTest = False Then Exit Sub
        If g_flgSettingsMDB = False Then Exit Sub

        SqlString = ""
        iValue = IIf(chkBaudRate7.Checked, 1, 0)
        SqlString = "Update BaudRate Set C38400=" & iValue
        Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
        Try
            RetValue = Cmd.ExecuteNonQuery()
        Catch Exception As System.Exception
            MsgBox(Exception.Message & Space(6), _
                 MsgBoxStyle.Exclamation, "ATC")
        End Try
    End Sub

    ''' <summary>
    ''' Writes box 8 to column C57600.
    ''' </summary>
    Private Sub chkBaudRate8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate8.Click
        Dim RetValue As Integer
        Dim iValue As Integer
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand

        If g_flgYcTest = False Then Exit Sub
        If g_flgSettingsMDB = False Then Exit Sub

        SqlString = ""
        iValue = IIf(chkBaudRate8.Checked, 1, 0)
        SqlString = "Update BaudRate Set C57600=" & iValue
        Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
        Try
            RetValue = Cmd.ExecuteNonQuery()
        Catch Exception As System.Exception
            MsgBox(Exception.Message & Space(6), _
                 MsgBoxStyle.Exclamation, "ATC")
        End Try
    End Sub

    ''' <summary>
    ''' Writes box 9 to column C115200.
    ''' </summary>
    Private Sub chkBaudRate9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate9.Click
        Dim RetValue As Integer
        Dim iValue As Integer
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand

        If g_flgYcTest = False Then Exit Sub
        If g_flgSettingsMDB = False Then Exit Sub

        SqlString = ""
        iValue = IIf(chkBaudRate9.Checked, 1, 0)
        SqlString = "Update BaudRate Set C115200=" & iValue
        Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
        Try
            RetValue = Cmd.ExecuteNonQuery()
        Catch Exception As System.Exception
            MsgBox(Exception.Message & Space(6), _
                 MsgBoxStyle.Exclamation, "ATC")
        End Try
    End Sub

    ''' <summary>
    ''' Writes box 10 to column C230400.
    ''' </summary>
    Private Sub chkBaudRate10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate10.Click
        Dim RetValue As Integer
        Dim iValue As Integer
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand

        If g_flgYcTest = False Then Exit Sub
        If g_flgSettingsMDB = False Then Exit Sub

        SqlString = ""
        iValue = IIf(chkBaudRate10.Checked, 1, 0)
        SqlString = "Update BaudRate Set C230400=" & iValue
        Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
        Try
            RetValue = Cmd.ExecuteNonQuery()
        Catch Exception As System.Exception
            MsgBox(Exception.Message & Space(6), _
                 MsgBoxStyle.Exclamation, "ATC")
        End Try
    End Sub

    ''' <summary>
    ''' Writes box 11 to column C460800.
    ''' </summary>
    Private Sub chkBaudRate11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate11.Click
        Dim RetValue As Integer
        Dim iValue As Integer
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand

        If g_flgYcTest = False Then Exit Sub
        If g_flgSettingsMDB = False Then Exit Sub

        SqlString = ""
        iValue = IIf(chkBaudRate11.Checked, 1, 0)
        SqlString = "Update BaudRate Set C460800=" & iValue
        Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
        Try
            RetValue = Cmd.ExecuteNonQuery()
        Catch Exception As System.Exception
            MsgBox(Exception.Message & Space(6), _
                 MsgBoxStyle.Exclamation, "ATC")
        End Try
    End Sub

    ''' <summary>
    ''' Writes box 12 to column C921600, the last column. Boxes 13 to 15 are written to no table
    ''' here; their state is kept only in g_flgChkBaudRate through Disposed.
    ''' </summary>
    Private Sub chkBaudRate12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate12.Click
        Dim RetValue As Integer
        Dim iValue As Integer
        Dim SqlString As String
        Dim Cmd As OleDb.OleDbCommand

        If g_flgYcTest = False Then Exit Sub
        If g_flgSettingsMDB = False Then Exit Sub

        SqlString = ""
        iValue = IIf(chkBaudRate12.Checked, 1, 0)
        SqlString = "Update BaudRate Set C921600=" & iValue
        Cmd = New OleDb.OleDbCommand(SqlString, g_cnSettings)
        Try
            RetValue = Cmd.ExecuteNonQuery()
        Catch Exception As System.Exception
            MsgBox(Exception.Message & Space(6), _
                 MsgBoxStyle.Exclamation, "ATC")
        End Try

    End Sub

    ''' <summary>
    ''' A click on the background picture box sets the shared g_sGartatiaKey to an empty string.
    ''' </summary>
    Private Sub picCOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCOM.Click
        g_sGartatiaKey = ""
    End Sub
End Class
