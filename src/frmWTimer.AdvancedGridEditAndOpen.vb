Imports Microsoft.VisualBasic
Imports System.Object
Imports System.IO.StreamReader
Imports System.IO.StreamWriter
Imports System.IO.File
Imports System.Text
Imports System.Threading

Partial Public Class frmWTimer
    Inherits System.Windows.Forms.Form

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents opt24hr As System.Windows.Forms.RadioButton

    'setting adv timer
    Public f_sTailOn As String     'turn on time
    Public f_sTailOff As String  'turn off time
    Public f_chkSunOn, f_chkMonOn, f_chkTueOn, f_chkWedOn, f_chkThuOn, f_chkFriOn, f_chkSatOn As Boolean    'Turn On
    Public f_chkSunOff, f_chkMonOff, f_chkTueOff, f_chkWedOff, f_chkThuOff, f_chkFriOff, f_chkSatOff As Boolean    'Turn Off
    Public f_flgExitSub As Boolean          'exit sub adv timer setting

    Private m_flgCancel As Boolean          'cancel saving process
    Dim arrFileRows() As FileRows           'array to hold file rows (temporary)

    Private Sub GridAdvTimerCellDoubleClick(ByRef GridPass As DataGridView, ByVal iSelectedIndex As Integer, ByRef txtTimer As TextBox, ByRef txtCycle As TextBox)
        ' Sized to two entries so that indexes 0 and 1 exist even when neither time format option
        ' is checked. In that case the hour and minute fields become Nothing.
        Dim sTime() As String = New String(1) {}        'time to be extracted
        Dim sTimeHold As String                         'sign hold time

        'show the form
        If GridPass.Rows(iSelectedIndex).Cells(1).Value <> "" Then
            sTimeHold = GridPass.Rows(iSelectedIndex).Cells(1).Value
            If opt12hr.Checked = True Then
                ' In 12-hour mode the cell holds hour and minute in characters 1-5, a space, then
                ' a two-character suffix in characters 7-8. For example "07:30 PM" gives the
                ' suffix "PM" and the time "07:30".
                f_sTailOn = Mid(sTimeHold, 7, 2)  'turn on
                sTimeHold = Mid(sTimeHold, 1, 5)
                sTime = Split(sTimeHold, ":")
            ElseIf opt24hr.Checked = True Then
                sTime = Split(sTimeHold, ":")
            End If
            f_sHourOn = sTime(0)
            f_sMinOn = sTime(1)

            sTimeHold = GridPass.Rows(iSelectedIndex).Cells(9).Value
            If opt12hr.Checked = True Then
                f_sTailOff = Mid(sTimeHold, 7, 2)  'turn off
                sTimeHold = Mid(sTimeHold, 1, 5)
                sTime = Split(sTimeHold, ":")
            ElseIf opt24hr.Checked = True Then
                sTime = Split(sTimeHold, ":")
            End If
            f_sHourOff = sTime(0)
            f_sMinOff = sTime(1)
            ' Column layout: cell 1 is the on time and cells 2-8 are the on days, Sunday to
            ' Saturday. Cell 9 is the off time and cells 10-16 are the off days in the same order.
            f_chkSunOn = GridPass.Rows(iSelectedIndex).Cells(2).Value
            f_chkMonOn = GridPass.Rows(iSelectedIndex).Cells(3).Value
            f_chkTueOn = GridPass.Rows(iSelectedIndex).Cells(4).Value
            f_chkWedOn = GridPass.Rows(iSelectedIndex).Cells(5).Value
            f_chkThuOn = GridPass.Rows(iSelectedIndex).Cells(6).Value
            f_chkFriOn = GridPass.Rows(iSelectedIndex).Cells(7).Value
            f_chkSatOn = GridPass.Rows(iSelectedIndex).Cells(8).Value
            f_chkSunOff = GridPass.Rows(iSelectedIndex).Cells(10).Value
            f_chkMonOff = GridPass.Rows(iSelectedIndex).Cells(11).Value
            f_chkTueOff = GridPass.Rows(iSelectedIndex).Cells(12).Value
            f_chkWedOff = GridPass.Rows(iSelectedIndex).Cells(13).Value
            f_chkThuOff = GridPass.Rows(iSelectedIndex).Cells(14).Value
            f_chkFriOff = GridPass.Rows(iSelectedIndex).Cells(15).Value
            f_chkSatOff = GridPass.Rows(iSelectedIndex).Cells(16).Value
        Else
            ' An empty row opens with blank times and all seven days selected for both turning on
            ' and turning off.
            f_sHourOn = ""
            f_sMinOn = ""
            f_sHourOff = ""
            f_sMinOff = ""
            f_chkSunOn = True
            f_chkMonOn = True
            f_chkTueOn = True
            f_chkWedOn = True
            f_chkThuOn = True
            f_chkFriOn = True
            f_chkSatOn = True
            f_chkSunOff = True
            f_chkMonOff = True
            f_chkTueOff = True
            f_chkWedOff = True
            f_chkThuOff = True
            f_chkFriOff = True
            f_chkSatOff = True
        End If

        ' The dialog is modal and exchanges data through the public f_ fields and f_flgCancel, so
        ' those fields must be filled before this call.
        frmSettingAdvTimer.ShowDialog()

        f_flgExitSub = True             'flag to know exit sub

        If f_flgCancel = True Then    'Cancel or close the transaction then exit sub
            Exit Sub
        Else
            SetAdvTimerGrid(GridPass, iSelectedIndex, txtTimer, txtCycle)
            ' A trailing "*" in the title marks unsaved changes; ToolbarOpen_Click checks for it.
            Me.Text = m_sFormTitle & m_sTmrFName & "*"
        End If

    End Sub

    ''' <summary>
    ''' Pulse variant: only the on time and the on days in cells 1-8 are read and prefilled.
    ''' </summary>
    Private Sub GridAdvPulseCellDoubleClick(ByRef GridPass As DataGridView, ByVal iSelectedIndex As Integer, ByRef txtTimer As TextBox)
        Dim sTime() As String = New String(1) {}        'time to be extracted
        Dim sTimeHold As String                         'sign hold time

        'show the form
        If GridPass.Rows(iSelectedIndex).Cells(1).Value <> "" Then
            sTimeHold = GridPass.Rows(iSelectedIndex).Cells(1).Value
            If opt12hr.Checked = True Then
                f_sTailOn = Mid(sTimeHold, 7, 2)  'turn on
                sTimeHold = Mid(sTimeHold, 1, 5)
                sTime = Split(sTimeHold, ":")
            ElseIf opt24hr.Checked = True Then
                sTime = Split(sTimeHold, ":")
            End If
            f_sHourOn = sTime(0)
            f_sMinOn = sTime(1)
            f_chkSunOn = GridPass.Rows(iSelectedIndex).Cells(2).Value
            f_chkMonOn = GridPass.Rows(iSelectedIndex).Cells(3).Value
            f_chkTueOn = GridPass.Rows(iSelectedIndex).Cells(4).Value
            f_chkWedOn = GridPass.Rows(iSelectedIndex).Cells(5).Value
            f_chkThuOn = GridPass.Rows(iSelectedIndex).Cells(6).Value
            f_chkFriOn = GridPass.Rows(iSelectedIndex).Cells(7).Value
            f_chkSatOn = GridPass.Rows(iSelectedIndex).Cells(8).Value
        Else
            f_sHourOn = ""
            f_sMinOn = ""
            f_chkSunOn = True
            f_chkMonOn = True
            f_chkTueOn = True
            f_chkWedOn = True
            f_chkThuOn = True
            f_chkFriOn = True
            f_chkSatOn = True
        End If

        frmSettingAdvPulse.ShowDialog()

        f_flgExitSub = True             'flag to know exit sub

        If f_flgCancel = True Then    'Cancel or close the transaction then exit sub
            Exit Sub
        Else
            SetAdvPulseGrid(GridPass, iSelectedIndex, txtTimer)
            Me.Text = m_sFormTitle & m_sTmrFName & "*"
        End If

    End Sub

    Private Sub ToolbarOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarOpen.Click

        Dim iMsgValue As Integer        'message box value
        Dim sFile As String             'hold the file to be open
        Dim sFileHold As String         'hold the file to be open
        Dim arrFileLines() As String    'array to hold each line
        Dim sArrHold() As String        'array temporary hold
        Dim flgError As Boolean         'check error
        Dim iBuffer As Integer          'buffer
        Dim iChkType As Integer         'check the template type

        'message
        If Microsoft.VisualBasic.Right(Me.Text, 1) = "*" Then
            iMsgValue = MsgBox((LoadLangString("9010") & Space(6)), MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, "ATC")
            If iMsgValue = vbYes Then   'save
                ToolbarSave_Click(sender, e)
                If m_flgCancel = True Then
                    Exit Sub
                End If
            ElseIf iMsgValue = vbNo Then    'do not save then continue
            ElseIf iMsgValue = vbCancel Then    'cancel the entire process
                Exit Sub
            End If
        End If

        ' The current name is kept so it can be restored if the chosen file fails to load.
        sFileHold = m_sTmrFName         'hold the file to be open
        With OpenFileDialog1
            .Title = LoadLangString("9018")
            .AddExtension = True
            .Filter = "tmr Files (*.tmr)|*.tmr"
            ' "NewFile.tab" is the name of an unsaved document, so it is not offered as the file
            ' to open.
            If m_sTmrFName = "NewFile.tab" Then    'To blank the default value
                .FileName = ""
            Else
                .FileName = m_sTmrFName
            End If
            If .ShowDialog = Windows.Forms.DialogResult.Cancel Then 'check user choice form cancel
                Exit Sub
            End If
            m_sTmrFName = .FileName
        End With

        flgError = False
        ' Encoding.Default is the system ANSI code page.
        sFile = My.Computer.FileSystem.ReadAllText(m_sTmrFName, System.Text.Encoding.Default)   'read the text file
        ' Lines are split on CR LF only, so a file with bare LF line endings stays one line and
        ' fails the length check.
        arrFileLines = Split(sFile, vbCrLf)

        'Invalid file / corrupted template ?
        If UBound(arrFileLines) < 50 Then
            m_sTmrFName = sFileHold   'to restore back the previous value
            MsgBox("The file is corrupted.", MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        'Trim each line in the file
        For iBuffer = LBound(arrFileLines) To UBound(arrFileLines)
            arrFileLines(iBuffer) = Trim(arrFileLines(iBuffer))
        Next

        ' The first line must read "Type Basic" or "Type Advanced". A line with no space gives
        ' UBound 0 and is treated as an error, which also keeps sArrHold(1) from being read out of
        ' range.
        sArrHold = Split(arrFileLines(0), " ")
        If UBound(sArrHold) = 0 Then
            flgError = True
        Else
            If sArrHold(0) = "Type" AndAlso sArrHold(1) = "Basic" Then
                iChkType = 1
            Else
                iChkType = 0
            End If
            If iChkType = 1 Then 'Basic
                ' ReDim without Preserve discards any rows loaded earlier. The array gets 68
                ' entries, indexed 0 to 67.
                ReDim arrFileRows(67)   'the total allowed rows, 68 rows for basic exc header 2 rows
                If LoadFromFileBasic(arrFileLines) = False Then
                    flgError = True
                End If
            ElseIf sArrHold(0) = "Type" AndAlso sArrHold(1) = "Advanced" Then
                ' The array gets 56 entries, indexed 0 to 55.
                ReDim arrFileRows(55)   'the total allowed rows, 56 rows for advanced exc header 2 rows
                If LoadFromFileAdvanced(arrFileLines) = False Then
                    flgError = True
                End If
            Else
                flgError = True
            End If
        End If

        If flgError = True Then
            m_sTmrFName = sFileHold   'to restore back the previous value
            MsgBox("The file is corrupted.", MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        Else
            Me.Text = m_sFormTitle & m_sTmrFName    'main tittle
            MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")    'Open the file
            Exit Sub
        End If

    End Sub

End Class
