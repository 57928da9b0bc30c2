' Code partial of ModuleSettingsForm7 that keeps the AI grids' unit columns in line with the
' input-code combo boxes and drives the periodic polling of a connected module. The form state
' m_flgLoaded and m_flgClick decide what a combo text change does: it either relabels a grid row
' through ChangeGridAIUnit or starts TimerSearch. Each TimerSearch tick reloads the form if asked,
' checks the global error message, refreshes DIDO, reads settings once per polling session and
' retunes its own interval. IsModuleMatched rebuilds a module type name from a reply string and
' compares it with g_sModuleType.
Option Explicit On

Imports System.Threading

Partial Public Class ModuleSettingsForm7
    Inherits System.Windows.Forms.Form

    ' General purpose

    Private Sub cboCode2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode2.TextChanged
        ' While m_flgLoaded is True, a text change only starts a stopped timer after a click was
        ' flagged, and clearing m_flgClick means later text changes won't restart it until a new
        ' click sets the flag again.
        If m_flgLoaded = True Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            ' A blank combo leaves the row's units as they are; otherwise the combo's digit is the
            ' grid row, so cboCode2 relabels row 2.
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(2)
        End If
    End Sub

    ''' <summary>
    ''' Same logic as cboCode2; cboCode3 through cboCode7 each pass their own digit as the row
    ''' index.
    ''' </summary>
    Private Sub cboCode3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode3.TextChanged
        If m_flgLoaded = True Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(3)
        End If
    End Sub

    Private Sub cboCode4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode4.TextChanged
        If m_flgLoaded = True Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(4)
        End If
    End Sub

    Private Sub cboCode5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode5.TextChanged
        If m_flgLoaded = True Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(5)
        End If
    End Sub

    Private Sub cboCode6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode6.TextChanged
        If m_flgLoaded = True Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(6)
        End If
    End Sub

    Private Sub cboCode7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode7.TextChanged
        If m_flgLoaded = True Then
            If TimerSearch.Enabled = False And m_flgClick = True Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(7)
        End If
    End Sub

    ''' <summary>
    ''' If the last two characters of cboInputCode(iRow) are "mA", every unit cell in that row of
    ''' all three grids reads "mA" and cmdHelp(iRow) is disabled. Otherwise the cells alternate °C
    ''' and °F and help is enabled, e.g. "4-20mA" gives "mA" and "Type K" gives °C/°F. Text shorter
    ''' than two characters never matches "mA".
    ''' </summary>
    Private Sub ChangeGridAIUnit(ByVal iRow As Integer)

        Dim bSwitchU As Boolean

        ' Grid AI
        With GridAI1
            If Microsoft.VisualBasic.Right(cboInputCode(iRow).Text, 2) = "mA" Then
                bSwitchU = True
                cmdHelp(iRow).Enabled = False
            Else
                bSwitchU = False
                cmdHelp(iRow).Enabled = True
            End If
            .Rows(iRow).Cells(3).Value = IIf(bSwitchU, "mA", "°C")
            .Rows(iRow).Cells(5).Value = IIf(bSwitchU, "mA", "°F")
            .Rows(iRow).Cells(7).Value = IIf(bSwitchU, "mA", "°C")
            .Rows(iRow).Cells(9).Value = IIf(bSwitchU, "mA", "°F")
        End With

        With GridAI2
            If Microsoft.VisualBasic.Right(cboInputCode(iRow).Text, 2) = "mA" Then
                bSwitchU = True
                cmdHelp(iRow).Enabled = False
            Else
                bSwitchU = False
                cmdHelp(iRow).Enabled = True
            End If
            ' GridAI2 and GridAI3 keep unit cells in columns 3, 5, 9 and 11, while GridAI1 uses 3,
            ' 5, 7 and 9.
            .Rows(iRow).Cells(3).Value = IIf(bSwitchU, "mA", "°C")
            .Rows(iRow).Cells(5).Value = IIf(bSwitchU, "mA", "°F")
            .Rows(iRow).Cells(9).Value = IIf(bSwitchU, "mA", "°C")
            .Rows(iRow).Cells(11).Value = IIf(bSwitchU, "mA", "°F")
        End With

        With GridAI3
            If Microsoft.VisualBasic.Right(cboInputCode(iRow).Text, 2) = "mA" Then
                bSwitchU = True
                cmdHelp(iRow).Enabled = False
            Else
                bSwitchU = False
                cmdHelp(iRow).Enabled = True
            End If
            .Rows(iRow).Cells(3).Value = IIf(bSwitchU, "mA", "°C")
            .Rows(iRow).Cells(5).Value = IIf(bSwitchU, "mA", "°F")
            .Rows(iRow).Cells(9).Value = IIf(bSwitchU, "mA", "°C")
            .Rows(iRow).Cells(11).Value = IIf(bSwitchU, "mA", "°F")
        End With
    End Sub

    Private Sub TimerSearch_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        Dim tBegin As Date
        Dim tEnd As Date
        Dim lBegin As Long
        Dim lEnd As Long
        Dim lInterval As Long

        tBegin = Now
        ' Ticks are 100 ns units, so dividing by 10000 gives milliseconds for the duration check
        ' at the end.
        lBegin = tBegin.Ticks / 10000

        ' This early exit also skips the interval adjustment below.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' A requested reload runs the form's load handler once, and if the error message is no
        ' longer "OK" the display is cleared and the tick ends.
        If g_flgReloadFrom Then
            Call frm1219_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                Call ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' On a disconnected port the timer stops itself and stays off until something re-enables
        ' it, such as the combo handlers above.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        If g_flgQueryDIDO Then
            Call DisplayDIDO()
        End If

        ' Re-checked so that if the timer was disabled by this point, no module reads are
        ' attempted.
        If TimerSearch.Enabled = False Then Exit Sub

        ' The g_str0921 message is reset to "OK", so reads resume on the next tick rather than
        ' this one.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        ElseIf g_strErrMessage = "OK" Then
            If frmMainMDI.Status4.Text <> "Polling" Then

                ' CommParameter
                Call Thread.Sleep(Delay(g_iBaudRate))
                Call ReadModuleCommParameters(g_SelectedNode.Text)
                If g_flgUpdate = True Then
                Else

                    ' Version
                    Call Thread.Sleep(Delay(g_iBaudRate))
                    Call ReadVersion(Me.txtVer)

                End If

                Call Thread.Sleep(Delay(g_iBaudRate))

                'AI
                Call ReadAIType(False)

                ' Wi-Fi
                Call ReadWiFi(False)

                ' Misc setting
                Call ReadMisc(False)
            End If
            frmMainMDI.Status4.Text = "Polling"
        Else
            ' Any other error clears the display, passing "Mismatched module" through and
            ' reporting everything else as "Disconnected".
            If g_strErrMessage = "Mismatched module" Then
                Call ClearDIDOForTimeout(g_strErrMessage)
            Else
                Call ClearDIDOForTimeout("Disconnected")
            End If
        End If

        On Error Resume Next
        tEnd = Now
        lEnd = tEnd.Ticks / 10000
        ' The tick's duration plus 50 ms becomes the target. For example, a 400 ms tick gives 450,
        ' and with Interval at 1000 the 550 ms gap exceeds 50, so Interval becomes 550. With
        ' Interval at 480 the gap is 30 and nothing changes.
        lInterval = lEnd - lBegin + 50
        If (TimerSearch.Interval - lInterval) > 50 Or (lInterval - TimerSearch.Interval) > 50 Then
            TimerSearch.Interval = (lInterval + 100)
        End If
    End Sub

    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim iFirst, iSecond As Integer
        Dim sModule As String
        Dim sFirst, sSecond As String
        ' Characters 1–4 are kept as is, and characters 5–6 and 7–8 are hex pairs turned into one
        ' character each, with "00" adding nothing. So "123441" + "00" becomes "1234A".
        sModule = Mid(sRet, 1, 4)
        sFirst = Mid(sRet, 5, 2)
        sSecond = Mid(sRet, 7, 2)
        iFirst = Val("&H" & sFirst)
        iSecond = Val("&H" & sSecond)
        If iFirst = 0 Then
            sFirst = ""
        Else
            sFirst = Chr(iFirst)
        End If
        If iSecond = 0 Then
            sSecond = ""
        Else
            sSecond = Chr(iSecond)
        End If
        sModule = sModule & sFirst & sSecond
        If sModule = g_sModuleType Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
