Option Strict Off
Option Explicit On
''' <summary>
''' Dialog for writing one analog output register. The caller fills the public f_ fields before
''' showing it. The write goes to f_iStation/f_iAddr, and on success the new value is copied into
''' the matching text box of the form named by f_strForm.
''' </summary>
Public Class frmForceAOMDI
    Inherits System.Windows.Forms.Form
    Public f_strForm As String
    Public f_sTag As String
    Public f_iIndex As Integer
    Public f_iValue As Integer
    Public f_iMinValue As Integer
    Public f_iMaxValue As Integer
    Public f_iAddr As Integer
    Public f_iStation As Integer
    Public f_sProtocol As String
    Public f_flgTCP As Boolean

    Private m_flgLoaded As Boolean

    Private Sub frmForceAOMDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = " " & LoadLangString("1034")
        lblData.Text = LoadLangString("0220") & " : " & f_sTag
        lblValue.Text = LoadLangString("0276")

        txtValue.Text = f_iValue
        ' The localized string 1035 must contain the literal "0 ~ 1000" for the real range to
        ' replace it. Otherwise the text is shown unchanged.
        lblRange.Text = Replace(LoadLangString("1035"), "0 ~ 1000", f_iMinValue & " ~ " & f_iMaxValue)

        cmdWrite.Text = g_strCmdWrite
        cmdCancel.Text = g_strCmdCancel
        ' This is set only after txtValue.Text is assigned above. That assignment fires
        ' TextChanged, and ValueChanged must exit early on it, then run once more below with the
        ' flag set.
        m_flgLoaded = True
        
        ' Pulse frequency channels are indexes 16–23 and 36–39 on 1038, and 16–21 and 36–38 on
        ' 1026. This test must stay identical to the one in txtValue_TextChanged.
        If (f_strForm = "1038" And ((f_iIndex >= 16 And f_iIndex <= 23) Or (f_iIndex >= 36 And f_iIndex <= 39))) Or (f_strForm = "1026" And ((f_iIndex >= 16 And f_iIndex <= 21) Or (f_iIndex >= 36 And f_iIndex <= 38))) Then
            lblShowFrequency.Visible = True
            ' The designer limit is 4 digits. Only these channels accept a fifth digit, up to
            ' 99999.
            txtValue.MaxLength = 5
            ValueChanged()
        End If

        ' lblShowFrequency is not in this list and keeps its designer font.
        lblData.Font = g_fFontA9
        lblValue.Font = g_fFontA9
        txtValue.Font = g_fFontA9
        lblRange.Font = g_fFontA9
        cmdWrite.Font = g_fFontA9
        cmdCancel.Font = g_fFontA9

    End Sub

    Private Sub frmForceAOMDI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' This only fires while typing in the text box because KeyPreview is True.
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub txtValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValue.KeyPress
        ' Only backspace (8) and the digits 0–9 pass. Setting Chr(0) discards any other key.
        If Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9")) Then
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtValue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.TextChanged
        If (f_strForm = "1038" And ((f_iIndex >= 16 And f_iIndex <= 23) Or (f_iIndex >= 36 And f_iIndex <= 39))) Or (f_strForm = "1026" And ((f_iIndex >= 16 And f_iIndex <= 21) Or (f_iIndex >= 36 And f_iIndex <= 38))) Then
            ValueChanged()
        End If
    End Sub

    Private Sub ValueChanged()
        If m_flgLoaded = False Then Exit Sub

        Dim m_strValue As String
        Dim FrequencyVal As Double
        Dim m_strValue1 As String

        ' An empty box shows 0 Hz instead of computing.
        If txtValue.Text = "" Then
            lblShowFrequency.Text = "(0 Hz) [0.05ms/pulse]"
        Else
            m_strValue = txtValue.Text
            ' The value counts 0.05 ms steps, and one period is two of them, so Hz = 1000 ms /
            ' period. For example, 100 gives 1000 / (100 * 0.05 * 2) = 100 Hz, and 1 gives 10000
            ' Hz, matching the designer text. The text converts to a number implicitly because
            ' Option Strict is Off.
            FrequencyVal = (1000 / ((m_strValue) * 0.05 * 2))
            m_strValue1 = ""
            m_strValue1 = Format(FrequencyVal, "##0.00")
            lblShowFrequency.Text = "(" & m_strValue1 & " Hz) [0.05ms/pulse]"
        End If
    End Sub

    Private Sub cmdWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWrite.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim strTempString As String
        Dim m_strAddr As String
        Dim m_strData As String

        If Trim(txtValue.Text) = "" Then
            MsgBox(LoadLangString("0318") & Space(6), MsgBoxStyle.Exclamation, "Utility")
            txtValue.Focus()
            Exit Sub
        End If

        ' Val normalises the digits, so "007" becomes "7". The written value and the text copied
        ' to the calling form carry no leading zeros.
        txtValue.Text = Val(txtValue.Text)
        ' The range is inclusive at both ends. The dialog stays open so the value can be
        ' corrected.
        If Val(txtValue.Text) < f_iMinValue Or Val(txtValue.Text) > f_iMaxValue Then
            MsgBox(LoadLangString("9034") & " " & f_iMinValue & " ~ " & f_iMaxValue & Space(6), MsgBoxStyle.Exclamation, "ATC")
            txtValue.Focus()
            Exit Sub
        End If

        ' The calling form's TimerSearch is stopped before the write. Form codes not listed here
        ' stop no timer.
        If f_strForm = "1010" Then
            frm1010.TimerSearch.Enabled = False
        ElseIf f_strForm = "1012" Then
            frm1012.TimerSearch.Enabled = False
        ElseIf f_strForm = "1013" Then
            frm1013.TimerSearch.Enabled = False
        ElseIf f_strForm = "1212" Then
            frm1212.TimerSearch.Enabled = False
        ElseIf f_strForm = "1213" Then
            frm1213.TimerSearch.Enabled = False
        ElseIf f_strForm = "1026" Then
            frm1026.TimerSearch.Enabled = False
        ElseIf f_strForm = "1038" Then
            frm1038.TimerSearch.Enabled = False
        ElseIf f_strForm = "1812" Then
            frm1812.TimerSearch.Enabled = False
        End If

        strTempString = txtValue.Text
        m_strAddr = Microsoft.VisualBasic.Right("000" & Hex(strTempString), 4)
        m_strData = ""

        ' TCP takes precedence over f_sProtocol. On serial, a protocol other than "RTU" or "ASCII"
        ' sends nothing and leaves m_strData empty, which ends in the failure message below.
        If f_flgTCP Then
            ' Modbus function 06H writes a single holding register.
            m_strData = Modbus06H_TCP(f_iStation, f_iAddr, strTempString, False)
        Else
            If f_sProtocol = "RTU" Then
                m_strData = Modbus06H_RTU(f_iStation, f_iAddr, strTempString, False)
            ElseIf f_sProtocol = "ASCII" Then
                m_strData = Modbus06H_ASCII(f_iStation, f_iAddr, strTempString, False)
            End If
        End If

        ' A disconnected COM port closes the dialog outright. Every other failure keeps it open so
        ' Write can be retried.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            MsgBox(LoadLangString("0914") & Space(6), MsgBoxStyle.Exclamation, "Utility")
            Me.Dispose()
            Exit Sub
        End If
        ' Success needs both "OK" and a non-empty reply.
        If g_strErrMessage = "OK" And m_strData <> "" Then
            If f_strForm = "1010" Then
                If f_iIndex = 0 Then
                    frm1010.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    frm1010.txtAQ1.Text = txtValue.Text
                End If
            ElseIf f_strForm = "1012" Then
                If f_iIndex = 0 Then
                    frm1012.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    frm1012.txtAQ1.Text = txtValue.Text
                End If
            ElseIf f_strForm = "1013" Then
                If f_iIndex = 0 Then
                    frm1013.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    frm1013.txtAQ1.Text = txtValue.Text
                End If
            ElseIf f_strForm = "1212" Then
                If f_iIndex = 0 Then
                    frm1212.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    frm1212.txtAQ1.Text = txtValue.Text
                End If
            ElseIf f_strForm = "1213" Then
                If f_iIndex = 0 Then
                    frm1213.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    frm1213.txtAQ1.Text = txtValue.Text
                End If
            ElseIf f_strForm = "1026" Then
                If f_iIndex = 0 Then
                    frm1026.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    frm1026.txtAQ1.Text = txtValue.Text
                ElseIf f_iIndex = 2 Then
                    frm1026.txtAQ2.Text = txtValue.Text
                ElseIf f_iIndex = 3 Then
                    frm1026.txtAQ3.Text = txtValue.Text
                ElseIf f_iIndex = 4 Then
                    frm1026.txtAQ4.Text = txtValue.Text
                ElseIf f_iIndex = 5 Then
                    frm1026.txtAQ5.Text = txtValue.Text
                ElseIf f_iIndex = 8 Then
                    frm1026.txtAQ0PA.Text = txtValue.Text
                ElseIf f_iIndex = 9 Then
                    frm1026.txtAQ1PA.Text = txtValue.Text
                ElseIf f_iIndex = 10 Then
                    frm1026.txtAQ2PA.Text = txtValue.Text
                ElseIf f_iIndex = 11 Then
                    frm1026.txtAQ3PA.Text = txtValue.Text
                ElseIf f_iIndex = 12 Then
                    frm1026.txtAQ4PA.Text = txtValue.Text
                ElseIf f_iIndex = 13 Then
                    frm1026.txtAQ5PA.Text = txtValue.Text
                ElseIf f_iIndex = 16 Then
                    frm1026.txtAQ0PF.Text = txtValue.Text
                ElseIf f_iIndex = 17 Then
                    frm1026.txtAQ1PF.Text = txtValue.Text
                ElseIf f_iIndex = 18 Then
                    frm1026.txtAQ2PF.Text = txtValue.Text
                ElseIf f_iIndex = 19 Then
                    frm1026.txtAQ3PF.Text = txtValue.Text
                ElseIf f_iIndex = 20 Then
                    frm1026.txtAQ4PF.Text = txtValue.Text
                ElseIf f_iIndex = 21 Then
                    frm1026.txtAQ5PF.Text = txtValue.Text
                ElseIf f_iIndex = 24 Then
                    frm1026.txtAQ0PR.Text = txtValue.Text
                ElseIf f_iIndex = 25 Then
                    frm1026.txtAQ1PR.Text = txtValue.Text
                ElseIf f_iIndex = 26 Then
                    frm1026.txtAQ2PR.Text = txtValue.Text
                ElseIf f_iIndex = 27 Then
                    frm1026.txtAQ3PR.Text = txtValue.Text
                ElseIf f_iIndex = 28 Then
                    frm1026.txtAQ4PR.Text = txtValue.Text
                ElseIf f_iIndex = 29 Then
                    frm1026.txtAQ5PR.Text = txtValue.Text
                ElseIf f_iIndex = 32 Then
                    frm1026.txtAQ0ABA.Text = txtValue.Text
                ElseIf f_iIndex = 33 Then
                    frm1026.txtAQ1ABA.Text = txtValue.Text
                ElseIf f_iIndex = 34 Then
                    frm1026.txtAQ2ABA.Text = txtValue.Text
                ElseIf f_iIndex = 36 Then
                    frm1026.txtAQ0ABF.Text = txtValue.Text
                ElseIf f_iIndex = 37 Then
                    frm1026.txtAQ1ABF.Text = txtValue.Text
                ElseIf f_iIndex = 38 Then
                    frm1026.txtAQ2ABF.Text = txtValue.Text
                End If
            ElseIf f_strForm = "1038" Then
                If f_iIndex = 0 Then
                    frm1038.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    frm1038.txtAQ1.Text = txtValue.Text
                ElseIf f_iIndex = 2 Then
                    frm1038.txtAQ2.Text = txtValue.Text
                ElseIf f_iIndex = 3 Then
                    frm1038.txtAQ3.Text = txtValue.Text
                ElseIf f_iIndex = 4 Then
                    frm1038.txtAQ4.Text = txtValue.Text
                ElseIf f_iIndex = 5 Then
                    frm1038.txtAQ5.Text = txtValue.Text
                ElseIf f_iIndex = 6 Then
                    frm1038.txtAQ6.Text = txtValue.Text
                ElseIf f_iIndex = 7 Then
                    frm1038.txtAQ7.Text = txtValue.Text
                ElseIf f_iIndex = 8 Then
                    frm1038.txtAQ0PA.Text = txtValue.Text
                ElseIf f_iIndex = 9 Then
                    frm1038.txtAQ1PA.Text = txtValue.Text
                ElseIf f_iIndex = 10 Then
                    frm1038.txtAQ2PA.Text = txtValue.Text
                ElseIf f_iIndex = 11 Then
                    frm1038.txtAQ3PA.Text = txtValue.Text
                ElseIf f_iIndex = 12 Then
                    frm1038.txtAQ4PA.Text = txtValue.Text
                ElseIf f_iIndex = 13 Then
                    frm1038.txtAQ5PA.Text = txtValue.Text
                ElseIf f_iIndex = 14 Then
                    frm1038.txtAQ6PA.Text = txtValue.Text
                ElseIf f_iIndex = 15 Then
                    frm1038.txtAQ7PA.Text = txtValue.Text
                ElseIf f_iIndex = 16 Then
                    frm1038.txtAQ0PF.Text = txtValue.Text
                ElseIf f_iIndex = 17 Then
                    frm1038.txtAQ1PF.Text = txtValue.Text
                ElseIf f_iIndex = 18 Then
                    frm1038.txtAQ2PF.Text = txtValue.Text
                ElseIf f_iIndex = 19 Then
                    frm1038.txtAQ3PF.Text = txtValue.Text
                ElseIf f_iIndex = 20 Then
                    frm1038.txtAQ4PF.Text = txtValue.Text
                ElseIf f_iIndex = 21 Then
                    frm1038.txtAQ5PF.Text = txtValue.Text
                ElseIf f_iIndex = 22 Then
                    frm1038.txtAQ6PF.Text = txtValue.Text
                ElseIf f_iIndex = 23 Then
                    frm1038.txtAQ7PF.Text = txtValue.Text
                ElseIf f_iIndex = 24 Then
                    frm1038.txtAQ0PR.Text = txtValue.Text
                ElseIf f_iIndex = 25 Then
                    frm1038.txtAQ1PR.Text = txtValue.Text
                ElseIf f_iIndex = 26 Then
                    frm1038.txtAQ2PR.Text = txtValue.Text
                ElseIf f_iIndex = 27 Then
                    frm1038.txtAQ3PR.Text = txtValue.Text
                ElseIf f_iIndex = 28 Then
                    frm1038.txtAQ4PR.Text = txtValue.Text
                ElseIf f_iIndex = 29 Then
                    frm1038.txtAQ5PR.Text = txtValue.Text
                ElseIf f_iIndex = 30 Then
                    frm1038.txtAQ6PR.Text = txtValue.Text
                ElseIf f_iIndex = 31 Then
                    frm1038.txtAQ7PR.Text = txtValue.Text
                ElseIf f_iIndex = 32 Then
                    frm1038.txtAQ0ABA.Text = txtValue.Text
                ElseIf f_iIndex = 33 Then
                    frm1038.txtAQ1ABA.Text = txtValue.Text
                ElseIf f_iIndex = 34 Then
                    frm1038.txtAQ2ABA.Text = txtValue.Text
                ElseIf f_iIndex = 35 Then
                    frm1038.txtAQ3ABA.Text = txtValue.Text
                ElseIf f_iIndex = 36 Then
                    frm1038.txtAQ0ABF.Text = txtValue.Text
                ElseIf f_iIndex = 37 Then
                    frm1038.txtAQ1ABF.Text = txtValue.Text
                ElseIf f_iIndex = 38 Then
                    frm1038.txtAQ2ABF.Text = txtValue.Text
                ElseIf f_iIndex = 39 Then
                    frm1038.txtAQ3ABF.Text = txtValue.Text
                End If
            ElseIf f_strForm = "1812" Then
                If f_iIndex = 0 Then
                    frm1812.txtAQ0.Text = txtValue.Text
                ElseIf f_iIndex = 1 Then
                    frm1812.txtAQ1.Text = txtValue.Text
                End If
            End If
        Else
            ' The dialog stays open for another attempt.
            MsgBox(LoadLangString("9036") & Space(6), MsgBoxStyle.Exclamation, "Utility")
            Exit Sub
        End If
        Me.Dispose()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without writing to the device or touching the calling form.
        Me.Dispose()
    End Sub
End Class
