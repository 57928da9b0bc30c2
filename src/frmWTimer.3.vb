Imports System.Data.OleDb
Imports System.Math
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Windows.Forms.Form
Imports System.Windows.Forms.Control
Imports System.Management
Partial Public Class frmWTimer
    Inherits System.Windows.Forms.Form

#Region "    LoadFromFileBasic"
    ''' <summary>
    ''' Checks all 67 lines before changing any control, so a bad file returns False and leaves the
    ''' form as it was. arrFileRows is still partly overwritten. arrRow must have at least 68
    ''' elements, and element 0 is never read. A settings line with no space throws at sCol(1)
    ''' instead of returning False.
    ''' </summary>
    Private Function LoadFromFileBasic(ByRef arrRow() As String) As Boolean
        Dim k As Integer
        Dim i As Integer
        Dim j As Integer
        Dim color_back As Color
        Dim Cells(7) As String
        Dim q As DataGridView
        Dim p As DataGridView

        ' The split is on single spaces, so a double space leaves sCol(1) empty and the line fails
        ' the value check.
        arrFileRows(1).sCol = Split(arrRow(1), " ")
        If arrFileRows(1).sCol(0) <> "KeyProtection" Then
            Return False
        End If
        If arrFileRows(1).sCol(1) <> "On" And arrFileRows(1).sCol(1) <> "Off" Then
            Return False
        End If
        arrFileRows(2).sCol = Split(arrRow(2), " ")
        If arrFileRows(2).sCol(0) <> "ManualControl1" Then
            Return False
        End If
        If arrFileRows(2).sCol(1) <> "Auto" And arrFileRows(2).sCol(1) <> "On" And arrFileRows(2).sCol(1) <> "Off" Then
            Return False
        End If
        arrFileRows(3).sCol = Split(arrRow(3), " ")
        If arrFileRows(3).sCol(0) <> "ManualControl2" Then
            Return False
        End If
        If arrFileRows(3).sCol(1) <> "Auto" And arrFileRows(3).sCol(1) <> "On" And arrFileRows(3).sCol(1) <> "Off" Then
            Return False
        End If
        arrFileRows(4).sCol = Split(arrRow(4), " ")
        If arrFileRows(4).sCol(0) <> "HourFormat" Then
            Return False
        End If
        If arrFileRows(4).sCol(1) <> "12" And arrFileRows(4).sCol(1) <> "24" Then
            Return False
        End If
        arrFileRows(5).sCol = Split(arrRow(5), " ")
        If arrFileRows(5).sCol(0) <> "DST" Then
            Return False
        End If
        If arrFileRows(5).sCol(1) <> "On" And arrFileRows(5).sCol(1) <> "Off" Then
            Return False
        End If
        arrFileRows(6).sCol = Split(arrRow(6), " ")
        If arrFileRows(6).sCol(0) <> "Switch" Then
            Return False
        End If
        If arrFileRows(6).sCol(1) <> "1" And arrFileRows(6).sCol(1) <> "2" Then
            Return False
        End If
        If arrRow(7) <> "None" And arrRow(7) <> "Sun" Then
            Return False
        End If
        If arrRow(8) <> "None" And arrRow(8) <> "Mon" Then
            Return False
        End If
        If arrRow(9) <> "None" And arrRow(9) <> "Tue" Then
            Return False
        End If
        If arrRow(10) <> "None" And arrRow(10) <> "Wed" Then
            Return False
        End If
        If arrRow(11) <> "None" And arrRow(11) <> "Thu" Then
            Return False
        End If
        If arrRow(12) <> "None" And arrRow(12) <> "Fri" Then
            Return False
        End If
        If arrRow(13) <> "None" And arrRow(13) <> "Sat" Then
            Return False
        End If
        If arrRow(14) <> "None" And arrRow(14) <> "Sun" Then
            Return False
        End If
        If arrRow(15) <> "None" And arrRow(15) <> "Mon" Then
            Return False
        End If
        If arrRow(16) <> "None" And arrRow(16) <> "Tue" Then
            Return False
        End If
        If arrRow(17) <> "None" And arrRow(17) <> "Wed" Then
            Return False
        End If
        If arrRow(18) <> "None" And arrRow(18) <> "Thu" Then
            Return False
        End If
        If arrRow(19) <> "None" And arrRow(19) <> "Fri" Then
            Return False
        End If
        If arrRow(20) <> "None" And arrRow(20) <> "Sat" Then
            Return False
        End If
        k = 0
        For i = 21 To 40
            arrFileRows(i).sCol = Split(arrRow(i), ",")
            k = k + 1
            If IsNumeric(arrFileRows(i).sCol(0)) = False Then
                Return False
            ElseIf arrFileRows(i).sCol(0) <> k Then
                Return False
            ElseIf UBound(arrFileRows(i).sCol) < 7 Then
                Return False
            ElseIf arrFileRows(i).sCol(1) = "Timer" Then
                If VerifyTime(arrFileRows(i).sCol(2), 23, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(3), 23, 59) = False Then
                    Return False
                End If
            ElseIf arrFileRows(i).sCol(1) = "Cycle" Then
                If VerifyTime(arrFileRows(i).sCol(4), 23, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(5), 23, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(6), 11, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(7), 11, 59) = False Then
                    Return False
                End If
            ElseIf arrFileRows(i).sCol(1) <> "" Then
                Return False
            End If
        Next i
        If arrRow(41) <> "None" And arrRow(41) <> "Sun" Then
            Return False
        End If
        If arrRow(42) <> "None" And arrRow(42) <> "Mon" Then
            Return False
        End If
        If arrRow(43) <> "None" And arrRow(43) <> "Tue" Then
            Return False
        End If
        If arrRow(44) <> "None" And arrRow(44) <> "Wed" Then
            Return False
        End If
        If arrRow(45) <> "None" And arrRow(45) <> "Thu" Then
            Return False
        End If
        If arrRow(46) <> "None" And arrRow(46) <> "Fri" Then
            Return False
        End If
        If arrRow(47) <> "None" And arrRow(47) <> "Sat" Then
            Return False
        End If
        k = 0
        For i = 48 To 67
            arrFileRows(i).sCol = Split(arrRow(i), ",")
            k = k + 1
            If IsNumeric(arrFileRows(i).sCol(0)) = False Then
                Return False
            ElseIf arrFileRows(i).sCol(0) <> k Then
                Return False
            ElseIf UBound(arrFileRows(i).sCol) < 7 Then
                Return False
            ElseIf arrFileRows(i).sCol(1) = "Timer" Then
                If VerifyTime(arrFileRows(i).sCol(2), 23, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(3), 23, 59) = False Then
                    Return False
                End If
            ElseIf arrFileRows(i).sCol(1) = "Cycle" Then
                If VerifyTime(arrFileRows(i).sCol(4), 23, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(5), 23, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(6), 11, 59) = False Then
                    Return False
                End If
                If VerifyTime(arrFileRows(i).sCol(7), 11, 59) = False Then
                    Return False
                End If
            ElseIf arrFileRows(i).sCol(1) <> "" Then
                Return False
            End If
        Next i
        ' From here on the file is known to be valid, so the form is switched to basic mode and
        ' filled.
        SetPositionBasic()
        SetVisivleEasy(True)
        Me.grpDisplayMode.Enabled = False
        Me.grpDST.Enabled = False
        Me.grpSwitch.Enabled = False
        Me.grpHolidays.Enabled = False
        ' The title becomes "Basic Mode - " followed by the file name.
        m_sFormTitle = "Basic Mode" & " - "
        Me.Text = m_sFormTitle & m_sTmrFName
        f_iSelectedIndex1 = 0
        f_iSelectedIndex1 = 0
        Me.GridBasic1.Rows(0).Cells(0).Selected = True
        Me.GridBasic2.Rows(0).Cells(0).Selected = True
        optBasic.Checked = True
        If arrFileRows(1).sCol(1) = "On" Then
            Me.optProtectionOn.Checked = True
        ElseIf arrFileRows(1).sCol(1) = "Off" Then
            Me.optProtectionOff.Checked = True
        End If
        ' The numbering is Auto 0, Off 1, On 2. On is 2, not 1. Validation guarantees one case
        ' matches.
        Select Case arrFileRows(2).sCol(1)
            Case "Auto"
                Me.m_iManualControlBasic1 = 0
            Case "Off"
                Me.m_iManualControlBasic1 = 1
            Case "On"
                Me.m_iManualControlBasic1 = 2
        End Select
        Select Case arrFileRows(3).sCol(1)
            Case "Auto"
                Me.m_iManualControlBasic2 = 0
            Case "Off"
                Me.m_iManualControlBasic2 = 1
            Case "On"
                Me.m_iManualControlBasic2 = 2
        End Select
        ' g_flgRedo is True only for the duration of this call and is cleared right after.
        g_flgRedo = True
        SetCboManualControl(1)
        g_flgRedo = False
        If arrFileRows(4).sCol(1) = "12" Then
            Me.opt12hr.Checked = True
        ElseIf arrFileRows(4).sCol(1) = "24" Then
            Me.opt24hr.Checked = True
        End If
        If arrFileRows(5).sCol(1) = "On" Then
            optDSTOn.Checked = True
        ElseIf arrFileRows(5).sCol(1) = "Off" Then
            optDSTOff.Checked = True
        End If
        If arrFileRows(6).sCol(1) = "1" Then
            Me.optSwitch1.Checked = True
        ElseIf arrFileRows(6).sCol(1) = "2" Then
            Me.optSwitch2.Checked = True
        End If
        ' Each box is set in both branches so days from a previously loaded schedule do not
        ' persist.
        If arrRow(7) = "Sun" Then
            Me.chkSun.Checked = True
        Else
            Me.chkSun.Checked = False
        End If
        If arrRow(8) = "Mon" Then
            Me.chkMon.Checked = True
        Else
            Me.chkMon.Checked = False
        End If
        If arrRow(9) = "Tue" Then
            Me.chkTue.Checked = True
        Else
            Me.chkTue.Checked = False
        End If
        If arrRow(10) = "Wed" Then
            Me.chkWed.Checked = True
        Else
            Me.chkWed.Checked = False
        End If
        If arrRow(11) = "Thu" Then
            Me.chkThu.Checked = True
        Else
            Me.chkThu.Checked = False
        End If
        If arrRow(12) = "Fri" Then
            Me.chkFri.Checked = True
        Else
            Me.chkFri.Checked = False
        End If
        If arrRow(13) = "Sat" Then
            Me.chkSat.Checked = True
        Else
            Me.chkSat.Checked = False
        End If
        If arrRow(14) = "Sun" Then
            Me.chkSun1.Checked = True
        Else
            Me.chkSun1.Checked = False
        End If
        If arrRow(15) = "Mon" Then
            Me.chkMon1.Checked = True
        Else
            Me.chkMon1.Checked = False
        End If
        If arrRow(16) = "Tue" Then
            Me.chkTue1.Checked = True
        Else
            Me.chkTue1.Checked = False
        End If
        If arrRow(17) = "Wed" Then
            Me.chkWed1.Checked = True
        Else
            Me.chkWed1.Checked = False
        End If
        If arrRow(18) = "Thu" Then
            Me.chkThu1.Checked = True
        Else
            Me.chkThu1.Checked = False
        End If
        If arrRow(19) = "Fri" Then
            Me.chkFri1.Checked = True
        Else
            Me.chkFri1.Checked = False
        End If
        If arrRow(20) = "Sat" Then
            Me.chkSat1.Checked = True
        Else
            Me.chkSat1.Checked = False
        End If
        For j = 21 To 40
            Cells(0) = j - 20
            ' Clears the buffer so a blank entry does not inherit the previous entry's fields.
            For i = 1 To 7
                Cells(i) = ""
            Next i
            If arrFileRows(j).sCol(1) = "Timer" Then
                Cells(1) = "Timer"
                Cells(2) = arrFileRows(j).sCol(2)
                Cells(3) = arrFileRows(j).sCol(3)
                Cells(4) = ""
                Cells(5) = ""
                Cells(6) = ""
                Cells(7) = ""
                color_back = txtTimer1.BackColor
            ElseIf arrFileRows(j).sCol(1) = "Cycle" Then
                Cells(1) = "Cycle"
                Cells(2) = ""
                Cells(3) = ""
                Cells(4) = arrFileRows(j).sCol(4)
                Cells(5) = arrFileRows(j).sCol(5)
                Cells(6) = arrFileRows(j).sCol(6)
                Cells(7) = arrFileRows(j).sCol(7)
                color_back = txtCycle1.BackColor
            Else
                color_back = Color.White
            End If
            For i = 0 To 7
                p = Me.GridBasic1
                ' GridBasic1 must already have at least 20 rows and 8 columns. This method never
                ' adds rows.
                p.Rows(j - 21).Cells(i).Style.BackColor = color_back
                p.Rows(j - 21).Cells(i).Value = Cells(i)
            Next i
        Next j
        If arrRow(41) = "Sun" Then
            Me.chkSun2.Checked = True
        Else
            Me.chkSun2.Checked = False
        End If
        If arrRow(42) = "Mon" Then
            Me.chkMon2.Checked = True
        Else
            Me.chkMon2.Checked = False
        End If
        If arrRow(43) = "Tue" Then
            Me.chkTue2.Checked = True
        Else
            Me.chkTue2.Checked = False
        End If
        If arrRow(44) = "Wed" Then
            Me.chkWed2.Checked = True
        Else
            Me.chkWed2.Checked = False
        End If
        If arrRow(45) = "Thu" Then
            Me.chkThu2.Checked = True
        Else
            Me.chkThu2.Checked = False
        End If
        If arrRow(46) = "Fri" Then
            Me.chkFri2.Checked = True
        Else
            Me.chkFri2.Checked = False
        End If
        If arrRow(47) = "Sat" Then
            Me.chkSat2.Checked = True
        Else
            Me.chkSat2.Checked = False
        End If
        For j = 48 To 67
            Cells(0) = j - 47
            For i = 1 To 7
                Cells(i) = ""
            Next i
            If arrFileRows(j).sCol(1) = "Timer" Then
                Cells(1) = "Timer"
                Cells(2) = arrFileRows(j).sCol(2)
                Cells(3) = arrFileRows(j).sCol(3)
                Cells(4) = ""
                Cells(5) = ""
                Cells(6) = ""
                Cells(7) = ""
                ' Channel 2 colours come from txtTimer2 and txtCycle2, which are separate from
                ' channel 1's.
                color_back = txtTimer2.BackColor
            ElseIf arrFileRows(j).sCol(1) = "Cycle" Then
                Cells(1) = "Cycle"
                Cells(2) = ""
                Cells(3) = ""
                Cells(4) = arrFileRows(j).sCol(4)
                Cells(5) = arrFileRows(j).sCol(5)
                Cells(6) = arrFileRows(j).sCol(6)
                Cells(7) = arrFileRows(j).sCol(7)
                color_back = txtCycle2.BackColor
            Else
                color_back = Color.White
            End If
            For i = 0 To 7
                q = Me.GridBasic2
                q.Rows(j - 48).Cells(i).Style.BackColor = color_back
                q.Rows(j - 48).Cells(i).Value = Cells(i)
            Next i
        Next j
        ' Records that the form now holds a basic-mode schedule.
        m_flgOptAdvanced = False
        Return True
    End Function

#End Region

End Class
