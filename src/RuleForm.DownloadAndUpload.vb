' Moves the rule program between this form's rule table and the device over Modbus-style requests,
' sent as RTU or ASCII according to f_sProtocol. Download clears the program section and the
' counter and timer preset registers. It then encodes each rule as hex opcode and operand words,
' writing counter and timer presets as it meets them, pads the result to 2048 hex characters and
' sends it as 32 numbered blocks. Upload reads the blocks back until an "FFFF" word and decodes
' the words into comma-separated rule records. It fetches counter and timer values through
' UploadValue and hands the records to SetLayout. Both paths share m_sData and m_sRet for request
' and reply, and keep the toolbar disabled while a transfer runs.
Imports Microsoft.Office.Interop
Imports System.Management
Imports System.Threading

Partial Public Class RuleForm
    Inherits System.Windows.Forms.Form


    'The definition of rule


    Private Sub ToolbarDownload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarDownload.Click
        Dim i As Integer
        Dim iIndex As Integer
        Dim strAdd As String
        Dim strCode As String
        Dim strInstr As String
        Dim strCommand As String
        Dim strValue As String
        Dim dblTmp As Double
        ' Holds the 32 blocks of 64 hex characters that the padded program is cut into.
        Dim strData() As String
        Dim iBlock As Integer
        Dim strBlock As String
        Dim iCount As Integer

        ' Returns before any UI state is changed, so nothing needs restoring here.
        if (CheckRunningOK() = False) Then
            Exit Sub
        End If

        strInstr = ""
        strValue = ""
        ReDim strData(31)
        strBlock = ""

        ' The maximum of 35 covers the 32 blocks plus the starting value of 1. DownloadValue
        ' raises the maximum by one for each preset it writes.
        ToolStrip1.Enabled = False
        ProgressBar1.Maximum = 35
        ProgressBar1.Visible = True
        ProgressBar1.Value = 1

        ToolStrip1.Refresh()
        StatusStrip1.Refresh()

        ' Clear-section request: station prefix, function code 0x50 rendered as "50", then "0001".
        ' Success is judged by the reply being identical to the request.
        m_sData = m_sStation & Hex(&H50) & "0001"

        If f_sProtocol = "RTU" Then
            m_sRet = ModbusSelf_RTU("ClearSection", m_sData)
        ElseIf f_sProtocol = "ASCII" Then
            m_sRet = ModbusSelf_ASCII("ClearSection", m_sData)
        End If

        Thread.Sleep(100)

        If Not (m_sData = m_sRet) Then
            ToolStrip1.Enabled = True
            Me.Cursor = Cursors.Default
            ProgressBar1.Visible = False
            MsgBox(LoadLangString("1552") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        ' ClearValue stops at its first failed write and leaves g_strErrMessage set, so the check
        ' below catches a partial clear.
        ClearValue()

        If (g_strErrMessage <> "OK") Then
            ToolStrip1.Enabled = True
            Me.Cursor = Cursors.Default
            ProgressBar1.Visible = False
            MsgBox(LoadLangString("1552") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If

        ' Each rule adds one record to strInstr: 8 hex characters for NOT, Entity Output and M
        ' Flag, 12 for Counter and Timer, and 16 for the other gates.
        For i = 0 To f_iRuleMaxIndex
            strAdd = ""
            strCode = ""

            strCommand = f_structRule(i).sLogicGate
            Select Case strCommand
                Case "NOT"
                    ' NOT encodes only the middle input, sInput1.
                    strAdd = "8080"
                    strCode = EncodeInput(f_structRule(i).sInput1, f_structRule(i).iIndex1)
                ' Three-input gates write the opcode and then inputs 0, 1 and 2. For example, AND
                ' over RF Input 1, Timer 2 and NOP gives "8081A001A4020000".
                Case "AND"
                    strAdd = "8081"
                    strCode = EncodeInput(f_structRule(i).sInput0, f_structRule(i).iIndex0)
                    strCode = strCode & EncodeInput(f_structRule(i).sInput1, f_structRule(i).iIndex1)
                    strCode = strCode & EncodeInput(f_structRule(i).sInput2, f_structRule(i).iIndex2)
                Case "NAND"
                    strAdd = "8082"
                    strCode = EncodeInput(f_structRule(i).sInput0, f_structRule(i).iIndex0)
                    strCode = strCode & EncodeInput(f_structRule(i).sInput1, f_structRule(i).iIndex1)
                    strCode = strCode & EncodeInput(f_structRule(i).sInput2, f_structRule(i).iIndex2)
                Case "OR"
                    strAdd = "8083"
                    strCode = EncodeInput(f_structRule(i).sInput0, f_structRule(i).iIndex0)
                    strCode = strCode & EncodeInput(f_structRule(i).sInput1, f_structRule(i).iIndex1)
                    strCode = strCode & EncodeInput(f_structRule(i).sInput2, f_structRule(i).iIndex2)
                Case "NOR"
                    strAdd = "8084"
                    strCode = EncodeInput(f_structRule(i).sInput0, f_structRule(i).iIndex0)
                    strCode = strCode & EncodeInput(f_structRule(i).sInput1, f_structRule(i).iIndex1)
                    strCode = strCode & EncodeInput(f_structRule(i).sInput2, f_structRule(i).iIndex2)
                Case "XOR"
                    strAdd = "8085"
                    strCode = EncodeInput(f_structRule(i).sInput0, f_structRule(i).iIndex0)
                    strCode = strCode & EncodeInput(f_structRule(i).sInput1, f_structRule(i).iIndex1)
                    strCode = strCode & EncodeInput(f_structRule(i).sInput2, f_structRule(i).iIndex2)
                Case "NXOR"
                    strAdd = "8086"
                    strCode = EncodeInput(f_structRule(i).sInput0, f_structRule(i).iIndex0)
                    strCode = strCode & EncodeInput(f_structRule(i).sInput1, f_structRule(i).iIndex1)
                    strCode = strCode & EncodeInput(f_structRule(i).sInput2, f_structRule(i).iIndex2)

                ' The counter number becomes the low byte of the opcode, so counter 10 gives
                ' "900A". Only inputs 0 and 2 are encoded. The preset is written to the device at
                ' once, before any program block is sent. On failure, DownloadValue has already
                ' restored the UI, so this only exits.
                Case "Counter"
                    strAdd = "90" & Strings.Right("0" & Hex(f_structRule(i).iCounterIndex), 2)
                    strCode = EncodeInput(f_structRule(i).sInput0, f_structRule(i).iIndex0)
                    strCode = strCode & EncodeInput(f_structRule(i).sInput2, f_structRule(i).iIndex2)
                    If (DownloadValue("Counter", f_structRule(i).iCounterIndex, f_structRule(i).iValue) = False) Then
                        Exit Sub
                    End If

                ' Same layout as Counter, with opcode byte "91" and the timer number.
                Case "Timer"
                    strAdd = "91" & Strings.Right("0" & Hex(f_structRule(i).iTimerIndex), 2)
                    strCode = EncodeInput(f_structRule(i).sInput0, f_structRule(i).iIndex0)
                    strCode = strCode & EncodeInput(f_structRule(i).sInput2, f_structRule(i).iIndex2)
                    If (DownloadValue("Timer", f_structRule(i).iTimerIndex, f_structRule(i).iValue) = False) Then
                        Exit Sub
                    End If

                ' Opcode "92" followed by the output number, with the single middle input.
                Case "Entity Output"
                    strAdd = "92" & Strings.Right("0" & Hex(f_structRule(i).iEntityIndex), 2)
                    strCode = EncodeInput(f_structRule(i).sInput1, f_structRule(i).iIndex1)

                ' Opcode "93" followed by the flag number, with the single middle input.
                Case "M Flag"
                    strAdd = "93" & Strings.Right("0" & Hex(f_structRule(i).iMFlagIndex), 2)
                    strCode = EncodeInput(f_structRule(i).sInput1, f_structRule(i).iIndex1)

            End Select

            ' A gate name matching no case leaves both parts empty, so that rule adds nothing to
            ' the stream.
            strInstr = strInstr & strAdd & strCode

        Next

        ' Pads with "0000" words up to 2048 characters. For example, 40 encoded characters give
        ' (2048 - 40) / 4 = 502 words. Anything past character 2048 is never sent, because the
        ' blocks cover only characters 1 to 2048.
        For dblTmp = 1 To (2048 - Len(strInstr)) / 4
            strValue = strValue & "0000"
        Next
        strInstr = strInstr & strValue

        ' 32 blocks of &H40 = 64 characters cover all 2048. Block 3, for example, starts at
        ' character 3 * 64 + 1 = 193.
        For iBlock = 0 To 31
            iIndex = iBlock * 64 + 1
            strData(iBlock) = Mid(strInstr, iIndex, &H40)
        Next

        For iBlock = 0 To 31
            iCount = 1
            ' The block number is sent as four hex digits, so block 12 becomes "000C".
            strBlock = Strings.Right("000" & Hex(iBlock), 4)

            ' Download request uses function code "54". The expected reply is this same header
            ' without the 64 data characters.
            m_sData = m_sStation & Hex(&H54) & "0001" & strBlock & strData(iBlock)


            ' Each block gets at most three attempts, with a 500 ms wait after each send. The
            ' third mismatch restores the UI and aborts, leaving the later blocks unsent.
            Do While True
                If f_sProtocol = "RTU" Then
                    m_sRet = ModbusSelf_RTU("Download", m_sData)
                ElseIf f_sProtocol = "ASCII" Then
                    m_sRet = ModbusSelf_ASCII("Download", m_sData)
                End If

                Thread.Sleep(500)

                If Not (m_sStation & Hex(&H54) & "0001" & strBlock = m_sRet) Then
                    If iCount < 3 Then
                        iCount = iCount + 1
                    Else
                        ToolStrip1.Enabled = True
                        ProgressBar1.Visible = False
                        Me.Cursor = Cursors.Default
                        MsgBox(LoadLangString("1552") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                        Exit Sub
                    End If
                Else
                    Exit Do
                End If
            Loop

            ' Guarded because the preset writes also advance the bar and may already have brought
            ' it to its maximum.
            If ProgressBar1.Value < ProgressBar1.Maximum Then
                ProgressBar1.Value = ProgressBar1.Value + 1
            End If
        Next iBlock

        ' Reached only after all 32 blocks were echoed correctly.
        ToolStrip1.Enabled = True
        Me.Cursor = Cursors.Default
        ProgressBar1.Visible = False
        MsgBox(LoadLangString("1553") & Space(6), MsgBoxStyle.Information, "ATC")

    End Sub

    ''' <summary>
    ''' Zeroes 16 registers from 0x45 and 16 from 0x63 with single-register writes, 100 ms apart.
    ''' These writes always go through Modbus06H_RTU, whatever f_sProtocol is. The first failure
    ''' ends the method and leaves g_strErrMessage for the caller to test.
    ''' </summary>
    Private Sub ClearValue()
        Dim i As Integer, lAdd As Integer, strValue As String

        For i = 0 To 15
            lAdd = &H45 + i
            strValue = Modbus06H_RTU(f_iStation, lAdd, "0000", False)
            If (g_strErrMessage <> "OK") Then
                Exit Sub
            End If
            Thread.Sleep(100)
        Next

        For i = 0 To 15
            lAdd = &H63 + i
            strValue = Modbus06H_RTU(f_iStation, lAdd, "0000", False)
            If (g_strErrMessage <> "OK") Then
                Exit Sub
            End If
            Thread.Sleep(100)
        Next
    End Sub

    ''' <summary>
    ''' Writes one preset to the register for the given counter or timer number. It returns True
    ''' when the reply matches the value's 4-digit hex form. On any other reply it restores the
    ''' toolbar, progress bar and cursor itself and returns False.
    ''' </summary>
    Private Function DownloadValue(ByVal strType As String, ByVal iIndex As Integer, ByVal iValue As Integer) As Boolean
        Dim strReturnValue As String
        Dim lStartADD As Integer, strAdd As String
        Dim strValue As String

        Select Case strType
            Case "Counter"
                ' Counter n maps to 0x46 + n - 1, so counter 1 goes to 0x46. Timer n maps to 0x64
                ' + n - 1.
                lStartADD = &H46 + (iIndex - 1)
            Case "Timer"
                lStartADD = &H64 + (iIndex - 1)
        End Select

        strValue = CStr(iValue)
        ' The expected reply is the value as four uppercase hex digits. For example, 300 converts
        ' to "012C", while the write itself is given the decimal text "300".
        strAdd = Strings.Right("000" & Hex(strValue), 4)

        strReturnValue = Modbus06H_RTU(f_iStation, lStartADD, strValue, False)

        ' The maximum is raised along with the value, so the 32 block steps that follow still fit
        ' within the bar.
        If strReturnValue = strAdd Then
            If (ProgressBar1.Value < ProgressBar1.Maximum) Then
                ProgressBar1.Value = ProgressBar1.Value + 1
            End If
            ProgressBar1.Maximum = ProgressBar1.Maximum + 1
            Return True
        Else
            ToolStrip1.Enabled = True
            ProgressBar1.Visible = False
            Me.Cursor = Cursors.Default
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Encodes one operand as a two-character type code followed by the low two hex digits of its
    ''' number. For example, "Timer" with 5 gives "A405", and number 300 keeps only "2C". "NOP"
    ''' returns "0000" regardless of the number. An operator outside the list yields just the two
    ''' number digits.
    ''' </summary>
    Private Function EncodeInput(ByVal sOperator As String, ByVal iInputNum As Integer) As String
        Dim sCode As String = ""
        Select Case sOperator
            Case "NOP"
                Return "0000"
            Case "RF Input"
                sCode = "A0"
            Case "Digital Output"
                sCode = "A1"
            Case "Logic Gate Output"
                sCode = "A2"
            Case "Counter"
                sCode = "A3"
            Case "Timer"
                sCode = "A4"
            Case "M Flag"
                sCode = "A5"
        End Select
        sCode = sCode & Strings.Right("0" & Hex(iInputNum), 2)
        EncodeInput = sCode

    End Function

    ''' <summary>
    ''' Reads the program back block by block, then rebuilds one comma-separated record per rule
    ''' index for SetLayout. Counter and timer records also get the preset fetched through
    ''' UploadValue.
    ''' </summary>
    Private Sub ToolbarUpload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarUpload.Click
        Dim bIsEnd As Boolean = False
        Dim i As Integer
        Dim strBlock As String
        Dim strBuffer As String = ""
        Dim strValue As String = ""
        Dim strTBuffer As String = ""
        Dim halfByteValue, lowerByteValue As String
        Dim lOneByteValue As Integer
        Dim iCurrentComponentCount As Integer = 0
        Dim strRule As String
        Dim iValue As Integer

        ToolStrip1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' A maximum of 31 matches the final Value = iCount of the last block.
        ProgressBar1.Maximum = 31
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True

        For iCount As Integer = 0 To 31
            strBlock = Strings.Right("000" & Hex(iCount), 4)

            ' Upload request with function code "55" and the 4-digit block number. The pause of
            ' twice Delay(f_iBaudRate) comes before each request.
            m_sData = m_sStation & Hex(&H55) & "0001" & strBlock
            Thread.Sleep(Delay(f_iBaudRate) * 2)

            If f_sProtocol = "RTU" Then
                m_sRet = ModbusSelf_RTU("Upload", m_sData)
            ElseIf f_sProtocol = "ASCII" Then
                m_sRet = ModbusSelf_ASCII("Upload", m_sData)
            End If

            ' The reply must begin with the 12 characters of the request. On a mismatch, a load in
            ' progress is also abandoned: the picture boxes are disposed and both loading flags
            ' are cleared.
            If Not (m_sData = Mid(m_sRet, 1, 12)) Then
                ToolStrip1.Enabled = True
                Me.Cursor = Cursors.Default
                ProgressBar1.Visible = False
                If (m_IsLoading = True) Then
                    PictureBox1.Visible = False
                    PictureBox2.Visible = False
                    PictureBox1.Dispose()
                    PictureBox2.Dispose()
                    m_isLoadedOK = False
                    m_IsLoading = False
                End If

                MsgBox(LoadLangString("1254") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End If

            ' Everything after the 12-character header is the block's hex payload.
            strTBuffer = Mid(m_sRet, 13, Len(m_sRet) - 12)

            ' An erased block of 64 F's is replaced by four AND records with "0000" operands. It
            ' is therefore decoded as rules rather than ending the scan.
            If strTBuffer = "FFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFF" Then
                strTBuffer = "8081000000000000808100000000000080810000000000008081000000000000"
            End If

            For i = 1 To 16
                If iCount = 0 AndAlso i = 1 AndAlso (strTBuffer = "FFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFF") Then
                    If m_IsLoading = False Then
                        m_flgProgressBar = True
                    End If

                    NewScreen()
                    Exit Sub
                End If

                ' Takes one 4-character word at a time. The first "FFFF" word ends reading across
                ' all remaining blocks and is not added to strValue.
                strBuffer = Mid(strTBuffer, (i - 1) * 4 + 1, 4)     'next step to go
                If strBuffer = "FFFF" Then
                    bIsEnd = True
                    Exit For
                End If
                strValue = strValue & strBuffer
            Next i

            ' Moves the bar to the index of the block just read.
            ProgressBar1.Value = iCount

            If bIsEnd = True Then
                Exit For
            End If
        Next iCount

        ' One slot per rule index, filled in order by the parsing loop below.
        Dim strRules(127) As String
        Dim iRuleNo As Integer
        Dim str1, str2, str3 As String                                 'str for one rule
        Dim strRule1 As String
        Dim iIndex As Integer

        strRule = ""
        strRule1 = ""
        iIndex = 0
        ' lOneByteValue is a 1-based character position in strValue and advances by 4 per word
        ' consumed.
        lOneByteValue = 1

        ' Runs once per rule index up to f_iRuleMaxIndex, consuming as many words as each opcode
        ' needs.
        For iCurrentComponentCount = 0 To f_iRuleMaxIndex
            halfByteValue = Mid(strValue, lOneByteValue, 2)
            lowerByteValue = Mid(strValue, lOneByteValue + 2, 2)
            lOneByteValue = lOneByteValue + 4
            str1 = ""
            str2 = ""
            str3 = ""

            ' First byte "80" marks a logic gate, and the second byte selects which gate it is.
            If halfByteValue = "80" Then
                If lowerByteValue = "80" Then                             'the first byte, '80'+'80', XX
                    strRule = "NOT,"
                    str1 = "NOP,-1,"                                       'first
                    str3 = "NOP,-1,"                                       'last
                    ' DecodeInput reports through m_sComponent and m_sIndex, which are read right
                    ' after each call. NOT has only the middle operand, mirroring the download
                    ' encoding.
                    Call DecodeInput(Mid(strValue, lOneByteValue, 4))       'second

                    str2 = m_sComponent & "," & m_sIndex & ","

                    lOneByteValue = lOneByteValue + 4
                Else
                    Select Case lowerByteValue

                        Case "81"
                            strRule = "AND,"
                        Case "82"
                            strRule = "NAND,"
                        Case "83"
                            strRule = "OR,"
                        Case "84"
                            strRule = "NOR,"
                        Case "85"
                            strRule = "XOR,"
                        Case "86"
                            strRule = "NXOR,"

                    End Select

                    ' Three operands follow in order, filling the first, second and last input
                    ' slots.
                    Call DecodeInput(Mid(strValue, lOneByteValue, 4))
                    str1 = m_sComponent & "," & m_sIndex & ","                'first

                    lOneByteValue = lOneByteValue + 4
                    Call DecodeInput(Mid(strValue, lOneByteValue, 4))
                    str2 = m_sComponent & "," & m_sIndex & ","                'second

                    lOneByteValue = lOneByteValue + 4
                    Call DecodeInput(Mid(strValue, lOneByteValue, 4))
                    str3 = m_sComponent & "," & m_sIndex & ","                'last
                    lOneByteValue = lOneByteValue + 4
                End If
                strRule = strRule & str1 & str2 & str3

                ' The tail holds five index slots followed by a value. A gate's number goes in the
                ' first slot. iRuleNo counts gates from 0 in stream order, so the third gate gives
                ' "Logic Gate Output(2),2,-1,-1,-1,-1,0".
                strRule = strRule & "Logic Gate Output(" & iRuleNo & ")," & iRuleNo & ",-1,-1,-1,-1,0"

                iRuleNo = iRuleNo + 1
            Else
                ' The second byte is the component number in hex, so "0A" gives 10.
                iIndex = CInt(Val("&H" & lowerByteValue))
                ' Counter records carry operands in the first and last slots, with the middle slot
                ' set to NOP.
                If Mid(halfByteValue, 1, 2) = "90" Then
                    strRule = "Counter,"
                    strRule1 = "Counter"
                    Call DecodeInput(Mid(strValue, lOneByteValue, 4))            'first
                    str1 = m_sComponent & "," & m_sIndex & ","

                    lOneByteValue = lOneByteValue + 4
                    str2 = "NOP,-1,"
                    Call DecodeInput(Mid(strValue, lOneByteValue, 4))            'last
                    str3 = m_sComponent & "," & m_sIndex & ","

                    lOneByteValue = lOneByteValue + 4

                    strRule = strRule & str1 & str2 & str3
                    iValue = UploadValue("Counter", iIndex)
                    ' UploadValue returns -1 on failure, which aborts the whole upload with
                    ' nothing laid out.
                    If iValue = -1 Then
                        ToolStrip1.Enabled = True
                        Me.Cursor = Cursors.Default
                        ProgressBar1.Visible = False
                        MsgBox(LoadLangString("1254") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                        Exit Sub
                    End If

                    ' The counter number goes in the third index slot and the fetched value last,
                    ' as in "Counter(10),-1,-1,10,-1,-1,<value>".
                    strRule = strRule & strRule1 & "(" & iIndex & "),-1,-1," & iIndex & ",-1,-1," & iValue

                ElseIf Mid(halfByteValue, 1, 2) = "91" Then
                    strRule = "Timer,"
                    strRule1 = "Timer"
                    Call DecodeInput(Mid(strValue, lOneByteValue, 4))            'first
                    str1 = m_sComponent & "," & m_sIndex & ","

                    lOneByteValue = lOneByteValue + 4

                    str2 = "NOP,-1,"
                    Call DecodeInput(Mid(strValue, lOneByteValue, 4))            'last
                    str3 = m_sComponent & "," & m_sIndex & ","

                    lOneByteValue = lOneByteValue + 4
                    strRule = strRule & str1 & str2 & str3

                    iValue = UploadValue("Timer", iIndex)
                    If iValue = -1 Then
                        ToolStrip1.Enabled = True
                        Me.Cursor = Cursors.Default
                        ProgressBar1.Visible = False
                        MsgBox(LoadLangString("1254") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                        Exit Sub
                    End If

                    ' The timer number goes in the second index slot, followed by the fetched
                    ' value.
                    strRule = strRule & strRule1 & "(" & iIndex & "),-1," & iIndex & ",-1,-1,-1," & iValue

                ElseIf Mid(halfByteValue, 1, 2) = "92" Then
                    strRule = "Entity Output,"
                    strRule1 = "Entity Output"
                    str1 = "NOP,-1,"
                    str3 = "NOP,-1,"
                    Call DecodeInput(Mid(strValue, lOneByteValue, 4))            'second
                    str2 = m_sComponent & "," & m_sIndex & ","

                    lOneByteValue = lOneByteValue + 4
                    strRule = strRule & str1 & str2 & str3
                    ' The output number goes in the fourth index slot, with value 0.
                    strRule = strRule & strRule1 & "(" & iIndex & "),-1,-1,-1," & iIndex & ",-1,0"

                ElseIf Mid(halfByteValue, 1, 2) = "93" Then
                    strRule = "M Flag,"
                    strRule1 = "M Flag"
                    str1 = "NOP,-1,"
                    str3 = "NOP,-1,"
                    Call DecodeInput(Mid(strValue, lOneByteValue, 4))            'second
                    str2 = m_sComponent & "," & m_sIndex & ","

                    lOneByteValue = lOneByteValue + 4
                    strRule = strRule & str1 & str2 & str3
                    ' The flag number goes in the fifth index slot, with value 0.
                    strRule = strRule & strRule1 & "(" & iIndex & "),-1,-1,-1,-1," & iIndex & ",0"

                End If
            End If

            strRules(iCurrentComponentCount) = strRule
        Next iCurrentComponentCount

        ' Clicking is turned off and the current label's highlight is removed before the layout is
        ' rebuilt.
        m_flgRuleClicking = False
        lblRule(f_iRuleIndex).BorderStyle = BorderStyle.None
        lblRule(f_iRuleIndex).BackColor = Color.White

        ' If SetLayout rejects the records, the form is reset to an empty screen with rule 0
        ' selected, and an error is shown.
        If SetLayout(strRules) = False Then
            NewScreen()
            f_iRuleIndex = 0
            m_flgRuleClicking = True
            Rule_Click(0)

            If (m_IsLoading = True) Then
                PictureBox1.Visible = False
                PictureBox2.Visible = False
                PictureBox1.Dispose()
                PictureBox2.Dispose()
                m_isLoadedOK = False
                m_IsLoading = False
            End If

            If (m_IsLoading = True) Then
                PictureBox1.Visible = False
                PictureBox2.Visible = False
                PictureBox1.Dispose()
                PictureBox2.Dispose()
                m_isLoadedOK = False
                m_IsLoading = False
            End If
            MsgBox(LoadLangString("1254") & Space(6), MsgBoxStyle.Exclamation, "ATC")
        Else
            ' Clicking is re-enabled before Rule_Click(0) selects the first rule. The title gets
            ' "*" because the uploaded rules are not yet saved to a file.
            f_iRuleIndex = 0
            m_flgRuleClicking = True
            Rule_Click(0)
            ToolStrip1.Enabled = True
            Me.Cursor = Cursors.Default
            ProgressBar1.Visible = False
            Me.Text = f_sFormTitle & f_sRulFName & "*"              'informs that this is not yet saved after upload

            ' During a load, the picture boxes are removed and the success message is suppressed.
            ' m_IsLoading is cleared only after that message check.
            If (m_IsLoading = True) Then
                PictureBox1.Visible = False
                PictureBox2.Visible = False
                PictureBox1.Dispose()
                PictureBox2.Dispose()
            End If
            If m_IsLoading = False Then
                MsgBox(LoadLangString("1555") & Space(6), MsgBoxStyle.Information, "ATC")
            End If

            If (m_IsLoading = True) Then
                m_IsLoading = False
            End If

        End If
    End Sub


End Class
