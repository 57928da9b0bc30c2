' Loads and saves the form's rule table as a comma-separated .rul text file, and holds two toolbar
' actions that talk to a device. Opening reads the file, trims each line and passes the rows to
' SetLayout, which checks every row with the help of VerifyInput before it copies anything into
' f_structRule. SaveRule writes the same fields back in the same order, so a saved file can be
' opened again. Save and Open share m_flgCancel, so Open can tell when the user backed out of the
' save it started. The file path in f_sRulFName is also shown as the window title.
Option Strict Off
Option Explicit On

Imports System.Threading

Partial Public Class RuleForm
    Inherits System.Windows.Forms.Form

    Private Sub ToolbarOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarOpen.Click
        ' A trailing asterisk in the title marks unsaved changes, so the user is asked to save
        ' before another file replaces the rules.
        If Microsoft.VisualBasic.Right(Me.Text, 1) = "*" Then
            Dim answer As Integer
            ' OkCancel (1) Or AbortRetryIgnore (2) gives 3, which is the Yes/No/Cancel button set,
            ' so the answer is tested against Yes, No and Cancel.
            answer = MsgBox(LoadLangString("9010") + Space(6), MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, "ATC")
            If answer = MsgBoxResult.Yes Then 'User chose Yes
                ToolbarSave_Click(sender, e)
                ' ToolbarSave_Click sets m_flgCancel when its save dialog is cancelled, and the
                ' open is then dropped so unsaved rules are not lost.
                If m_flgCancel = True Then
                    Exit Sub
                End If
            ElseIf answer = MsgBoxResult.No Then 'User chose No
            ElseIf answer = MsgBoxResult.Cancel Then 'User chose Cancel
                Exit Sub
            End If
        End If

        ' The previous path and title are kept so that either failure path below can put them
        ' back.
        Dim sFilePath As String
        sFilePath = f_sRulFName
        Dim sTitle As String = Me.Text

        With Me.OpenFileDialog1
            .Title = LoadLangString("9018")
            .AddExtension = True
            .Filter = "rul Files (*.rul)|*.rul"
            ' When the current name is "NewFile.rul", the dialog starts with no file name instead
            ' of offering that name.
            If f_sRulFName = "NewFile.rul" Then
                .FileName = ""
            Else
                .FileName = f_sRulFName
            End If

            If .ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            f_sRulFName = .FileName
        End With

        Dim arrRow() As String
        Dim data_path As String

        Dim bIsFail As Boolean
        bIsFail = False

        ' The file is read in the system default ANSI encoding, the same one SaveRule writes with,
        ' and is split on CR+LF.
        data_path = My.Computer.FileSystem.ReadAllText(f_sRulFName, System.Text.Encoding.Default)
        arrRow = Split(data_path, vbNewLine)
        ' Rows 0 to f_iRuleMaxIndex must all exist, so UBound must be at least f_iRuleMaxIndex. A
        ' file written by SaveRule ends in a newline, which leaves one extra empty element at the
        ' end that is never read.
        If (UBound(arrRow) < f_iRuleMaxIndex) Then
            f_sRulFName = sFilePath
            MsgBox(LoadLangString("1551") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        Dim i As Integer
        For i = LBound(arrRow) To UBound(arrRow)
            arrRow(i) = Trim(arrRow(i))
        Next

        ' The highlight on the rule selected until now is cleared while m_flgRuleClicking is
        ' False, because the selection moves to rule 0 after the layout is rebuilt.
        m_flgRuleClicking = False
        lblRule(f_iRuleIndex).BorderStyle = System.Windows.Forms.BorderStyle.None
        lblRule(f_iRuleIndex).BackColor = System.Drawing.Color.White

        ' SetLayout checks every row before it writes f_structRule, so a row that fails the checks
        ' leaves the rules that were loaded before unchanged.
        If SetLayout(arrRow) = False Then
            bIsFail = True
        End If

        f_iRuleIndex = 0
        m_flgRuleClicking = True
        ' Rule 0 is selected on success and on failure alike.
        Rule_Click(0)

        ' On failure the earlier path and title come back, so a later Save still writes to the
        ' file that was open before.
        If bIsFail = True Then
            f_sRulFName = sFilePath
            Me.Text = sTitle
            MsgBox(LoadLangString("1551") + Space(6), MsgBoxStyle.Exclamation, "ATC")
        Else
            Me.Text = f_sRulFName
            MsgBox(LoadLangString("0512") + Space(10), MsgBoxStyle.Information, "ATC")
        End If
    End Sub

    ''' <summary>
    ''' Checks the 14 comma-separated fields of each row 0 to f_iRuleMaxIndex, and only if all rows
    ''' pass does it copy them into f_structRule and the used-index flags, returning True. Any
    ''' failed check or runtime error returns False. A valid gate row is "AND,RF Input,0,RF
    ''' Input,1,NOP,-1,Logic Gate Output(0),0,-1,-1,-1,-1,0": the inputs pass VerifyInput, the
    ''' output text matches index 0, that index equals the gate count so far, which is 0, and every
    ''' unused index is -1 with a value of 0.
    ''' </summary>
    Private Function SetLayout(ByRef arrRow() As String) As Boolean
        '==============================
        'File format verify
        '==============================
        Dim j As Integer
        ' Starts at 0, so gate rows must number their outputs 0, 1, 2 and so on in file order,
        ' whatever other rows lie between them.
        Dim iLogicCount As Integer
        Dim sNameBuffer As String = ""
        Dim sInput0 As String = ""
        Dim sInput1 As String = ""
        Dim sInput2 As String = ""
        Dim sOutput As String = ""
        Dim arrBuffer() As String
        ' Rows are staged here so that f_structRule is only written once every row has passed.
        Dim tempStructRule() As structRule
        ReDim tempStructRule(f_iRuleMaxIndex)
        ' One flag per index records which timer, counter, entity or M flag a row has already
        ' taken, so the same index cannot be used twice.
        Dim flgTimerIndex() As Boolean
        Dim flgCounterIndex() As Boolean
        Dim flgEntityIndex() As Boolean
        Dim flgMFlagIndex() As Boolean
        Dim iInput0Index As Integer
        Dim iInput1Index As Integer
        Dim iInput2Index As Integer
        Dim iOutputIndex As Integer
        Dim iTimerIndex As Integer
        Dim iCounterIndex As Integer
        Dim iEntityIndex As Integer
        Dim iMFlagIndex As Integer
        Dim iValue As Integer
        Dim sVerifyOutput As String
        ReDim flgTimerIndex(f_iTimerMaxIndex)
        ReDim flgCounterIndex(f_iCounterMaxIndex)
        ReDim flgEntityIndex(f_iEntityMaxIndex)
        ReDim flgMFlagIndex(f_iMFlagMaxIndex)

        ' Runtime errors also end in the False return. These include a row with fewer than 14
        ' fields, a non-numeric index given to CInt, and a flag-array index out of range such as
        ' -1.
        On Error GoTo ERR_SetLayout

        For j = 0 To 15
            flgCounterIndex(j) = False
            flgTimerIndex(j) = False
        Next
        For j = 0 To 6
            flgEntityIndex(j) = False
        Next
        For j = 0 To f_iMFlagMaxIndex
            flgMFlagIndex(j) = False
        Next

        For j = 0 To f_iRuleMaxIndex
            ' Fields after the fourteenth are ignored. A row with fewer fields fails when the
            ' missing element is read.
            arrBuffer = Split(arrRow(j), ",")
            sNameBuffer = Trim(arrBuffer(0))
            sInput0 = Trim(arrBuffer(1))
            iInput0Index = CInt(Trim(arrBuffer(2)))
            sInput1 = Trim(arrBuffer(3))
            iInput1Index = CInt(Trim(arrBuffer(4)))
            sInput2 = Trim(arrBuffer(5))
            iInput2Index = CInt(Trim(arrBuffer(6)))
            sOutput = Trim(arrBuffer(7))
            iOutputIndex = CInt(Trim(arrBuffer(8)))
            iTimerIndex = CInt(Trim(arrBuffer(9)))
            iCounterIndex = CInt(Trim(arrBuffer(10)))
            iEntityIndex = CInt(Trim(arrBuffer(11)))
            iMFlagIndex = CInt(Trim(arrBuffer(12)))
            iValue = CInt(Trim(arrBuffer(13)))

            ' The names are compared exactly, with case counted. An empty or unknown name reaches
            ' Case Else and fails.
            Select Case sNameBuffer
                Case "NOT", "AND", "NAND", "OR", "NOR", "XOR", "NXOR"
                    ' NOT takes only Input1, so Input0 and Input2 must be "NOP" with index -1. The
                    ' other gates check all three inputs through VerifyInput, and NOP with -1
                    ' passes there.
                    If sNameBuffer = "NOT" Then
                        If sInput0 <> "NOP" Or sInput2 <> "NOP" Then
                            GoTo ERR_SetLayout
                        End If
                        If iInput0Index <> -1 Or iInput2Index <> -1 Then
                            GoTo ERR_SetLayout
                        End If
                    Else
                        If VerifyInput(sInput0, iInput0Index) = False Then
                            GoTo ERR_SetLayout
                        End If
                        If VerifyInput(sInput2, iInput2Index) = False Then
                            GoTo ERR_SetLayout
                        End If
                    End If
                    If VerifyInput(sInput1, iInput1Index) = False Then
                        GoTo ERR_SetLayout
                    End If
                    ' The output text must repeat the row's own index, for example "Logic Gate
                    ' Output(2)" with iOutputIndex 2.
                    sVerifyOutput = "Logic Gate Output(" & CStr(iOutputIndex) & ")"
                    If sOutput <> sVerifyOutput Then ' Check Output
                        GoTo ERR_SetLayout
                    End If
                    ' Gate outputs must be numbered in order. If the third gate row gives index 3
                    ' instead of 2, the file is rejected.
                    If iOutputIndex <> iLogicCount Then
                        GoTo ERR_SetLayout
                    End If
                    ' A gate row uses none of the timer, counter, entity or M flag fields, so each
                    ' must be -1 and the value must be 0.
                    If iTimerIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If iCounterIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If iEntityIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If iMFlagIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If iValue <> 0 Then
                        GoTo ERR_SetLayout
                    End If
                    iLogicCount = iLogicCount + 1
                ' A counter uses Input0 and Input2 and requires Input1 to be "NOP" with -1. Its
                ' output text comes from the counter index, so index 3 must read "Counter(3)".
                Case "Counter"
                    If VerifyInput(sInput0, iInput0Index) = False Then
                        GoTo ERR_SetLayout
                    End If
                    If sInput1 <> "NOP" Or iInput1Index <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If VerifyInput(sInput2, iInput2Index) = False Then
                        GoTo ERR_SetLayout
                    End If
                    sVerifyOutput = "Counter(" & CStr(iCounterIndex) & ")"
                    If sOutput <> sVerifyOutput Then ' Check Output
                        GoTo ERR_SetLayout
                    End If
                    If iTimerIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    ' A second row for the same counter fails here. A counter index outside the
                    ' flag array raises an error, which also ends in False.
                    If flgCounterIndex(iCounterIndex) = True Then 'duplicated counter
                        GoTo ERR_SetLayout
                    End If
                    If iEntityIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If iMFlagIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    ' The preset value must lie from 0 to 65535 inclusive.
                    If (iValue < 0 Or iValue > 65535) Then
                        GoTo ERR_SetLayout
                    End If
                    flgCounterIndex(iCounterIndex) = True
                ' Checked like Counter, except that the timer index must be set and the counter
                ' index must be -1.
                Case "Timer"
                    If VerifyInput(sInput0, iInput0Index) = False Then
                        GoTo ERR_SetLayout
                    End If
                    If sInput1 <> "NOP" Or iInput1Index <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If VerifyInput(sInput2, iInput2Index) = False Then
                        GoTo ERR_SetLayout
                    End If
                    sVerifyOutput = "Timer(" & CStr(iTimerIndex) & ")"
                    If sOutput <> sVerifyOutput Then ' Check Output
                        GoTo ERR_SetLayout
                    End If
                    If flgTimerIndex(iTimerIndex) = True Then 'duplicated timer
                        GoTo ERR_SetLayout
                    End If
                    If iCounterIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If iEntityIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If iMFlagIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If (iValue < 0 Or iValue > 65535) Then
                        GoTo ERR_SetLayout
                    End If
                    flgTimerIndex(iTimerIndex) = True
                ' Entity Output and M Flag take only Input1 and give their output text from their
                ' own index, for example "Entity Output(4)". Each index may be used by one row
                ' only.
                Case "Entity Output"
                    If sInput0 <> "NOP" Or iInput0Index <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If VerifyInput(sInput1, iInput1Index) = False Then
                        GoTo ERR_SetLayout
                    End If
                    If sInput2 <> "NOP" Or iInput2Index <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    sVerifyOutput = "Entity Output(" & CStr(iEntityIndex) & ")"
                    If sOutput <> sVerifyOutput Then ' Check Output
                        GoTo ERR_SetLayout
                    End If
                    If iTimerIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If iCounterIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If flgEntityIndex(iEntityIndex) = True Then
                        GoTo ERR_SetLayout
                    End If
                    If iMFlagIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If (iValue < 0 Or iValue > 65535) Then
                        GoTo ERR_SetLayout
                    End If
                    flgEntityIndex(iEntityIndex) = True
                Case "M Flag"
                    If sInput0 <> "NOP" Or iInput0Index <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If VerifyInput(sInput1, iInput1Index) = False Then
                        GoTo ERR_SetLayout
                    End If
                    If sInput2 <> "NOP" Or iInput2Index <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    sVerifyOutput = "M Flag(" & CStr(iMFlagIndex) & ")"
                    If sOutput <> sVerifyOutput Then ' Check Output
                        GoTo ERR_SetLayout
                    End If
                    If iTimerIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If iCounterIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If iEntityIndex <> -1 Then
                        GoTo ERR_SetLayout
                    End If
                    If flgMFlagIndex(iMFlagIndex) = True Then
                        GoTo ERR_SetLayout
                    End If
                    If (iValue < 0 Or iValue > 65535) Then
                        GoTo ERR_SetLayout
                    End If
                    flgMFlagIndex(iMFlagIndex) = True
                ' Any other element name makes the whole file fail.
                Case Else
                    GoTo ERR_SetLayout
            End Select
            '==============================
            ' Copy Rule.rul information
            '==============================
            tempStructRule(j).sLogicGate = sNameBuffer
            tempStructRule(j).sInput0 = sInput0
            tempStructRule(j).iIndex0 = iInput0Index
            tempStructRule(j).sInput1 = sInput1
            tempStructRule(j).iIndex1 = iInput1Index
            tempStructRule(j).sInput2 = sInput2
            tempStructRule(j).iIndex2 = iInput2Index
            tempStructRule(j).sOutput = sOutput
            tempStructRule(j).iLogicIndex = iOutputIndex
            tempStructRule(j).iTimerIndex = iTimerIndex
            tempStructRule(j).iCounterIndex = iCounterIndex
            tempStructRule(j).iEntityIndex = iEntityIndex
            tempStructRule(j).iMFlagIndex = iMFlagIndex
            tempStructRule(j).iValue = iValue
        Next j

        '==============================
        ' Copy from tempStructRule array
        '==============================
        For j = 0 To f_iRuleMaxIndex
            f_structRule(j).sLogicGate = tempStructRule(j).sLogicGate
            f_structRule(j).sInput0 = tempStructRule(j).sInput0
            f_structRule(j).iIndex0 = tempStructRule(j).iIndex0
            f_structRule(j).sInput1 = tempStructRule(j).sInput1
            f_structRule(j).iIndex1 = tempStructRule(j).iIndex1
            f_structRule(j).sInput2 = tempStructRule(j).sInput2
            f_structRule(j).iIndex2 = tempStructRule(j).iIndex2
            f_structRule(j).sOutput = tempStructRule(j).sOutput
            f_structRule(j).iLogicIndex = tempStructRule(j).iLogicIndex
            f_structRule(j).iTimerIndex = tempStructRule(j).iTimerIndex
            f_structRule(j).iCounterIndex = tempStructRule(j).iCounterIndex
            f_structRule(j).iEntityIndex = tempStructRule(j).iEntityIndex
            f_structRule(j).iMFlagIndex = tempStructRule(j).iMFlagIndex
            f_structRule(j).iValue = tempStructRule(j).iValue

            ' SetPictureBox is called with each rule index once that row has been copied into
            ' f_structRule.
            SetPictureBox(j)
        Next

        '==========================================
        ' Copy Timer/Counter/Entity from file
        '==========================================
        For j = 0 To 15
            f_arrTimerIndex(j) = flgTimerIndex(j)
            f_arrCounterIndex(j) = flgCounterIndex(j)
            If j <= 6 Then
                f_arrEntityIndex(j) = flgEntityIndex(j)
            End If
        Next
        SetLayout = True
        Exit Function
ERR_SetLayout:
        SetLayout = False
        Exit Function
    End Function

    ''' <summary>
    ''' Returns True when the pair is a known source type with an index in its range. "NOP" needs
    ''' -1, "RF Input" 0 to 15, "Logic Gate Output" 0 to 255, and Counter, Timer, Digital Output and
    ''' M Flag range from 0 up to their form maximums. For example ("RF Input", 16) fails and
    ''' ("Timer", 0) passes. Only the range is checked, not whether the element with that index
    ''' exists.
    ''' </summary>
    Private Function VerifyInput(ByVal sInput As String, ByVal iIndex As Integer) As Boolean
        Select Case sInput
            Case "NOP"
                If iIndex <> -1 Then
                    GoTo ERR_VerifyInput
                End If
            Case "RF Input"
                If iIndex < 0 Or iIndex > 15 Then
                    GoTo ERR_VerifyInput
                End If
            Case "Digital Output"
                If iIndex < 0 Or iIndex > f_iEntityMaxIndex Then
                    GoTo ERR_VerifyInput
                End If
            Case "Logic Gate Output"
                If iIndex < 0 Or iIndex > 255 Then
                    GoTo ERR_VerifyInput
                End If
            Case "Counter"
                If iIndex < 0 Or iIndex > f_iCounterMaxIndex Then
                    GoTo ERR_VerifyInput
                End If
            Case "Timer"
                If iIndex < 0 Or iIndex > f_iTimerMaxIndex Then
                    GoTo ERR_VerifyInput
                End If
            Case "M Flag"
                If iIndex < 0 Or iIndex > f_iMFlagMaxIndex Then
                    GoTo ERR_VerifyInput
                End If
            Case Else
                GoTo ERR_VerifyInput
        End Select

        VerifyInput = True
        Exit Function
ERR_VerifyInput:
        VerifyInput = False
        Exit Function
    End Function

    ''' <summary>
    ''' m_flgCancel is cleared first so that ToolbarOpen_Click reads only the result of this call.
    ''' </summary>
    Private Sub ToolbarSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarSave.Click
        m_flgCancel = False
        ' A file that has never been saved is named through the dialog first. If that dialog is
        ' cancelled, nothing is written and m_flgCancel is left True.
        If f_sRulFName = m_sNewFile Then
            With Me.SaveFileDialog1
                .Title = LoadLangString("9019")
                .AddExtension = True
                .Filter = "rul Files (*.rul)|*.rul"
                .FileName = "NewFile.rul"
                .CreatePrompt = False
                .OverwritePrompt = True

                If .ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    m_flgCancel = True
                    Exit Sub
                Else
                    m_flgCancel = False
                End If
                f_sRulFName = .FileName
            End With
        End If

        SaveRule()
        ' The title is set to the bare path, which drops any trailing asterisk that marked unsaved
        ' changes.
        Me.Text = f_sRulFName
        MsgBox(LoadLangString("0512") + Space(10), MsgBoxStyle.Information, "ATC")
    End Sub

    ''' <summary>
    ''' Always asks for a path, starting from the current name. A cancel changes nothing and leaves
    ''' m_flgCancel alone.
    ''' </summary>
    Private Sub ToolbarSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarSaveAs.Click
        'save rul file

        With Me.SaveFileDialog1
            .Title = LoadLangString("9020")
            .AddExtension = True
            .Filter = "rul Files (*.rul)|*.rul"
            .FileName = f_sRulFName
            .CreatePrompt = False
            .OverwritePrompt = True

            If .ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            f_sRulFName = .FileName
        End With

        SaveRule()
        Me.Text = f_sRulFName

        MsgBox(LoadLangString("0512") + Space(10), MsgBoxStyle.Information, "ATC")
    End Sub

    ''' <summary>
    ''' Writes one line per rule 0 to f_iRuleMaxIndex with the 14 fields in the order SetLayout
    ''' reads them, each line ending in CR+LF. The gate row shown for SetLayout is written back
    ''' exactly as shown.
    ''' </summary>
    Private Sub SaveRule()
        Dim i As Integer
        Dim sSaveData As String
        Dim sNewLine As String
        sSaveData = ""

        For i = 0 To f_iRuleMaxIndex
            sNewLine = ""
            sNewLine = sNewLine & f_structRule(i).sLogicGate & ","
            sNewLine = sNewLine & f_structRule(i).sInput0 & ","
            sNewLine = sNewLine & CStr(f_structRule(i).iIndex0) & ","
            sNewLine = sNewLine & f_structRule(i).sInput1 & ","
            sNewLine = sNewLine & CStr(f_structRule(i).iIndex1) & ","
            sNewLine = sNewLine & f_structRule(i).sInput2 & ","
            sNewLine = sNewLine & CStr(f_structRule(i).iIndex2) & ","
            sNewLine = sNewLine & f_structRule(i).sOutput & ","
            sNewLine = sNewLine & CStr(f_structRule(i).iLogicIndex) & ","
            sNewLine = sNewLine & CStr(f_structRule(i).iTimerIndex) & ","
            sNewLine = sNewLine & CStr(f_structRule(i).iCounterIndex) & ","
            sNewLine = sNewLine & CStr(f_structRule(i).iEntityIndex) & ","
            sNewLine = sNewLine & CStr(f_structRule(i).iMFlagIndex) & ","
            sNewLine = sNewLine & CStr(f_structRule(i).iValue)
            sSaveData = sSaveData & (sNewLine & vbNewLine)
        Next i

        ' Append is False, so the file is overwritten, in the same default encoding that
        ' ToolbarOpen_Click reads with.
        My.Computer.FileSystem.WriteAllText(f_sRulFName, sSaveData, False, System.Text.Encoding.Default)
    End Sub

    Private Sub ToolbarSwitchControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarSwitchControl.Click
        ' ShowDialog blocks until the dialog closes, so the wait cursor stays on for as long as it
        ' is open.
        Me.Cursor = Cursors.WaitCursor
        frmRFSwitchControl.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads one register at address 0 with a Modbus function 03 request, sent by RTU or ASCII
    ''' framing depending on f_sProtocol. It returns True only when characters 3 to 4 of the reply
    ''' are "00".
    ''' </summary>
    Private Function CheckRunningOK() As Boolean
        Dim sModbusReturn As String = ""
        Me.Cursor = Cursors.WaitCursor
        ' Thread.Sleep takes milliseconds, so the pause before and after the request is whatever
        ' Delay returns for the current baud rate.
        Call Thread.Sleep(Delay(f_iBaudRate))
        If f_sProtocol = "RTU" Then
            sModbusReturn = Modbus03H_RTU(f_iStation, 0, 1, False)
        ElseIf f_sProtocol = "ASCII" Then
            sModbusReturn = Modbus03H_ASCII(f_iStation, 0, 1, False)
        End If
        ' The request counts as failed unless the error text is "OK" and a reply came back. A
        ' protocol other than RTU or ASCII leaves the reply empty and so fails here too.
        If g_strErrMessage = "OK" And sModbusReturn <> "" Then
            Call Thread.Sleep(Delay(f_iBaudRate))
        Else
            MsgBox(LoadLangString("9035") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            Return False
        End If
        ' Mid is 1-based, so this reads the third and fourth characters of the reply. "01" shows
        ' two messages and returns False, and any other value returns the default False with no
        ' message.
        If Mid(sModbusReturn, 3, 2) = "00" Then
            CheckRunningOK = True
        ElseIf Mid(sModbusReturn, 3, 2) = "01" Then
            MsgBox(LoadLangString("1540") + Space(6) & vbNewLine & LoadLangString("1541") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            Me.Cursor = Cursors.Default
            CheckRunningOK = False
        End If
    End Function

End Class
