' Handles the CFS update button by checking the timeout and six groups of per-channel settings,
' then writing them to the unit and reading the timeout back. Each textbox is first rewritten with
' its Val result, and the first value outside its range stops the handler with a warning on the
' tab that holds it. Once every value passes, each group is sent as a block of four-digit hex
' words to its own start register. Four two-state flags are then written one per channel, and the
' timeout goes to a single register. After each device call the handler reads the global
' g_strErrMessage (and g_iCOMPort with g_strIsDisconnected), so a failing step ends the run but
' leaves the earlier blocks written.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class AnalogOutputForm
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing goes to the unit until all 41 numeric boxes pass their checks: the timeout, four
    ''' groups of eight channels and two groups of four. After that the writes run in a fixed order
    ''' (AQ, PA, Pf, PR, ABA, AbPhase, the flags, the timeout) and end with the read-back.
    ''' </summary>
    Private Sub cmdUpdateCFS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateCFS.Click
        ' intHexVal holds each value as an Integer before the hex conversion, strHex gathers the
        ' data words for one write, and strBuffer receives each Modbus helper's reply string.
        Dim intHexVal, intI As Integer
        Dim strAryRecData() As String
        Dim strFdbkFreq, strBuffer, strLongAddress As String
        Dim strHex, strValue As String
        Dim strBit As String
        Dim intB, intN As Integer

        ' CommandButtonPreHandle is given TimerSearch; when it returns False the handler leaves at
        ' once, before any textbox, cursor or timer is touched.
        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        ' Val keeps only the leading number of the text, so "12abc" becomes 12 and an empty box
        ' becomes 0; writing the result back makes the box show exactly the value that is checked
        ' and later sent.
        txtTimeoutCFS.Text = Val(txtTimeoutCFS.Text)
        ' Every rejection in this handler does the same steps: select the sub-tab holding the bad
        ' box, focus it, show the localised message padded with six spaces, set the cursor back to
        ' Default and re-enable TimerSearch before leaving.
        If Trim(txtTimeoutCFS.Text) = "" Then
            TabSubCFS.SelectedTab = TabAQCFS
            txtTimeoutCFS.Focus()
            VB.MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        Else
            If Not IsNumeric(txtTimeoutCFS.Text) Then
                TabSubCFS.SelectedTab = TabAQCFS
                txtTimeoutCFS.Focus()
                VB.MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            Else
                ' The timeout must lie in 0..32767, the largest positive 16-bit signed value, so
                ' it always fits in one four-digit hex word; 32767 becomes "7FFF".
                If Val(txtTimeoutCFS.Text) < 0 Or Val(txtTimeoutCFS.Text) > 32767 Then
                    TabSubCFS.SelectedTab = TabAQCFS
                    txtTimeoutCFS.Focus()
                    ' The allowed range is appended as literal text after the localised string, so
                    ' the numbers in the message and the numbers in the test must be changed
                    ' together.
                    VB.MsgBox(LoadLangString("9034") & " 0 ~ 32767" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    TimerSearch.Enabled = True
                    Exit Sub
                End If
            End If
        End If
        ' All eight AQ boxes are normalised before any of them is checked, then they are tested in
        ' channel order 0 to 7, so the lowest failing channel is the one focused and reported.
        txtAQ0CFS.Text = Val(txtAQ0CFS.Text)
        txtAQ1CFS.Text = Val(txtAQ1CFS.Text)
        txtAQ2CFS.Text = Val(txtAQ2CFS.Text)
        txtAQ3CFS.Text = Val(txtAQ3CFS.Text)
        txtAQ4CFS.Text = Val(txtAQ4CFS.Text)
        txtAQ5CFS.Text = Val(txtAQ5CFS.Text)
        txtAQ6CFS.Text = Val(txtAQ6CFS.Text)
        txtAQ7CFS.Text = Val(txtAQ7CFS.Text)
        ' AQ values accept 0..4000 inclusive, and a failure selects TabAQCFS, the same tab used
        ' for timeout errors.
        If Val(txtAQ0CFS.Text) < 0 Or Val(txtAQ0CFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabAQCFS
            txtAQ0CFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ1CFS.Text) < 0 Or Val(txtAQ1CFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabAQCFS
            txtAQ1CFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ2CFS.Text) < 0 Or Val(txtAQ2CFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabAQCFS
            txtAQ2CFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ3CFS.Text) < 0 Or Val(txtAQ3CFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabAQCFS
            txtAQ3CFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ4CFS.Text) < 0 Or Val(txtAQ4CFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabAQCFS
            txtAQ4CFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ5CFS.Text) < 0 Or Val(txtAQ5CFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabAQCFS
            txtAQ5CFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ6CFS.Text) < 0 Or Val(txtAQ6CFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabAQCFS
            txtAQ6CFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ7CFS.Text) < 0 Or Val(txtAQ7CFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabAQCFS
            txtAQ7CFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' The PA group uses the same normalise-then-check pattern and the same 0..4000 range, but
        ' a failure selects TabPACFS.
        txtAQ0PACFS.Text = Val(txtAQ0PACFS.Text)
        txtAQ1PACFS.Text = Val(txtAQ1PACFS.Text)
        txtAQ2PACFS.Text = Val(txtAQ2PACFS.Text)
        txtAQ3PACFS.Text = Val(txtAQ3PACFS.Text)
        txtAQ4PACFS.Text = Val(txtAQ4PACFS.Text)
        txtAQ5PACFS.Text = Val(txtAQ5PACFS.Text)
        txtAQ6PACFS.Text = Val(txtAQ6PACFS.Text)
        txtAQ7PACFS.Text = Val(txtAQ7PACFS.Text)
        If Val(txtAQ0PACFS.Text) < 0 Or Val(txtAQ0PACFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabPACFS
            txtAQ0PACFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ1PACFS.Text) < 0 Or Val(txtAQ1PACFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabPACFS
            txtAQ1PACFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ2PACFS.Text) < 0 Or Val(txtAQ2PACFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabPACFS
            txtAQ2PACFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ3PACFS.Text) < 0 Or Val(txtAQ3PACFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabPACFS
            txtAQ3PACFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ4PACFS.Text) < 0 Or Val(txtAQ4PACFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabPACFS
            txtAQ4PACFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ5PACFS.Text) < 0 Or Val(txtAQ5PACFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabPACFS
            txtAQ5PACFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ6PACFS.Text) < 0 Or Val(txtAQ6PACFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabPACFS
            txtAQ6PACFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ7PACFS.Text) < 0 Or Val(txtAQ7PACFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabPACFS
            txtAQ7PACFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' The Pf group mixes two naming styles: channels 0 to 4 are PfcfsInputN and channels 5 to
        ' 7 are AqPfCfsTextBoxN. All eight share the same check and the same write block, in that
        ' order.
        PfcfsInput0.Text = Val(PfcfsInput0.Text)
        PfcfsInput1.Text = Val(PfcfsInput1.Text)
        PfcfsInput2.Text = Val(PfcfsInput2.Text)
        PfcfsInput3.Text = Val(PfcfsInput3.Text)
        PfcfsInput4.Text = Val(PfcfsInput4.Text)
        AqPfCfsTextBox5.Text = Val(AqPfCfsTextBox5.Text)
        AqPfCfsTextBox6.Text = Val(AqPfCfsTextBox6.Text)
        AqPfCfsTextBox7.Text = Val(AqPfCfsTextBox7.Text)
        ' Pf values need 10..10000, so 0 is rejected here, unlike in the AQ and PA groups; the top
        ' value 10000 still fits four hex digits as "2710".
        If Val(PfcfsInput0.Text) < 10 Or Val(PfcfsInput0.Text) > 10000 Then
            TabSubCFS.SelectedTab = PfCfsTab
            PfcfsInput0.Focus()
            VB.MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(PfcfsInput1.Text) < 10 Or Val(PfcfsInput1.Text) > 10000 Then
            TabSubCFS.SelectedTab = PfCfsTab
            PfcfsInput1.Focus()
            VB.MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(PfcfsInput2.Text) < 10 Or Val(PfcfsInput2.Text) > 10000 Then
            TabSubCFS.SelectedTab = PfCfsTab
            PfcfsInput2.Focus()
            VB.MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(PfcfsInput3.Text) < 10 Or Val(PfcfsInput3.Text) > 10000 Then
            TabSubCFS.SelectedTab = PfCfsTab
            PfcfsInput3.Focus()
            VB.MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(PfcfsInput4.Text) < 10 Or Val(PfcfsInput4.Text) > 10000 Then
            TabSubCFS.SelectedTab = PfCfsTab
            PfcfsInput4.Focus()
            VB.MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(AqPfCfsTextBox5.Text) < 10 Or Val(AqPfCfsTextBox5.Text) > 10000 Then
            TabSubCFS.SelectedTab = PfCfsTab
            AqPfCfsTextBox5.Focus()
            VB.MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(AqPfCfsTextBox6.Text) < 10 Or Val(AqPfCfsTextBox6.Text) > 10000 Then
            TabSubCFS.SelectedTab = PfCfsTab
            AqPfCfsTextBox6.Focus()
            VB.MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(AqPfCfsTextBox7.Text) < 10 Or Val(AqPfCfsTextBox7.Text) > 10000 Then
            TabSubCFS.SelectedTab = PfCfsTab
            AqPfCfsTextBox7.Focus()
            VB.MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' PR values accept 0..100, and any failing box brings up TabPRCFS.
        txtAQ0PRCFS.Text = Val(txtAQ0PRCFS.Text)
        txtAQ1PRCFS.Text = Val(txtAQ1PRCFS.Text)
        txtAQ2PRCFS.Text = Val(txtAQ2PRCFS.Text)
        txtAQ3PRCFS.Text = Val(txtAQ3PRCFS.Text)
        txtAQ4PRCFS.Text = Val(txtAQ4PRCFS.Text)
        txtAQ5PRCFS.Text = Val(txtAQ5PRCFS.Text)
        txtAQ6PRCFS.Text = Val(txtAQ6PRCFS.Text)
        txtAQ7PRCFS.Text = Val(txtAQ7PRCFS.Text)
        If Val(txtAQ0PRCFS.Text) < 0 Or Val(txtAQ0PRCFS.Text) > 100 Then
            TabSubCFS.SelectedTab = TabPRCFS
            txtAQ0PRCFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 100" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ1PRCFS.Text) < 0 Or Val(txtAQ1PRCFS.Text) > 100 Then
            TabSubCFS.SelectedTab = TabPRCFS
            txtAQ1PRCFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 100" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ2PRCFS.Text) < 0 Or Val(txtAQ2PRCFS.Text) > 100 Then
            TabSubCFS.SelectedTab = TabPRCFS
            txtAQ2PRCFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 100" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ3PRCFS.Text) < 0 Or Val(txtAQ3PRCFS.Text) > 100 Then
            TabSubCFS.SelectedTab = TabPRCFS
            txtAQ3PRCFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 100" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ4PRCFS.Text) < 0 Or Val(txtAQ4PRCFS.Text) > 100 Then
            TabSubCFS.SelectedTab = TabPRCFS
            txtAQ4PRCFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 100" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ5PRCFS.Text) < 0 Or Val(txtAQ5PRCFS.Text) > 100 Then
            TabSubCFS.SelectedTab = TabPRCFS
            txtAQ5PRCFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 100" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ6PRCFS.Text) < 0 Or Val(txtAQ6PRCFS.Text) > 100 Then
            TabSubCFS.SelectedTab = TabPRCFS
            txtAQ6PRCFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 100" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ7PRCFS.Text) < 0 Or Val(txtAQ7PRCFS.Text) > 100 Then
            TabSubCFS.SelectedTab = TabPRCFS
            txtAQ7PRCFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 100" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' The ABA group has only four channels, so boxes 0 to 3 are normalised and checked here
        ' and later sent as a four-register block.
        txtAQ0ABACFS.Text = Val(txtAQ0ABACFS.Text)
        txtAQ1ABACFS.Text = Val(txtAQ1ABACFS.Text)
        txtAQ2ABACFS.Text = Val(txtAQ2ABACFS.Text)
        txtAQ3ABACFS.Text = Val(txtAQ3ABACFS.Text)
        If Val(txtAQ0ABACFS.Text) < 0 Or Val(txtAQ0ABACFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabABACFS
            txtAQ0ABACFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ1ABACFS.Text) < 0 Or Val(txtAQ1ABACFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabABACFS
            txtAQ1ABACFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ2ABACFS.Text) < 0 Or Val(txtAQ2ABACFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabABACFS
            txtAQ2ABACFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(txtAQ3ABACFS.Text) < 0 Or Val(txtAQ3ABACFS.Text) > 4000 Then
            TabSubCFS.SelectedTab = TabABACFS
            txtAQ3ABACFS.Focus()
            VB.MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' The AbPhase boxes use the 10..10000 range like the Pf group, and their failures bring up
        ' TabABFCFS.
        AbPhase0Box.Text = Val(AbPhase0Box.Text)
        AbPhase1Box.Text = Val(AbPhase1Box.Text)
        AbPhase2Box.Text = Val(AbPhase2Box.Text)
        AbPhase3Box.Text = Val(AbPhase3Box.Text)
        If Val(AbPhase0Box.Text) < 10 Or Val(AbPhase0Box.Text) > 10000 Then
            TabSubCFS.SelectedTab = TabABFCFS
            AbPhase0Box.Focus()
            VB.MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(AbPhase1Box.Text) < 10 Or Val(AbPhase1Box.Text) > 10000 Then
            TabSubCFS.SelectedTab = TabABFCFS
            AbPhase1Box.Focus()
            VB.MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(AbPhase2Box.Text) < 10 Or Val(AbPhase2Box.Text) > 10000 Then
            TabSubCFS.SelectedTab = TabABFCFS
            AbPhase2Box.Focus()
            VB.MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Val(AbPhase3Box.Text) < 10 Or Val(AbPhase3Box.Text) > 10000 Then
            TabSubCFS.SelectedTab = TabABFCFS
            AbPhase3Box.Focus()
            VB.MsgBox(LoadLangString("9034") & " 10 ~ 10000" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        '==================================================
        strBit = ""
        ' From this point every input has passed its range check, so no write below is built from
        ' an out-of-range value.
        strHex = ""
        ReDim strAryRecData(2)
        '==================================================
        ' Writes all of the control parameters to the unit.
        '
        On Error Resume Next
        ' With On Error Resume Next in force, a runtime error does not stop the handler, so
        ' failures are seen only through Err.Number or the global g_strErrMessage after each call.
        If g_isEthernetConnected = False Then
            ' On a serial link both port buffers are emptied first, so leftover bytes cannot be
            ' taken as a reply to the writes below; over Ethernet this step is skipped.
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            ' An error raised by either discard leaves Err.Number above zero; the handler then
            ' builds the disconnect text for the COM port and hands over to ComIsDisconnected.
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected()
                Exit Sub
            End If
        End If
        ' Each value goes from Text to Integer to String to Hex and is padded to four digits with
        ' Right("000" & ..., 4). For example, 1000 gives Hex "3E8", then "0003E8", then "03E8". A
        ' fractional entry such as 3.7 is rounded when it is assigned to the Integer, giving
        ' "0004".
        intHexVal = txtAQ0CFS.Text
        strValue = CStr(intHexVal)
        ' The first channel starts strHex afresh, which drops the data of the previous block; the
        ' seven channels after it are appended, giving 32 hex characters for eight registers.
        strHex = VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ1CFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ2CFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ3CFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ4CFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ5CFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ6CFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ7CFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        ' Modbus10H_RTU is called with 0, start address 48, a count of 8 and the 32-character data
        ' string; the count must match the number of four-digit words in strHex.
        strBuffer = Modbus10H_RTU(0, 48, 8, strHex)
        ' The outcome is read from the global g_strErrMessage set by the helper. The disconnect
        ' text removes the module nodes of g_SelectedNode, "OK" with a non-empty reply carries on,
        ' and anything else clears the form and reports the message through SettingForTimeout.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage = "OK" And strBuffer <> "" Then
            '
            ' Do nothing
            '
        Else 'Error, exit
            ' Blocks already written stay in the unit; leaving here only skips the remaining
            ' blocks, the flags and the timeout.
            Call ClearFormForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If
        '==================================================
        intHexVal = txtAQ0PACFS.Text
        strValue = CStr(intHexVal)
        strHex = VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ1PACFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ2PACFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ3PACFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ4PACFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ5PACFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ6PACFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ7PACFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        ' The PA block starts at address 1568 with eight registers; this start and the next four
        ' (1584, 1600, 1616, 1632) are each 16 apart.
        strBuffer = Modbus10H_RTU(0, 1568, 8, strHex)
        ' Every block repeats the same three-way check of g_strErrMessage and strBuffer, so a
        ' change to the error handling has to be made in each copy.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage = "OK" And strBuffer <> "" Then
            '
            ' Do nothing
            '
        Else 'Error, exit
            Call ClearFormForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If
        '==================================================
        intHexVal = PfcfsInput0.Text
        strValue = CStr(intHexVal)
        strHex = VB.Right("000" & Hex(strValue), 4)
        intHexVal = PfcfsInput1.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = PfcfsInput2.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = PfcfsInput3.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = PfcfsInput4.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = AqPfCfsTextBox5.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = AqPfCfsTextBox6.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = AqPfCfsTextBox7.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        ' The Pf block goes to 1584, with its eight words in channel order 0 to 7 across both
        ' kinds of box.
        strBuffer = Modbus10H_RTU(0, 1584, 8, strHex)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage = "OK" And strBuffer <> "" Then
            '
            ' Do nothing
            '
        Else 'Error, exit
            Call ClearFormForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If
        '==================================================
        intHexVal = txtAQ0PRCFS.Text
        strValue = CStr(intHexVal)
        strHex = VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ1PRCFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ2PRCFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ3PRCFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ4PRCFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ5PRCFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ6PRCFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ7PRCFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        ' The PR block goes to 1600; values of 0..100 never need more than two significant hex
        ' digits, so 100 is sent as "0064".
        strBuffer = Modbus10H_RTU(0, 1600, 8, strHex)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage = "OK" And strBuffer <> "" Then
            '
            ' Do nothing
            '
        Else 'Error, exit
            Call ClearFormForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If
        '==================================================
        intHexVal = txtAQ0ABACFS.Text
        strValue = CStr(intHexVal)
        strHex = VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ1ABACFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ2ABACFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = txtAQ3ABACFS.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        ' The ABA block goes to 1616 with a count of 4, matching the 16 hex characters built from
        ' its four boxes.
        strBuffer = Modbus10H_RTU(0, 1616, 4, strHex)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage = "OK" And strBuffer <> "" Then
            '
            ' Do nothing
            '
        Else 'Error, exit
            Call ClearFormForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If
        '==================================================
        intHexVal = AbPhase0Box.Text
        strValue = CStr(intHexVal)
        strHex = VB.Right("000" & Hex(strValue), 4)
        intHexVal = AbPhase1Box.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = AbPhase2Box.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        intHexVal = AbPhase3Box.Text
        strValue = CStr(intHexVal)
        strHex = strHex & VB.Right("000" & Hex(strValue), 4)
        ' The AbPhase block goes to 1632 with four registers, and it is the last block write
        ' before the per-channel flags.
        strBuffer = Modbus10H_RTU(0, 1632, 4, strHex)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage = "OK" And strBuffer <> "" Then
            '
            ' Do nothing
            '
        Else 'Error, exit
            Call ClearFormForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If
        '==================================================
        For intN = 0 To 3
            If optAQnABDCFS(intN).Checked = True Then
                strBit = "00"
            ElseIf optAQn1ABDCFS(intN).Checked = True Then
                strBit = "FF"
            End If
            strHex = strBit & "00"
            ' Unlike the block writes, the flag writes choose RTU or ASCII framing from
            ' g_sProtocol and address g_iStation instead of 0.
            If g_sProtocol = "RTU" Then
                strBuffer = Modbus05H_RTU(g_iStation, 144 + intN, strBit)
            ElseIf g_sProtocol = "ASCII" Then
                strBuffer = Modbus05H_ASCII(g_iStation, 144 + intN, strBit)
            End If
            ' A disconnect in this loop calls ComIsDisconnected rather than RemoveModuleNodes. The
            ' failure path also passes False as the last argument of SettingForTimeout, where
            ' every other step passes True.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call ComIsDisconnected()
                Exit Sub
            ElseIf g_strErrMessage = "OK" And strBuffer <> "" Then
                ' After each successful flag write the thread sleeps for Delay(g_iBaudRate) before
                ' the next frame; this runs on the UI thread, so the form does not respond during
                ' the pause.
                System.Threading.Thread.Sleep(Delay(g_iBaudRate))
            Else 'Error, exit
                Call ClearFormForTimeout("Disconnected")
                Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, False)
                Exit Sub
            End If
        Next intN
        '==================================================
        intHexVal = txtTimeoutCFS.Text
        ' The timeout is sent to register 176 as its decimal text strValue, while strHex holds the
        ' four-digit hex form that is used only to check the reply.
        strValue = CStr(intHexVal)
        strHex = VB.Right("000" & Hex(strValue), 4)
        strBuffer = Modbus06H_RTU(0, 176, strValue, False)
        ' For this write, success is decided by the reply equalling strHex, not by g_strErrMessage
        ' being "OK". For example, a timeout of 500 counts as written only if the reply is "01F4".
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf strBuffer = strHex Then
            ' Do nothing
        Else 'Error, exit
            Call ClearFormForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If
        '==================================================
        g_iSignalFrom = 2
        ' Read Response from instrument
        strBuffer = Modbus03H_RTU(g_iStation, 176, 1, False)
        ' Register 176 is then read back from g_iStation, one register, after g_iSignalFrom is set
        ' to 2; the handler goes on only when the message is "OK" and the reply is non-empty.
        If g_strErrMessage = "OK" And strBuffer <> "" Then
            ' Do nothing
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        Else ' Time out error
            Call ClearFormForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If
        ' The reply is parsed as hex by prefixing "&H", so "01F4" becomes 500. Showing it in the
        ' timeout box means the box ends with the value the unit reports, not the value that was
        ' typed.
        intHexVal = CInt("&H" & strBuffer)
        txtTimeoutCFS.Text = CStr(intHexVal)
        ' This is reached only after every block, every flag, the timeout write and the read-back
        ' have succeeded; the success text is padded with six spaces like the warnings, and
        ' TimerSearch is passed with True.
        Call SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TimerSearch, True)
    End Sub
End Class
