''' <summary>
''' Shows and edits serial-port settings held as a comma-separated string such as "9600,n,8,1" (baud
''' rate, parity letter, data bits, stop bits). The caller sets f_sFormName before the form loads.
''' Load uses it to copy that form's f_sPreSettings into m_sPreSettings, parses the string into the
''' radio buttons, then lays out the controls. OK rebuilds the string from the checked buttons, and
''' Cancel writes back the copy taken at load. Both write into a combo box on the form named by
''' f_sFormName, picked by g_strForSettings, then close and dispose the dialog.
''' </summary>
Public Class frmSettings
    ''' <summary>
    ''' Must hold one of the four names tested in Load before the form loads. Any other value leaves
    ''' m_sPreSettings unset, skips preselection, and makes OK and Cancel write nothing.
    ''' </summary>
    Public f_sFormName As String
    ''' <summary>
    ''' Settings string as it stood when the dialog opened, kept so Cancel can put it back.
    ''' </summary>
    Dim m_sPreSettings As String

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If f_sFormName = "frmDB1188" Then
            Me.m_sPreSettings = DatabaseForm.f_sPreSettings
        ElseIf f_sFormName = "frmDB5288" Then
            Me.m_sPreSettings = DatabaseForm2.f_sPreSettings
        ElseIf f_sFormName = "frmDBMonitor" Then
            Me.m_sPreSettings = frmDBMonitor.f_sPreSettings
        ElseIf f_sFormName = "frmAnalogInfo" Then
            Me.m_sPreSettings = frmAnalogInfo.f_sPreSettings
        End If

        Dim iLen, iComma As Integer
        Dim sBaudRate, sParity As String

        ' Parsing relies on the last six characters always being ",p,8,s". For "9600,n,8,1"
        ' (length 10), the baud rate is characters 1 to 4 ("9600"), parity is character 6 ("n")
        ' and the stop bits are the last character ("1").
        iLen = Len(Me.m_sPreSettings)
        ' A string of six characters or fewer, including an unset one whose Len is 0, skips
        ' preselection and leaves the designer's default checks in place.
        If iLen > 6 Then
            sBaudRate = Mid$(Me.m_sPreSettings, 1, iLen - 6)
            sParity = Mid$(Me.m_sPreSettings, iLen - 4, 1)
            ' The last character must be a digit, or CInt raises an exception here.
            iComma = CInt(Microsoft.VisualBasic.Right(Me.m_sPreSettings, 1))
            ' A value that matches no case leaves every button in its group as it was; the same
            ' holds for parity and stop bits.
            Select Case sBaudRate
                Case "1200"
                    Me.opt1200.Checked = True
                Case "2400"
                    Me.opt2400.Checked = True
                Case "4800"
                    Me.opt4800.Checked = True
                Case "9600"
                    Me.opt9600.Checked = True
                Case "14400"
                    Me.opt14400.Checked = True
                Case "19200"
                    Me.opt19200.Checked = True
                Case "28800"
                    Me.opt28800.Checked = True
                Case "38400"
                    Me.opt38400.Checked = True
                Case "57600"
                    Me.opt57600.Checked = True
                Case "115200"
                    Me.opt115200.Checked = True
                Case "230400"
                    Me.opt230400.Checked = True
            End Select
            Select Case sParity
                Case "n"
                    Me.optNone.Checked = True
                Case "e"
                    Me.optEven.Checked = True
                Case "o"
                    Me.optOdd.Checked = True
            End Select
            Select Case iComma
                Case 1
                    Me.opt1.Checked = True
                Case 2
                    Me.opt2.Checked = True
            End Select
        End If

        Call SetLayout()

    End Sub

    ''' <summary>
    ''' Sets the form size and places every control at a fixed pixel position with the shared font.
    ''' Child controls use coordinates relative to their group box.
    ''' </summary>
    Private Sub SetLayout()

        Me.Height = 303
        Me.Width = 515

        With Me.grpBaudRate
            .SetBounds(36, 27, 197, 209)
            .Font = g_fFontA9
        End With

        ' The baud rates fill two columns, at x 26 and x 110, with rows 28 pixels apart starting
        ' at y 29.
        With Me.opt1200
            .SetBounds(26, 29, 53, 19)
            .Font = g_fFontA9
        End With

        With Me.opt2400
            .SetBounds(26, 57, 53, 19)
            .Font = g_fFontA9
        End With

        With Me.opt4800
            .SetBounds(26, 85, 53, 19)
            .Font = g_fFontA9
        End With

        With Me.opt9600
            .SetBounds(26, 113, 53, 19)
            .Font = g_fFontA9
        End With

        With Me.opt14400
            .SetBounds(26, 141, 53, 19)
            .Font = g_fFontA9
        End With

        With Me.opt19200
            .SetBounds(26, 169, 60, 19)
            .Font = g_fFontA9
        End With

        With Me.opt28800
            .SetBounds(110, 29, 60, 19)
            .Font = g_fFontA9
        End With

        With Me.opt38400
            .SetBounds(110, 57, 60, 19)
            .Font = g_fFontA9
        End With

        With Me.opt57600
            .SetBounds(110, 85, 60, 19)
            .Font = g_fFontA9
        End With

        With Me.opt115200
            .SetBounds(110, 113, 67, 19)
            .Font = g_fFontA9
        End With

        With Me.opt230400
            .SetBounds(110, 141, 67, 19)
            .Font = g_fFontA9
        End With

        With Me.grpParityBit
            .SetBounds(261, 27, 205, 45)
            .Font = g_fFontA9
        End With

        With Me.optNone
            .SetBounds(16, 17, 55, 19)
            .Font = g_fFontA9
        End With

        With Me.optEven
            .SetBounds(81, 17, 52, 19)
            .Font = g_fFontA9
        End With

        With Me.optOdd
            .SetBounds(143, 17, 48, 19)
            .Font = g_fFontA9
        End With

        With Me.grpDataBit
            .SetBounds(261, 84, 205, 45)
            .Font = g_fFontA9
        End With

        ' Eight is the only data-bit choice offered, so it has no partner button.
        With Me.opt8
            .SetBounds(16, 17, 32, 19)
            .Font = g_fFontA9
        End With

        With Me.grpStopBit
            .SetBounds(261, 143, 205, 45)
            .Font = g_fFontA9
        End With

        With Me.opt1
            .SetBounds(16, 17, 32, 19)
            .Font = g_fFontA9
        End With

        With Me.opt2
            .SetBounds(81, 17, 32, 19)
            .Font = g_fFontA9
        End With

        With Me.cmdOK
            .SetBounds(261, 203, 85, 33)
            .Font = g_fFontA9
            ' Button captions come from shared global strings rather than the designer.
            .Text = g_strCmdOK
        End With

        With Me.cmdCancel
            .SetBounds(381, 203, 85, 33)
            .Font = g_fFontA9
            .Text = g_strCmdCancel
        End With

    End Sub

    Private Sub frmSettings_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Character 27 is Escape. Unlike Cancel, this closes without writing the saved string back
        ' and without calling Dispose.
        If Asc(e.KeyChar) = 27 Then
            Me.Close()
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' The pieces are appended in order baud, parity, data bits, stop bits. Selecting 115200,
        ' Even and 2 stop bits yields "115200,e,8,2". With no baud button checked, the string
        ' starts directly with the parity letter.
        Dim strSettings As String = ""
        If Me.opt1200.Checked Then
            strSettings = "1200,"
        ElseIf Me.opt2400.Checked = True Then
            strSettings = "2400,"
        ElseIf Me.opt4800.Checked = True Then
            strSettings = "4800,"
        ElseIf Me.opt9600.Checked = True Then
            strSettings = "9600,"
        ElseIf Me.opt14400.Checked = True Then
            strSettings = "14400,"
        ElseIf Me.opt19200.Checked = True Then
            strSettings = "19200,"
        ElseIf Me.opt28800.Checked = True Then
            strSettings = "28800,"
        ElseIf Me.opt38400.Checked = True Then
            strSettings = "38400,"
        ElseIf Me.opt57600.Checked = True Then
            strSettings = "57600,"
        ElseIf Me.opt115200.Checked = True Then
            strSettings = "115200,"
        ElseIf Me.opt230400.Checked = True Then
            strSettings = "230400,"
        End If

        If Me.optNone.Checked Then
            strSettings = strSettings & "n,"
        ElseIf Me.optEven.Checked Then
            strSettings = strSettings & "e,"
        ElseIf Me.optOdd.Checked Then
            strSettings = strSettings & "o,"
        End If

        ' "8," is added only while opt8 is checked; otherwise the data-bit field is left out
        ' entirely.
        If Me.opt8.Checked Then
            strSettings = strSettings & "8,"
        End If

        If Me.opt1.Checked Then
            strSettings = strSettings & "1"
        ElseIf Me.opt2.Checked Then
            strSettings = strSettings & "2"
        End If

        ' The target combo depends on both the calling form and g_strForSettings: "Database"
        ' selects cboDBSettings and "HistTrend" selects cboSettings. Any other g_strForSettings
        ' value writes nothing.
        If f_sFormName = "frmDB1188" Then
            If g_strForSettings = "Database" Then
                DatabaseForm.cboDBSettings.Text = strSettings
            ElseIf g_strForSettings = "HistTrend" Then
                DatabaseForm.cboSettings.Text = strSettings
            End If
        ElseIf f_sFormName = "frmDB5288" Then
            If g_strForSettings = "Database" Then
                DatabaseForm2.cboDBSettings.Text = strSettings
            ElseIf g_strForSettings = "HistTrend" Then
                DatabaseForm2.cboSettings.Text = strSettings
            End If
        ElseIf f_sFormName = "frmDBMonitor" Then
            ' This form has only one settings combo, so g_strForSettings is not consulted.
            frmDBMonitor.cboSettings.Text = strSettings
        ElseIf f_sFormName = "frmAnalogInfo" Then
            If g_strForSettings = "Database" Then
                frmAnalogInfo.cboDBSettings.Text = strSettings
            ElseIf g_strForSettings = "HistTrend" Then
                frmAnalogInfo.cboSettings.Text = strSettings
            End If
        End If

        ' Close ends the dialog and disposing frees it. Nothing further is returned to the caller.
        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Restores the string read at load into the same combo OK would have written. This undoes any
    ''' text the caller may have placed there before opening the dialog with a different value.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        If f_sFormName = "frmDB1188" Then
            If g_strForSettings = "Database" Then
                DatabaseForm.cboDBSettings.Text = Me.m_sPreSettings
            ElseIf g_strForSettings = "HistTrend" Then
                DatabaseForm.cboSettings.Text = Me.m_sPreSettings
            End If
        ElseIf f_sFormName = "frmDB5288" Then
            If g_strForSettings = "Database" Then
                DatabaseForm2.cboDBSettings.Text = Me.m_sPreSettings
            ElseIf g_strForSettings = "HistTrend" Then
                DatabaseForm2.cboSettings.Text = Me.m_sPreSettings
            End If
        ElseIf f_sFormName = "frmDBMonitor" Then
            frmDBMonitor.cboSettings.Text = Me.m_sPreSettings
        ElseIf f_sFormName = "frmAnalogInfo" Then
            If g_strForSettings = "Database" Then
                frmAnalogInfo.cboDBSettings.Text = Me.m_sPreSettings
            ElseIf g_strForSettings = "HistTrend" Then
                frmAnalogInfo.cboSettings.Text = Me.m_sPreSettings
            End If
        End If

        Me.Close()
        Me.Dispose()

    End Sub
End Class
