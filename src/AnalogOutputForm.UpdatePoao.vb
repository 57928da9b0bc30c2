' Takes the output settings typed on the POAO tabs of the analog-output form and writes them to a
' module over Modbus. The click handler first runs the shared pre-handle check, then converts
' every box with Val, writes the parsed value back, and range-checks it. Only when every box
' passes does anything go out. It then sends six Write Multiple Registers (function 10H) blocks in
' a fixed order, followed by four Write Single Coil (function 05H) requests. After each send it
' reads the shared globals g_strErrMessage and g_iCOMPort to choose between stopping on a
' disconnect, stopping on a timeout, or going on to the next step.
Imports System.IO.Ports
Imports System.Threading

Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form


#Region "Update POAO"

    ''' <summary>
    ''' Runs in three phases: validate every field, send the register blocks, then send the coils.
    ''' Validation fully precedes sending, so a single bad value means no Modbus traffic at all.
    ''' Once sending starts, each step depends on the one before it succeeding. If a later block
    ''' fails, the blocks already sent stay written on the module. The success dialog appears only
    ''' after the last coil write.
    ''' </summary>
    Private Sub cmdUpdatePOAO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatePOAO.Click

        ' Each box's text is implicitly converted into this Integer before hex encoding. After the
        ' Val pass the text is numeric, so the conversion does not fail; a fractional entry such
        ' as 12.5 is rounded to an integer.
        Dim iData As Integer

        Dim sCmd() As String
        ' Holds the coil value for the current pass of the coil loop, either "00" or "FF".
        Dim sBitSendString As String
        ' Builds the register payload as a run of 4-digit hex words, one per box, in the order the
        ' registers are written. Each block below resets it with its first assignment.
        Dim sByteSendString As String
        Dim sTxdMessage As String
        ' Response from the last Modbus call. An empty string is treated as a failed request,
        ' alongside any g_strErrMessage other than "OK".
        Dim sRxdMessage As String
        Dim ii As Integer


        ' When the shared pre-handle returns False, the handler stops before touching any box or
        ' the connection.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' Val parses only the leading number, so "abc" or an empty box becomes 0 and "12abc"
        ' becomes 12. Writing the result back shows the user exactly which value will be checked
        ' and sent.
        txtAQ0POAO.Text = Val(txtAQ0POAO.Text)
        txtAQ1POAO.Text = Val(txtAQ1POAO.Text)
        txtAQ2POAO.Text = Val(txtAQ2POAO.Text)
        txtAQ3POAO.Text = Val(txtAQ3POAO.Text)
        txtAQ4POAO.Text = Val(txtAQ4POAO.Text)
        txtAQ5POAO.Text = Val(txtAQ5POAO.Text)
        txtAQ6POAO.Text = Val(txtAQ6POAO.Text)
        txtAQ7POAO.Text = Val(txtAQ7POAO.Text)

        ' Each check below follows the same pattern: switch to the tab that owns the box, focus
        ' the box, and show the localized range message. It then sets the cursor back to default,
        ' re-enables TimerSearch and leaves. Checks run in the order they appear, so only the
        ' first out-of-range box is reported.
        If Val(txtAQ0POAO.Text) < 0 OrElse Val(txtAQ0POAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabAQPOAO
            txtAQ0POAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ1POAO.Text) < 0 OrElse Val(txtAQ1POAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabAQPOAO
            txtAQ1POAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ2POAO.Text) < 0 OrElse Val(txtAQ2POAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabAQPOAO
            txtAQ2POAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ3POAO.Text) < 0 OrElse Val(txtAQ3POAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabAQPOAO
            txtAQ3POAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ4POAO.Text) < 0 OrElse Val(txtAQ4POAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabAQPOAO
            txtAQ4POAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ5POAO.Text) < 0 OrElse Val(txtAQ5POAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabAQPOAO
            txtAQ5POAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ6POAO.Text) < 0 OrElse Val(txtAQ6POAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabAQPOAO
            txtAQ6POAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ7POAO.Text) < 0 OrElse Val(txtAQ7POAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabAQPOAO
            txtAQ7POAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Second group of eight channel values, on the TabPAPOAO tab, with the same 0 to 4000
        ' range as the first group.
        txtAQ0PAPOAO.Text = Val(txtAQ0PAPOAO.Text)
        txtAQ1PAPOAO.Text = Val(txtAQ1PAPOAO.Text)
        txtAQ2PAPOAO.Text = Val(txtAQ2PAPOAO.Text)
        txtAQ3PAPOAO.Text = Val(txtAQ3PAPOAO.Text)
        txtAQ4PAPOAO.Text = Val(txtAQ4PAPOAO.Text)
        txtAQ5PAPOAO.Text = Val(txtAQ5PAPOAO.Text)
        txtAQ6PAPOAO.Text = Val(txtAQ6PAPOAO.Text)
        txtAQ7PAPOAO.Text = Val(txtAQ7PAPOAO.Text)

        ' A failure in this group selects TabPAPOAO instead of TabAQPOAO, so the focused box is
        ' visible when the message appears.
        If Val(txtAQ0PAPOAO.Text) < 0 OrElse Val(txtAQ0PAPOAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabPAPOAO
            txtAQ0PAPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ1PAPOAO.Text) < 0 OrElse Val(txtAQ1PAPOAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabPAPOAO
            txtAQ1PAPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ2PAPOAO.Text) < 0 OrElse Val(txtAQ2PAPOAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabPAPOAO
            txtAQ2PAPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ3PAPOAO.Text) < 0 OrElse Val(txtAQ3PAPOAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabPAPOAO
            txtAQ3PAPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ4PAPOAO.Text) < 0 OrElse Val(txtAQ4PAPOAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabPAPOAO
            txtAQ4PAPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ5PAPOAO.Text) < 0 OrElse Val(txtAQ5PAPOAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabPAPOAO
            txtAQ5PAPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ6PAPOAO.Text) < 0 OrElse Val(txtAQ6PAPOAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabPAPOAO
            txtAQ6PAPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ7PAPOAO.Text) < 0 OrElse Val(txtAQ7PAPOAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabPAPOAO
            txtAQ7PAPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' This group mixes two naming styles. PfPoaoBox0 to PfPoaoBox5 hold channels 0 to 5, and
        ' txtAQ6PFPOAO and txtAQ7PFPOAO hold channels 6 and 7. All eight live on PfpoaoTabPage and
        ' are sent in that order.
        PfPoaoBox0.Text = Val(PfPoaoBox0.Text)
        PfPoaoBox1.Text = Val(PfPoaoBox1.Text)
        PfPoaoBox2.Text = Val(PfPoaoBox2.Text)
        PfPoaoBox3.Text = Val(PfPoaoBox3.Text)
        PfPoaoBox4.Text = Val(PfPoaoBox4.Text)
        PfPoaoBox5.Text = Val(PfPoaoBox5.Text)
        txtAQ6PFPOAO.Text = Val(txtAQ6PFPOAO.Text)
        txtAQ7PFPOAO.Text = Val(txtAQ7PFPOAO.Text)

        ' The lower bound here is 10, not 0. An empty or non-numeric box, which Val turns into 0,
        ' is therefore rejected in this group rather than sent as zero.
        If Val(PfPoaoBox0.Text) < 10 OrElse Val(PfPoaoBox0.Text) > 10000 Then
            TabSubPOAO.SelectedTab = PfpoaoTabPage
            PfPoaoBox0.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(PfPoaoBox1.Text) < 10 OrElse Val(PfPoaoBox1.Text) > 10000 Then
            TabSubPOAO.SelectedTab = PfpoaoTabPage
            PfPoaoBox1.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(PfPoaoBox2.Text) < 10 OrElse Val(PfPoaoBox2.Text) > 10000 Then
            TabSubPOAO.SelectedTab = PfpoaoTabPage
            PfPoaoBox2.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(PfPoaoBox3.Text) < 10 OrElse Val(PfPoaoBox3.Text) > 10000 Then
            TabSubPOAO.SelectedTab = PfpoaoTabPage
            PfPoaoBox3.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(PfPoaoBox4.Text) < 10 OrElse Val(PfPoaoBox4.Text) > 10000 Then
            TabSubPOAO.SelectedTab = PfpoaoTabPage
            PfPoaoBox4.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(PfPoaoBox5.Text) < 10 OrElse Val(PfPoaoBox5.Text) > 10000 Then
            TabSubPOAO.SelectedTab = PfpoaoTabPage
            PfPoaoBox5.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Channels 6 and 7 of this group keep the txtAQ naming but share the 10 to 10000 range and
        ' the same tab as the PfPoaoBox fields above.
        If Val(txtAQ6PFPOAO.Text) < 10 OrElse Val(txtAQ6PFPOAO.Text) > 10000 Then
            TabSubPOAO.SelectedTab = PfpoaoTabPage
            txtAQ6PFPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ7PFPOAO.Text) < 10 OrElse Val(txtAQ7PFPOAO.Text) > 10000 Then
            TabSubPOAO.SelectedTab = PfpoaoTabPage
            txtAQ7PFPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Third numeric group of eight channels, on TabPRPOAO, limited to 0 to 100.
        txtAQ0PRPOAO.Text = Val(txtAQ0PRPOAO.Text)
        txtAQ1PRPOAO.Text = Val(txtAQ1PRPOAO.Text)
        txtAQ2PRPOAO.Text = Val(txtAQ2PRPOAO.Text)
        txtAQ3PRPOAO.Text = Val(txtAQ3PRPOAO.Text)
        txtAQ4PRPOAO.Text = Val(txtAQ4PRPOAO.Text)
        txtAQ5PRPOAO.Text = Val(txtAQ5PRPOAO.Text)
        txtAQ6PRPOAO.Text = Val(txtAQ6PRPOAO.Text)
        txtAQ7PRPOAO.Text = Val(txtAQ7PRPOAO.Text)

        ' The upper bound for this group is 100, far below the other groups. Any entry from 101
        ' upward stops the handler here, even though a 16-bit register could hold it.
        If Val(txtAQ0PRPOAO.Text) < 0 OrElse Val(txtAQ0PRPOAO.Text) > 100 Then
            TabSubPOAO.SelectedTab = TabPRPOAO
            txtAQ0PRPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 100" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ1PRPOAO.Text) < 0 OrElse Val(txtAQ1PRPOAO.Text) > 100 Then
            TabSubPOAO.SelectedTab = TabPRPOAO
            txtAQ1PRPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 100" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ2PRPOAO.Text) < 0 OrElse Val(txtAQ2PRPOAO.Text) > 100 Then
            TabSubPOAO.SelectedTab = TabPRPOAO
            txtAQ2PRPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 100" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ3PRPOAO.Text) < 0 OrElse Val(txtAQ3PRPOAO.Text) > 100 Then
            TabSubPOAO.SelectedTab = TabPRPOAO
            txtAQ3PRPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 100" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ4PRPOAO.Text) < 0 OrElse Val(txtAQ4PRPOAO.Text) > 100 Then
            TabSubPOAO.SelectedTab = TabPRPOAO
            txtAQ4PRPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 100" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ5PRPOAO.Text) < 0 OrElse Val(txtAQ5PRPOAO.Text) > 100 Then
            TabSubPOAO.SelectedTab = TabPRPOAO
            txtAQ5PRPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 100" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ6PRPOAO.Text) < 0 OrElse Val(txtAQ6PRPOAO.Text) > 100 Then
            TabSubPOAO.SelectedTab = TabPRPOAO
            txtAQ6PRPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 100" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ7PRPOAO.Text) < 0 OrElse Val(txtAQ7PRPOAO.Text) > 100 Then
            TabSubPOAO.SelectedTab = TabPRPOAO
            txtAQ7PRPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 100" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Only four channels exist in the ABA group, so only four boxes are parsed and checked
        ' here; the ABF group below also has four.
        txtAQ0ABAPOAO.Text = Val(txtAQ0ABAPOAO.Text)
        txtAQ1ABAPOAO.Text = Val(txtAQ1ABAPOAO.Text)
        txtAQ2ABAPOAO.Text = Val(txtAQ2ABAPOAO.Text)
        txtAQ3ABAPOAO.Text = Val(txtAQ3ABAPOAO.Text)

        ' Uses the same 0 to 4000 range as the first two groups. The owning tab is TabABAPOAO.
        If Val(txtAQ0ABAPOAO.Text) < 0 OrElse Val(txtAQ0ABAPOAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabABAPOAO
            txtAQ0ABAPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ1ABAPOAO.Text) < 0 OrElse Val(txtAQ1ABAPOAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabABAPOAO
            txtAQ1ABAPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ2ABAPOAO.Text) < 0 OrElse Val(txtAQ2ABAPOAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabABAPOAO
            txtAQ2ABAPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ3ABAPOAO.Text) < 0 OrElse Val(txtAQ3ABAPOAO.Text) > 4000 Then
            TabSubPOAO.SelectedTab = TabABAPOAO
            txtAQ3ABAPOAO.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Four values on TabABFPOAO, checked against 10 to 10000 like the PF group.
        AbValueBox0.Text = Val(AbValueBox0.Text)
        AbValueBox1.Text = Val(AbValueBox1.Text)
        AbValueBox2.Text = Val(AbValueBox2.Text)
        AbValueBox3.Text = Val(AbValueBox3.Text)

        If Val(AbValueBox0.Text) < 10 OrElse Val(AbValueBox0.Text) > 10000 Then
            TabSubPOAO.SelectedTab = TabABFPOAO
            AbValueBox0.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(AbValueBox1.Text) < 10 OrElse Val(AbValueBox1.Text) > 10000 Then
            TabSubPOAO.SelectedTab = TabABFPOAO
            AbValueBox1.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(AbValueBox2.Text) < 10 OrElse Val(AbValueBox2.Text) > 10000 Then
            TabSubPOAO.SelectedTab = TabABFPOAO
            AbValueBox2.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Last validation. Getting past this check means every box on every POAO tab holds an
        ' in-range number, so the sending phase can begin.
        If Val(AbValueBox3.Text) < 10 OrElse Val(AbValueBox3.Text) > 10000 Then
            TabSubPOAO.SelectedTab = TabABFPOAO
            AbValueBox3.Focus()
            MsgBox(LoadLangString("9034") & Space(1) & "10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fabrikam")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Both strings start empty before sending. sBitSendString is assigned only inside the coil
        ' loop.
        sBitSendString = ""
        sByteSendString = ""
        ReDim sCmd(10)
        ' From here to the end of the handler, a runtime error no longer raises an exception;
        ' execution moves on to the next statement. Failures surface only through Err or through
        ' the globals checked after each Modbus call.
        On Error Resume Next
        ' Stale bytes are cleared from the serial buffers only on a serial link. When the Ethernet
        ' link is active these calls are skipped entirely.
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            ' A failure in either discard sets Err, and the handler treats it as a lost COM port.
            ' It builds the shared disconnect text and hands over to ComIsDisconnected before any
            ' register is written.
            If Err().Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected         'Globle variables
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Each value is encoded as exactly four hex digits, one 16-bit register. Hex gives the
        ' shortest hex form, "000" is prepended, and the rightmost four characters are kept.
        ' Worked examples: 4000 gives "FA0", then "000FA0", then "0FA0"; 10 gives "000A"; and
        ' 10000 gives "2710". Eight channels therefore make a 32-character payload.
        iData = txtAQ0POAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ1POAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ2POAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ3POAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ4POAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ5POAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ6POAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ7POAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        ' Writes the eight first-group registers in one function 10H request starting at &H20. It
        ' passes 0 as the station argument, while the coil writes below use g_iStation.
        sRxdMessage = Modbus10H_RTU(0, &H20, 8, sByteSendString)

        ' The exact disconnect text built from g_iCOMPort and g_strIsDisconnected is checked
        ' first. That case removes the selected module's nodes instead of showing a timeout. Any
        ' other non-OK message, or an empty reply, goes to the timeout branch.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" OrElse sRxdMessage = "" Then
            ' In the timeout branch the form is cleared with "Disconnected", the error is shown,
            ' and TimerSearch is passed with True. No later block is sent.
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If

        ' The first word of each block is assigned, not appended, so this payload starts fresh
        ' instead of growing onto the previous block's 32 characters.
        iData = txtAQ0PAPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ1PAPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ2PAPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ3PAPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ4PAPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ5PAPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ6PAPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ7PAPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        ' Sends the second group as eight registers starting at &H5D0, with the same station
        ' argument and error handling as the first block.
        sRxdMessage = Modbus10H_RTU(0, &H5D0, 8, sByteSendString)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" OrElse sRxdMessage = "" Then
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If

        ' Payload order is PfPoaoBox0 to PfPoaoBox5, then txtAQ6PFPOAO and txtAQ7PFPOAO, which
        ' matches channels 0 to 7 in the consecutive registers.
        iData = PfPoaoBox0.Text
        sTxdMessage = CStr(iData)
        sByteSendString = Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = PfPoaoBox1.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = PfPoaoBox2.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = PfPoaoBox3.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = PfPoaoBox4.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = PfPoaoBox5.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ6PFPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ7PFPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        ' The eight PF values are written from &H5E0, so this block starts 16 registers after the
        ' previous block's start address.
        sRxdMessage = Modbus10H_RTU(0, &H5E0, 8, sByteSendString)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" OrElse sRxdMessage = "" Then
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If

        ' The 0 to 100 values encode just like the others. For example, 100 becomes "64", then
        ' "00064", then "0064".
        iData = txtAQ0PRPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ1PRPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ2PRPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ3PRPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ4PRPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ5PRPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ6PRPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ7PRPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        ' The eight PR values are written from &H5F0; if this fails, the earlier three blocks
        ' remain written.
        sRxdMessage = Modbus10H_RTU(0, &H5F0, 8, sByteSendString)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" OrElse sRxdMessage = "" Then
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If

        ' Only four registers are built here, so this payload is 16 hex characters.
        iData = txtAQ0ABAPOAO.Text 'Fill the first registser's data.
        sTxdMessage = CStr(iData)
        sByteSendString = Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ1ABAPOAO.Text 'Fill the second registser's data.
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ2ABAPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = txtAQ3ABAPOAO.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        ' The register count passed is 4, matching the four words just built. Changing the number
        ' of boxes means changing both this count and the payload.
        sRxdMessage = Modbus10H_RTU(0, &H600, 4, sByteSendString)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" OrElse sRxdMessage = "" Then
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If

        ' The ABF values are encoded the same way. For example, 10 becomes "000A" and 10000
        ' becomes "2710".
        iData = AbValueBox0.Text 'Fill the first registser's data.
        sTxdMessage = CStr(iData)
        sByteSendString = Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = AbValueBox1.Text 'Fill the second registser's data.
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = AbValueBox2.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        iData = AbValueBox3.Text
        sTxdMessage = CStr(iData)
        sByteSendString = sByteSendString & Strings.Right("000" & Hex(sTxdMessage), 4)

        ' Final register block: four words starting at &H610. After it succeeds, only the coils
        ' remain.
        sRxdMessage = Modbus10H_RTU(0, &H610, 4, sByteSendString)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" OrElse sRxdMessage = "" Then
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If

        ' Coils 128 to 131 are written one at a time, one per direction pair. The CW option sends
        ' "00", and the CCW option of the pair sends "FF".
        For ii = 0 To 3
            ' For each of the four pairs, the first option selects "00" and the second selects
            ' "FF". If neither is checked, the value set by the previous pass is sent again.
            If optAQnABDPOAO(ii).Checked = True Then
                sBitSendString = "00"
            ElseIf optAQn1ABDPOAO(ii).Checked Then
                sBitSendString = "FF"
            End If
            sByteSendString = sBitSendString & "00" '0000H/FF00H

            ' Unlike the register blocks, which always use the RTU call, the coils go through the
            ' RTU or ASCII function 05H call according to g_sProtocol. They are addressed to
            ' g_iStation at coils 128 to 131.
            If g_sProtocol = "RTU" Then
                sRxdMessage = Modbus05H_RTU(g_iStation, 128 + ii, sBitSendString)
            ElseIf g_sProtocol = "ASCII" Then
                sRxdMessage = Modbus05H_ASCII(g_iStation, 128 + ii, sBitSendString)
            End If

            ' A disconnect here calls ComIsDisconnected instead of removing the module nodes as
            ' the register blocks do.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            ElseIf g_strErrMessage = "OK" AndAlso sRxdMessage <> "" Then
                ' After each successful coil write the UI thread sleeps for the interval Delay
                ' returns for the current g_iBaudRate. The next request therefore does not follow
                ' on the bus immediately.
                Thread.Sleep(Delay(g_iBaudRate))
            Else
                ' The timeout path here passes False to SettingForTimeout, where the register
                ' blocks pass True.
                ClearFormForTimeout("Disconnected")
                SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, TimerSearch, False)
                Exit Sub
            End If
        Next ii

        ' Reached only after all six register blocks and all four coil writes have returned OK
        ' with a non-empty reply. The success message is shown through SettingForUpdateOK along
        ' with TimerSearch.
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, TimerSearch, True)
    End Sub
#End Region
End Class
