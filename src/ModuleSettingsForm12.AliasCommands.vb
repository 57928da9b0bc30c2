Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

' The DI alias block: 16 names at 1095. ModuleSettingsForm13 (1951) has the same alias tab.
Partial Public Class ModuleSettingsForm12
    Inherits System.Windows.Forms.Form

    Private Sub cmdUpdateAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateAlias.Click
        Dim i As Integer
        Dim p As Integer
        Dim Length As Integer

        ' Every box is checked before anything is sent, so one bad name stops the whole write
        ' and no register changes. This check is needed because pasted text does not raise
        ' KeyPress and so skips the per-key filters.
        For i = 0 To UBound(txtDIAlias)
            Length = Len(txtDIAlias(i).Text)
            For p = 1 To Length
                If Asc(Mid(txtDIAlias(i).Text, p, 1)) <> System.Windows.Forms.Keys.Back Then
                    If (Asc(Mid(txtDIAlias(i).Text, p, 1)) < 48 Or Asc(Mid(txtDIAlias(i).Text, p, 1)) > 57) Then
                        If Asc(Mid(txtDIAlias(i).Text, p, 1)) = System.Windows.Forms.Keys.Space Then
                        ElseIf ((Asc(Mid(txtDIAlias(i).Text, p, 1)) >= 65 And Asc(Mid(txtDIAlias(i).Text, p, 1)) <= 90) Or (Asc(Mid(txtDIAlias(i).Text, p, 1)) >= 97 And Asc(Mid(txtDIAlias(i).Text, p, 1)) <= 122)) Then

                        Else
                            ' The offending box is focused and its whole text selected, so the
                            ' operator can retype it directly.
                            txtDIAlias(i).Focus()
                            txtDIAlias(i).SelectionStart = 0
                            txtDIAlias(i).SelectionLength = Len(txtDIAlias(i).Text)
                            MsgBox(LoadLangString("0076") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                            Exit Sub
                        End If
                    End If
                End If
            Next p
        Next i
		
		
        ' Validation runs before these checks, so a bad name is reported even when the device
        ' is not ready.
        If Not CommandButtonPreHandle(Me.TimerSearch) Then Exit Sub
        If Not IsInitMode Then Exit Sub
		
		
		WriteData(&H447, 16)
		
        ' On failure, SettingParams runs before the message box is shown. Either the failure
        ' path or SettingForUpdateOK ends each click.
        If g_strErrMessage <> "OK" Then
            Call SettingParams(Me.TimerSearch)
            MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "ATC")
            Exit Sub

        End If

        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.TimerSearch, True)

    End Sub

    Private Sub cmdRestoreAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRestoreAlias.Click
        If Not CommandButtonPreHandle(Me.TimerSearch) Then Exit Sub
        If Not IsInitMode Then Exit Sub
		
		' ReadData overwrites all 16 boxes with the device's names, discarding unsaved edits.
		ReadData(&H447, 16)
        If g_strErrMessage <> "OK" Then
            Call SettingParams(Me.TimerSearch)
            MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "ATC")

        Else
            SettingForUpdateOK(LoadLangString("0512") & Space(6), MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.TimerSearch, True)

        End If

    End Sub

    Private Sub WriteData(ByVal iAddr As Integer, ByVal iCount As Integer)

        Dim i As Integer
        Dim p As Integer
        Dim strPara As String
        Dim strTemp As String
        Dim sTemp As String
        Dim asciinum As Int32
        Dim strAlias As String


        strPara = ""
        strTemp = ""

        For i = 0 To iCount - 1

            strPara = ""
			' Names are padded with spaces and cut to exactly 8 characters, so longer text is
			' truncated without warning. For example, "DI3" is sent as "DI3" followed by five
			' spaces.
			strTemp = VB.Left(txtDIAlias(i).Text & "        ", 8)
			
			For p = 1 To 8


                sTemp = VB.Mid(strTemp, p, 1)
                asciinum = Asc(sTemp)
                ' Each character becomes one 16-bit register, written as four hex digits. For
                ' example, "A" (65) gives Hex "41", then "00041", and the right four digits
                ' are "0041". An 8-character name is therefore a 32-digit parameter string.
                strAlias = VB.Right("000" & Hex(asciinum), 4)
                strPara = strPara & strAlias
            Next p
			
            If _useTcp Then
                ' Blocks are 10 registers apart, but only the first 8 are written. Input 2
                ' starts at &H447 + 20 = &H45B.
                strTemp = Modbus10H_TCP(g_iStation, iAddr + i * 10, 8, strPara)
            Else
                strTemp = Modbus10H_RTU(g_iStation, iAddr + i * 10, 8, strPara)
            End If
        Next i

    End Sub

    Private Sub ReadData(ByVal iAddr As Integer, ByVal iCount As Integer)

        Dim i As Integer
        Dim strPara As String
        Dim strTemp As String
        Dim asciinum As Int32
        Dim strAlias As String
        Dim k As Integer
		
		
        ' Reading is skipped when this key holds that literal, or when g_strErrMessage already
        ' shows an earlier failure. In either case the text boxes keep their current contents.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Then
            Exit Sub
        End If

        ' The log tag is characters 2 to 5 of the group box caption, followed by "ReadData".
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadData"
		
        For i = 0 To iCount - 1

            If _useTcp Then
                ' Ten registers are read per block, but only the first 8 are decoded below.
                strTemp = Modbus03H_TCP(g_iStation, iAddr + i * 10, 10, False)
            Else
                strTemp = Modbus03H_RTU(g_iStation, iAddr + i * 10, 10, False)
            End If
			
            strPara = ""
            strAlias = ""
            For k = 0 To 7

                strPara = Mid(strTemp, k * 4 + 1, 4)

                asciinum = Val("&H" & strPara)

                ' Only space, digits and ASCII letters are kept, matching what the input
                ' filters accept. Any other register value, including zero from a cleared
                ' block, is dropped.
                If asciinum = 32 Then

                    strAlias = strAlias & (Chr(Val("&H" & strPara)))

                ElseIf asciinum >= 48 And asciinum <= 57 Then

                    strAlias = strAlias & (Chr(Val("&H" & strPara)))



                ElseIf asciinum >= 65 And asciinum <= 90 Then

                    strAlias = strAlias & (Chr(Val("&H" & strPara)))

                ElseIf asciinum >= 97 And asciinum <= 122 Then


                    strAlias = strAlias & (Chr(Val("&H" & strPara)))
                Else
                End If
            Next k

            ' Trim removes the padding spaces added by WriteData, so a name written as "DI3"
            ' plus spaces reads back as "DI3".
            txtDIAlias(i).Text = Trim(strAlias)

			
        Next i
		
		
    End Sub

    Private Sub cmdClearAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClearAlias.Click
        Dim i As Integer

        For i = 0 To UBound(txtDIAlias)
            ' This only empties the boxes. The device is unchanged until Update is clicked,
            ' which then writes eight spaces per input.
            txtDIAlias(i).Text = ""
        Next

    End Sub

    Private Sub cmdDefaultAlias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDefaultAlias.Click

        Dim i As Integer

        For i = 0 To UBound(txtDIAlias)
            ' Default names run from "DI0" to "DI15". All of them fit within the 8-character
            ' limit used by WriteData.
            txtDIAlias(i).Text = "DI" & i

        Next

    End Sub

End Class
