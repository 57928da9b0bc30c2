' Lets the user enter one whole-number value for a single analog output setting and write it to a
' device through the Modbus06H_TCP, Modbus06H_RTU or Modbus06H_ASCII helper. The opening form must
' set the public f_ fields before the form loads, because Load reads them to fill the labels, the
' range text and the starting value. While the user types, txtValue_KeyPress filters keys, and for
' frequency-type indexes txtValue_TextChanged calls ValueChanged to show the matching frequency.
' cmdWrite_Click checks the range, pauses the calling form's TimerSearch and sends the write. On
' success it copies the value into the caller's text box chosen by f_strForm and f_iIndex, then
' closes.
Option Strict Off
Option Explicit On
Public Class frmForceAOMDI
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Code of the calling form: "1010", "1012", "1013", "1212", "1213", "1026", "1038" or "1812".
    ''' It chooses whose TimerSearch is paused and which text box receives the written value. Any
    ''' other code still writes to the device but updates no form.
    ''' </summary>
    Public f_strForm As String
    ''' <summary>
    ''' Shown after the data label text in Load.
    ''' </summary>
    Public f_sTag As String
    ''' <summary>
    ''' Picks the target text box on the caller after a successful write, and together with
    ''' f_strForm decides whether the frequency label is shown.
    ''' </summary>
    Public f_iIndex As Integer
    ''' <summary>
    ''' Starting value placed in txtValue when the form loads.
    ''' </summary>
    Public f_iValue As Integer
    ''' <summary>
    ''' Inclusive bounds checked in cmdWrite_Click and also substituted into the range label.
    ''' </summary>
    Public f_iMinValue As Integer
    Public f_iMaxValue As Integer
    ''' <summary>
    ''' Register address and station number are passed unchanged to whichever Modbus helper is used.
    ''' </summary>
    Public f_iAddr As Integer
    Public f_iStation As Integer
    ''' <summary>
    ''' Read only when f_flgTCP is False.
    ''' </summary>
    Public f_sProtocol As String
    Public f_flgTCP As Boolean

    ''' <summary>
    ''' Stays False until Load has filled the controls, so ValueChanged ignores text changes made
    ''' during setup.
    ''' </summary>
    Private m_flgLoaded As Boolean

    Private Sub frmForceAOMDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = " " & LoadLangString("1034")
        lblData.Text = LoadLangString("0220") & " : " & f_sTag
        lblValue.Text = LoadLangString("0276")

        ' Setting Text here raises TextChanged, but ValueChanged returns at once because
        ' m_flgLoaded is still False. The explicit ValueChanged call further down fills the
        ' frequency label instead.
        txtValue.Text = f_iValue
        ' The language string is expected to contain the literal "0 ~ 1000", which is swapped for
        ' the real bounds. For example, with bounds 1 and 500 the label shows "1 ~ 500". If that
        ' text is absent, the string appears unchanged.
        lblRange.Text = Replace(LoadLangString("1035"), "0 ~ 1000", f_iMinValue & " ~ " & f_iMaxValue)

        cmdWrite.Text = g_strCmdWrite
        cmdCancel.Text = g_strCmdCancel
        m_flgLoaded = True
        
        ' This test must stay identical to the one in txtValue_TextChanged. For "1038" it covers
        ' indexes 16 to 23 and 36 to 39, and for "1026" it covers 16 to 21 and 36 to 38. So "1038"
        ' with index 20 shows the label, but "1026" with index 22 does not. MaxLength 5 limits
        ' typing to 99999 at most.
        If (f_strForm = "1038" And ((f_iIndex >= 16 And f_iIndex <= 23) Or (f_iIndex >= 36 And f_iIndex <= 39))) Or (f_strForm = "1026" And ((f_iIndex >= 16 And f_iIndex <= 21) Or (f_iIndex >= 36 And f_iIndex <= 38))) Then
            lblShowFrequency.Visible = True
            txtValue.MaxLength = 5
            ValueChanged()
        End If

        lblData.Font = g_fFontA9
        lblValue.Font = g_fFontA9
        txtValue.Font = g_fFontA9
        lblRange.Font = g_fFontA9
        cmdWrite.Font = g_fFontA9
        cmdCancel.Font = g_fFontA9

    End Sub

    ''' <summary>
    ''' Escape closes the dialog without writing anything.
    ''' </summary>
    Private Sub frmForceAOMDI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub txtValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValue.KeyPress
        ' Only backspace (code 8) and the digits 0 to 9 are let through. Every other character is
        ' turned into Chr(0), so a minus sign or decimal point cannot be typed.
        If Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9")) Then
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Only the frequency-type indexes from the Load test recompute the label. Other fields simply
    ''' accept the text.
    ''' </summary>
    Private Sub txtValue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.TextChanged
        If (f_strForm = "1038" And ((f_iIndex >= 16 And f_iIndex <= 23) Or (f_iIndex >= 36 And f_iIndex <= 39))) Or (f_strForm = "1026" And ((f_iIndex >= 16 And f_iIndex <= 21) Or (f_iIndex >= 36 And f_iIndex <= 38))) Then
            ValueChanged()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes lblShowFrequency from the current text, using the formula explained in the
    ''' existing comment.
    ''' </summary>
    Private Sub ValueChanged()
        If m_flgLoaded = False Then Exit Sub

        Dim strValue As String
        Dim FrequencyVal As Double
        Dim strFrequency As String

        ' Empty text shows a fixed 0 Hz label instead of dividing.
        If txtValue.Text = "" Then
            lblShowFrequency.Text = "(0 Hz) [0.05ms/pulse]"
        Else
            strValue = txtValue.Text
            ' The value counts 0.05 ms steps, and one period is two of them, so Hz = 1000 ms /
            ' period. For example, 100 gives 1000 / (100 * 0.05 * 2) = 100 Hz, and 1 gives 10000
            ' Hz, matching the designer text. Val converts the text to a number, reading leading
            ' digits and giving 0 for text that has none.
            FrequencyVal = (1000 / (Val(strValue) * 0.05 * 2))
            ' The format gives two decimals. For example, a value of 3 gives 3333.333... Hz, shown
            ' as "3333.33".
            strFrequency = Format(FrequencyVal, "##0.00")
            lblShowFrequency.Text = "(" & strFrequency & " Hz) [0.05ms/pulse]"
        End If
    End Sub

    Private Sub cmdWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWrite.Click
        ' The whole write is skipped while g_sGartatiaKey holds the text "GartatiaKey". No message
        ' is shown and the dialog stays open.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim strTempString As String
        Dim strHexValue As String
        Dim strReply As String

        ' Blank or spaces-only input is rejected before any conversion, and focus returns to the
        ' box.
        If Trim(txtValue.Text) = "" Then
            MsgBox(LoadLangString("0318") & Space(6), MsgBoxStyle.Exclamation, "Utility")
            txtValue.Focus()
            Exit Sub
        End If

        ' Writing the Val result back normalizes the text, so "007" becomes "7". The range check,
        ' the value sent and the value copied to the caller all use that same text.
        txtValue.Text = Val(txtValue.Text)
        ' Both bounds are inclusive. With 1 and 1000, entries of 0 and 1001 are refused, and the
        ' dialog stays open for correction.
        If Val(txtValue.Text) < f_iMinValue Or Val(txtValue.Text) > f_iMaxValue Then
            MsgBox(LoadLangString("9034") & " " & f_iMinValue & " ~ " & f_iMaxValue & Space(6), MsgBoxStyle.Exclamation, "ATC")
            txtValue.Focus()
            Exit Sub
        End If

        ' The caller's TimerSearch is stopped before the device is written. Nothing in this form
        ' turns it back on, on success or on failure.
        If f_strForm = "1010" Then
            AnalogIoForm.TimerSearch.Enabled = False
        ElseIf f_strForm = "1012" Then
            ModuleSettingsForm.TimerSearch.Enabled = False
        ElseIf f_strForm = "1013" Then
            AnalogInputForm.TimerSearch.Enabled = False
        ElseIf f_strForm = "1212" Then
            ModuleSettingsForm6.TimerSearch.Enabled = False
        ElseIf f_strForm = "1213" Then
            WiFiSettingsForm.TimerSearch.Enabled = False
        ElseIf f_strForm = "1026" Then
            ModuleSettingsForm4.TimerSearch.Enabled = False
        ElseIf f_strForm = "1038" Then
            AnalogOutputForm.TimerSearch.Enabled = False
        ElseIf f_strForm = "1812" Then
            ModuleConfigForm.TimerSearch.Enabled = False
        End If

        ' The decimal text, not a hex form, is what the Modbus helpers receive.
        strTempString = txtValue.Text
        strHexValue = Microsoft.VisualBasic.Right("000" & Hex(strTempString), 4)
        strReply = ""

        ' TCP takes precedence over f_sProtocol. On serial, a protocol other than "RTU" or "ASCII"
        ' sends nothing and leaves strReply empty, which ends in the failure message below.
        If f_flgTCP Then
            strReply = Modbus06H_TCP(f_iStation, f_iAddr, strTempString, False)
        Else
            If f_sProtocol = "RTU" Then
                strReply = Modbus06H_RTU(f_iStation, f_iAddr, strTempString, False)
            ElseIf f_sProtocol = "ASCII" Then
                strReply = Modbus06H_ASCII(f_iStation, f_iAddr, strTempString, False)
            End If
        End If

        ' A disconnected COM port is detected by comparing g_strErrMessage to the built text "COM"
        ' plus port plus g_strIsDisconnected. In that case the dialog closes without updating the
        ' caller.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            MsgBox(LoadLangString("0914") & Space(6), MsgBoxStyle.Exclamation, "Utility")
            Me.Close()
            Me.Dispose()
            Exit Sub
        End If
        ' Success needs both g_strErrMessage equal to "OK" and a non-empty reply from the helper.
        If g_strErrMessage = "OK" And strReply <> "" Then
            ' Each form code maps f_iIndex to one text box on the caller. An index with no branch,
            ' such as 6 for "1026", still writes the device and closes the dialog, but leaves the
            ' caller's boxes unchanged.
            If f_strForm = "1010" Then
                If f_iIndex = 0 Then
                    AnalogIoForm.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    AnalogIoForm.txtAQ1.Text = txtValue.Text
                End If
            ElseIf f_strForm = "1012" Then
                If f_iIndex = 0 Then
                    ModuleSettingsForm.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    ModuleSettingsForm.txtAQ1.Text = txtValue.Text
                End If
            ElseIf f_strForm = "1013" Then
                If f_iIndex = 0 Then
                    AnalogInputForm.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    AnalogInputForm.txtAQ1.Text = txtValue.Text
                End If
            ElseIf f_strForm = "1212" Then
                If f_iIndex = 0 Then
                    ModuleSettingsForm6.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    ModuleSettingsForm6.txtAQ1.Text = txtValue.Text
                End If
            ElseIf f_strForm = "1213" Then
                If f_iIndex = 0 Then
                    WiFiSettingsForm.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    WiFiSettingsForm.txtAQ1.Text = txtValue.Text
                End If
            ElseIf f_strForm = "1026" Then
                ' For "1026", indexes come in groups: 0 to 5, 8 to 13, 16 to 21, 24 to 29, 32 to
                ' 34 and 36 to 38. The skipped numbers have no box.
                If f_iIndex = 0 Then
                    ModuleSettingsForm4.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    ModuleSettingsForm4.txtAQ1.Text = txtValue.Text
                ElseIf f_iIndex = 2 Then
                    ModuleSettingsForm4.txtAQ2.Text = txtValue.Text
                ElseIf f_iIndex = 3 Then
                    ModuleSettingsForm4.txtAQ3.Text = txtValue.Text
                ElseIf f_iIndex = 4 Then
                    ModuleSettingsForm4.txtAQ4.Text = txtValue.Text
                ElseIf f_iIndex = 5 Then
                    ModuleSettingsForm4.txtAQ5.Text = txtValue.Text
                ElseIf f_iIndex = 8 Then
                    ModuleSettingsForm4.txtAQ0PA.Text = txtValue.Text
                ElseIf f_iIndex = 9 Then
                    ModuleSettingsForm4.txtAQ1PA.Text = txtValue.Text
                ElseIf f_iIndex = 10 Then
                    ModuleSettingsForm4.txtAQ2PA.Text = txtValue.Text
                ElseIf f_iIndex = 11 Then
                    ModuleSettingsForm4.txtAQ3PA.Text = txtValue.Text
                ElseIf f_iIndex = 12 Then
                    ModuleSettingsForm4.txtAQ4PA.Text = txtValue.Text
                ElseIf f_iIndex = 13 Then
                    ModuleSettingsForm4.txtAQ5PA.Text = txtValue.Text
                ElseIf f_iIndex = 16 Then
                    ModuleSettingsForm4.txtAQ0PF.Text = txtValue.Text
                ElseIf f_iIndex = 17 Then
                    ModuleSettingsForm4.txtAQ1PF.Text = txtValue.Text
                ElseIf f_iIndex = 18 Then
                    ModuleSettingsForm4.txtAQ2PF.Text = txtValue.Text
                ElseIf f_iIndex = 19 Then
                    ModuleSettingsForm4.txtAQ3PF.Text = txtValue.Text
                ElseIf f_iIndex = 20 Then
                    ModuleSettingsForm4.txtAQ4PF.Text = txtValue.Text
                ElseIf f_iIndex = 21 Then
                    ModuleSettingsForm4.txtAQ5PF.Text = txtValue.Text
                ElseIf f_iIndex = 24 Then
                    ModuleSettingsForm4.txtAQ0PR.Text = txtValue.Text
                ElseIf f_iIndex = 25 Then
                    ModuleSettingsForm4.txtAQ1PR.Text = txtValue.Text
                ElseIf f_iIndex = 26 Then
                    ModuleSettingsForm4.txtAQ2PR.Text = txtValue.Text
                ElseIf f_iIndex = 27 Then
                    ModuleSettingsForm4.txtAQ3PR.Text = txtValue.Text
                ElseIf f_iIndex = 28 Then
                    ModuleSettingsForm4.txtAQ4PR.Text = txtValue.Text
                ElseIf f_iIndex = 29 Then
                    ModuleSettingsForm4.txtAQ5PR.Text = txtValue.Text
                ElseIf f_iIndex = 32 Then
                    ModuleSettingsForm4.txtAQ0ABA.Text = txtValue.Text
                ElseIf f_iIndex = 33 Then
                    ModuleSettingsForm4.txtAQ1ABA.Text = txtValue.Text
                ElseIf f_iIndex = 34 Then
                    ModuleSettingsForm4.txtAQ2ABA.Text = txtValue.Text
                ElseIf f_iIndex = 36 Then
                    ModuleSettingsForm4.txtAQ0ABF.Text = txtValue.Text
                ElseIf f_iIndex = 37 Then
                    ModuleSettingsForm4.txtAQ1ABF.Text = txtValue.Text
                ElseIf f_iIndex = 38 Then
                    ModuleSettingsForm4.txtAQ2ABF.Text = txtValue.Text
                End If
            ElseIf f_strForm = "1038" Then
                ' For "1038", indexes 0 to 39 all have a box. Indexes 16 to 23 go to the PfTextBox
                ' controls rather than txtAQ names.
                If f_iIndex = 0 Then
                    AnalogOutputForm.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    AnalogOutputForm.txtAQ1.Text = txtValue.Text
                ElseIf f_iIndex = 2 Then
                    AnalogOutputForm.txtAQ2.Text = txtValue.Text
                ElseIf f_iIndex = 3 Then
                    AnalogOutputForm.txtAQ3.Text = txtValue.Text
                ElseIf f_iIndex = 4 Then
                    AnalogOutputForm.txtAQ4.Text = txtValue.Text
                ElseIf f_iIndex = 5 Then
                    AnalogOutputForm.txtAQ5.Text = txtValue.Text
                ElseIf f_iIndex = 6 Then
                    AnalogOutputForm.txtAQ6.Text = txtValue.Text
                ElseIf f_iIndex = 7 Then
                    AnalogOutputForm.txtAQ7.Text = txtValue.Text
                ElseIf f_iIndex = 8 Then
                    AnalogOutputForm.txtAQ0PA.Text = txtValue.Text
                ElseIf f_iIndex = 9 Then
                    AnalogOutputForm.txtAQ1PA.Text = txtValue.Text
                ElseIf f_iIndex = 10 Then
                    AnalogOutputForm.txtAQ2PA.Text = txtValue.Text
                ElseIf f_iIndex = 11 Then
                    AnalogOutputForm.txtAQ3PA.Text = txtValue.Text
                ElseIf f_iIndex = 12 Then
                    AnalogOutputForm.txtAQ4PA.Text = txtValue.Text
                ElseIf f_iIndex = 13 Then
                    AnalogOutputForm.txtAQ5PA.Text = txtValue.Text
                ElseIf f_iIndex = 14 Then
                    AnalogOutputForm.txtAQ6PA.Text = txtValue.Text
                ElseIf f_iIndex = 15 Then
                    AnalogOutputForm.txtAQ7PA.Text = txtValue.Text
                ElseIf f_iIndex = 16 Then
                    AnalogOutputForm.PfTextBox0.Text = txtValue.Text
                ElseIf f_iIndex = 17 Then
                    AnalogOutputForm.PfTextBox1.Text = txtValue.Text
                ElseIf f_iIndex = 18 Then
                    AnalogOutputForm.PfTextBox2.Text = txtValue.Text
                ElseIf f_iIndex = 19 Then
                    AnalogOutputForm.PfTextBox3.Text = txtValue.Text
                ElseIf f_iIndex = 20 Then
                    AnalogOutputForm.PfTextBox4.Text = txtValue.Text
                ElseIf f_iIndex = 21 Then
                    AnalogOutputForm.PfTextBox5.Text = txtValue.Text
                ElseIf f_iIndex = 22 Then
                    AnalogOutputForm.PfTextBox6.Text = txtValue.Text
                ElseIf f_iIndex = 23 Then
                    AnalogOutputForm.PfTextBox7.Text = txtValue.Text
                ElseIf f_iIndex = 24 Then
                    AnalogOutputForm.txtAQ0PR.Text = txtValue.Text
                ElseIf f_iIndex = 25 Then
                    AnalogOutputForm.txtAQ1PR.Text = txtValue.Text
                ElseIf f_iIndex = 26 Then
                    AnalogOutputForm.txtAQ2PR.Text = txtValue.Text
                ElseIf f_iIndex = 27 Then
                    AnalogOutputForm.txtAQ3PR.Text = txtValue.Text
                ElseIf f_iIndex = 28 Then
                    AnalogOutputForm.txtAQ4PR.Text = txtValue.Text
                ElseIf f_iIndex = 29 Then
                    AnalogOutputForm.txtAQ5PR.Text = txtValue.Text
                ElseIf f_iIndex = 30 Then
                    AnalogOutputForm.txtAQ6PR.Text = txtValue.Text
                ElseIf f_iIndex = 31 Then
                    AnalogOutputForm.txtAQ7PR.Text = txtValue.Text
                ElseIf f_iIndex = 32 Then
                    AnalogOutputForm.txtAQ0ABA.Text = txtValue.Text
                ElseIf f_iIndex = 33 Then
                    AnalogOutputForm.txtAQ1ABA.Text = txtValue.Text
                ElseIf f_iIndex = 34 Then
                    AnalogOutputForm.txtAQ2ABA.Text = txtValue.Text
                ElseIf f_iIndex = 35 Then
                    AnalogOutputForm.txtAQ3ABA.Text = txtValue.Text
                ElseIf f_iIndex = 36 Then
                    AnalogOutputForm.txtAQ0ABF.Text = txtValue.Text
                ElseIf f_iIndex = 37 Then
                    AnalogOutputForm.txtAQ1ABF.Text = txtValue.Text
                ElseIf f_iIndex = 38 Then
                    AnalogOutputForm.txtAQ2ABF.Text = txtValue.Text
                ElseIf f_iIndex = 39 Then
                    AnalogOutputForm.txtAQ3ABF.Text = txtValue.Text
                End If
            ElseIf f_strForm = "1812" Then
                If f_iIndex = 0 Then
                    ModuleConfigForm.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    ModuleConfigForm.txtAQ1.Text = txtValue.Text
                End If
            End If
        Else
            ' On a failed write the dialog stays open so the user can retry. The caller's
            ' TimerSearch remains stopped.
            MsgBox(LoadLangString("9036") & Space(6), MsgBoxStyle.Exclamation, "Utility")
            Exit Sub
        End If
        ' The form is both closed and disposed, so it cannot be shown again.
        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Cancel closes without writing and without touching the caller's TimerSearch.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
