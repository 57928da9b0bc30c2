' Sets up a motor-settings window whose visible tabs, grids and channel reads depend on
' ModuleSettingsForm14.f_iMotorSettings. On load, the form fills the first column of each 32-row
' grid it uses, sets button and tab captions from shared strings, and hides the tab pages that do
' not apply. It then reads each channel it shows, stopping once g_strErrMessage is no longer "OK",
' and calls SetComponent on each visible page. Each Restore button re-reads one channel through
' ReadChannel with True, and each Update button passes its channel number to UpdateChannel.
' Channel n uses cmdRestoreChn and cmdUpdateChn, so channels 1–6 line up with buttons Ch1–Ch6.
Partial Public Class frmMotorSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The form is disposed whenever it closes, so each opening needs a new instance.
    ''' </summary>
    Private Sub frmMotorSettings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Key code 27 is Escape. Pressing it closes the form, which also runs the FormClosing handler
    ''' above, and then calls Dispose a second time.
    ''' </summary>
    Private Sub frmMotorSettings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = 27 Then Me.Close()
        If e.KeyCode = 27 Then Me.Dispose()
    End Sub

    Private Sub frmMotorSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' Mode 1 uses channels 1 and 2, shown on TabStepC1 and TabStepC2 with Grid1 and Grid2. All
        ' four TabDCC pages are hidden.
        If ModuleSettingsForm14.f_iMotorSettings = 1 Then
            Me.Text = LoadLangString("1061") + LoadLangString("1064")
            ' The first cell of each row gets a 1-based row number: row 0 shows 1 and row 31 shows
            ' 32.
            With Grid1
                .RowCount = 32
                For i = 0 To 31
                    .Rows(i).Cells(0).Value = i + 1
                Next
            End With
            With Grid2
                .RowCount = 32
                For i = 0 To 31
                    .Rows(i).Cells(0).Value = i + 1
                Next
            End With
            cmdRestoreCh1.Text = g_strCmdRestore
            cmdRestoreCh2.Text = g_strCmdRestore
            cmdUpdateCh1.Text = g_strCmdUpdate
            cmdUpdateCh2.Text = g_strCmdUpdate

            ' The tab caption joins two language strings and the channel digit, so only the
            ' trailing "1" or "2" differs between the tabs.
            TabStepC1.Text = LoadLangString("1067") + LoadLangString("1069") + "1"
            TabStepC2.Text = LoadLangString("1067") + LoadLangString("1069") + "2"
            HideTabPage(SSTabMain, TabDCC1)
            HideTabPage(SSTabMain, TabDCC2)
            HideTabPage(SSTabMain, TabDCC3)
            HideTabPage(SSTabMain, TabDCC4)
            ' The check runs again before each read. If the first read leaves g_strErrMessage as
            ' anything other than "OK", the second channel is not read. Load passes False as the
            ' second argument, while the Restore buttons pass True.
            If g_strErrMessage = "OK" Then Call ReadChannel(1, False)
            If g_strErrMessage = "OK" Then Call ReadChannel(2, False)
            ' SetComponent runs after the reads whether or not any read was skipped.
            Call SetComponent(TabStepC1)
            Call SetComponent(TabStepC2)

        ElseIf ModuleSettingsForm14.f_iMotorSettings = 2 Then
            Me.Text = LoadLangString("1062") + LoadLangString("1064")
            With Grid3
                .RowCount = 32
                For i = 0 To 31
                    .Rows(i).Cells(0).Value = i + 1
                Next
            End With
            With Grid4
                .RowCount = 32
                For i = 0 To 31
                    .Rows(i).Cells(0).Value = i + 1
                Next
            End With
            With Grid5
                .RowCount = 32
                For i = 0 To 31
                    .Rows(i).Cells(0).Value = i + 1
                Next
            End With
            With Grid6
                .RowCount = 32
                For i = 0 To 31
                    .Rows(i).Cells(0).Value = i + 1
                Next
            End With
            cmdRestoreCh3.Text = g_strCmdRestore
            cmdRestoreCh4.Text = g_strCmdRestore
            cmdRestoreCh5.Text = g_strCmdRestore
            cmdRestoreCh6.Text = g_strCmdRestore

            cmdUpdateCh3.Text = g_strCmdUpdate
            cmdUpdateCh4.Text = g_strCmdUpdate
            cmdUpdateCh5.Text = g_strCmdUpdate
            cmdUpdateCh6.Text = g_strCmdUpdate


            TabDCC1.Text = LoadLangString("1068") + LoadLangString("1069") + "1"
            TabDCC2.Text = LoadLangString("1068") + LoadLangString("1069") + "2"
            TabDCC3.Text = LoadLangString("1068") + LoadLangString("1069") + "3"
            TabDCC4.Text = LoadLangString("1068") + LoadLangString("1069") + "4"
            HideTabPage(SSTabMain, TabStepC1)
            HideTabPage(SSTabMain, TabStepC2)
            ' The four reads run in channel order, and each one is skipped once g_strErrMessage
            ' stops being "OK".
            If g_strErrMessage = "OK" Then Call ReadChannel(3, False)
            If g_strErrMessage = "OK" Then Call ReadChannel(4, False)
            If g_strErrMessage = "OK" Then Call ReadChannel(5, False)
            If g_strErrMessage = "OK" Then Call ReadChannel(6, False)
            Call SetComponent(TabDCC1)
            Call SetComponent(TabDCC2)
            Call SetComponent(TabDCC3)
            Call SetComponent(TabDCC4)

        Else
            Me.Text = LoadLangString("1063") + LoadLangString("1064")
            With Grid1
                .RowCount = 32
                For i = 0 To 31
                    .Rows(i).Cells(0).Value = i + 1
                Next
            End With
            With Grid5
                .RowCount = 32
                For i = 0 To 31
                    .Rows(i).Cells(0).Value = i + 1
                Next
            End With
            With Grid6
                .RowCount = 32
                For i = 0 To 31
                    .Rows(i).Cells(0).Value = i + 1
                Next
            End With
            cmdRestoreCh1.Text = g_strCmdRestore
            cmdRestoreCh5.Text = g_strCmdRestore
            cmdRestoreCh6.Text = g_strCmdRestore

            cmdUpdateCh1.Text = g_strCmdUpdate
            cmdUpdateCh5.Text = g_strCmdUpdate
            cmdUpdateCh6.Text = g_strCmdUpdate

            TabStepC1.Text = LoadLangString("1067") + LoadLangString("1069") + "1"
            ' Only TabDCC3 and TabDCC4 get captions, because TabDCC1 and TabDCC2 are hidden below.
            TabDCC3.Text = LoadLangString("1068") + LoadLangString("1069") + "3"
            TabDCC4.Text = LoadLangString("1068") + LoadLangString("1069") + "4"

            HideTabPage(SSTabMain, TabStepC2)
            HideTabPage(SSTabMain, TabDCC1)
            HideTabPage(SSTabMain, TabDCC2)

            ' Channel 1 is read first, so a non-"OK" result there also skips channels 5 and 6.
            If g_strErrMessage = "OK" Then Call ReadChannel(1, False)
            If g_strErrMessage = "OK" Then Call ReadChannel(5, False)
            If g_strErrMessage = "OK" Then Call ReadChannel(6, False)
            Call SetComponent(TabStepC1)
            Call SetComponent(TabDCC3)
            Call SetComponent(TabDCC4)
        End If
    End Sub

    ''' <summary>
    ''' Each Restore button re-reads its own channel with True as the second argument. Unlike the
    ''' load, these calls do not check g_strErrMessage first.
    ''' </summary>
    Private Sub cmdRestoreCh1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCh1.Click
        Call ReadChannel(1, True)
    End Sub
    Private Sub cmdRestoreCh2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCh2.Click
        Call ReadChannel(2, True)
    End Sub
    Private Sub cmdRestoreCh3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCh3.Click
        Call ReadChannel(3, True)
    End Sub
    Private Sub cmdRestoreCh4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCh4.Click
        Call ReadChannel(4, True)
    End Sub
    Private Sub cmdRestoreCh5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCh5.Click
        Call ReadChannel(5, True)
    End Sub
    Private Sub cmdRestoreCh6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCh6.Click
        Call ReadChannel(6, True)
    End Sub
    ''' <summary>
    ''' Each Update button hands only its channel number to UpdateChannel, which takes any other
    ''' data it needs from elsewhere.
    ''' </summary>
    Private Sub cmdUpdateCh1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCh1.Click
        Call UpdateChannel(1)
    End Sub

    Private Sub cmdUpdateCh2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCh2.Click
        Call UpdateChannel(2)
    End Sub
    Private Sub cmdUpdateCh3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCh3.Click
        Call UpdateChannel(3)
    End Sub
    Private Sub cmdUpdateCh4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCh4.Click
        Call UpdateChannel(4)
    End Sub
    Private Sub cmdUpdateCh5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCh5.Click
        Call UpdateChannel(5)
    End Sub
    Private Sub cmdUpdateCh6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCh6.Click
        Call UpdateChannel(6)
    End Sub

End Class
