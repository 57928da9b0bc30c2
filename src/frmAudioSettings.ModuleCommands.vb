' Event handlers for a form that drives an audio device through ModbusSelf_RTU or
' ModbusSelf_ASCII, chosen by f_sProtocol. A request is built as a hex string in m_sData, and it
' counts as successful only when the reply in m_sRet matches the expected echo. Download validates
' a grid of 50 rows by 32 cells of whole numbers from 1 to 80, then sends Stop, a section clear
' and one frame per row. Upload reads 50 rows back into the grid, and Play, Cycle, Stop, Louder
' and Softer each send a single command. m_flgExitValueChanged stops the grid's change handler
' from marking the title while these handlers rewrite cells.
Imports System.Threading

Partial Public Class frmAudioSettings

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pairs a file name with a duration, both held as text.
    ''' </summary>
    Public Structure structFile
        Public sFileName As String
        Public sDuration As String
    End Structure


    ''' <summary>
    ''' Validates the whole grid before anything is sent, so bad input aborts with no traffic. It
    ''' then sends Stop, a section clear, and one Download frame for each row from 0 up to the last
    ''' row that holds data.
    ''' </summary>
    Private Sub cmdDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownload.Click
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer
        Dim k As Integer 'Index of the last section data found
        Dim Exitfor1 As Boolean 'Flow control
        Dim flg1stDataFound As Boolean 'Flag indicates data found
        Dim n As Integer
        Dim sData1 As String = "" 'number1
        Dim sData2 As String = "" 'number2
        Dim iSEnum As Integer 'Section Event Number

        Dim sR As String 'hex temporary
        Dim sV As String = ""
        Dim sT As String
        n = 0
        ' Keeps CellValueChanged from adding the title asterisk while cells are trimmed and
        ' rewritten below; every exit path sets it back to False.
        m_flgExitValueChanged = True
        'Matching the Displayed Data From The Grid When the Data is Numeric Only and Within 1 And 80
        For iSEnum = 0 To 49
            ' Reset for each row, so a blank cell only forbids data later in the same row. A later
            ' row may still hold data.
            Exitfor1 = False
            For j = 1 To 32
                sT = Me.GridSection.Rows(iSEnum).Cells(j).Value
                sT = Trim(sT)
                Me.GridSection.Rows(iSEnum).Cells(j).Value = sT
                ' A blank cell is checked as "1" so that the numeric and range tests below accept
                ' it.
                If sT = "" Then
                    sT = "1"
                    Exitfor1 = True
                    m = j
                    n = iSEnum
                Else
                    ' Data after a gap in the same row is rejected. For example, if cell 5 is
                    ' blank and cell 6 is filled, the message points at the blank cell(row,5).
                    If Exitfor1 Then
                        MsgBox("Data is found after cell(" & n + 1 & "," & m & ")." & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
                        m_flgExitValueChanged = False
                        Exit Sub
                    Else
                        ' k ends as the last row that holds any value, and rows after it are never
                        ' downloaded.
                        k = iSEnum
                        flg1stDataFound = True
                    End If
                End If
                If Not IsNumeric(sT) Then
                    MsgBox("The value in cell(" & iSEnum + 1 & "," & j & ") is not a number." & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
                    m_flgExitValueChanged = False
                    Exit Sub
                End If
                ' Fix rejects fractions: "2.5" fails because Fix gives 2, while "80" passes.
                If CDbl(sT) < 1 OrElse CDbl(sT) > 80 OrElse CDbl(sT) <> Fix(CDbl(sT)) Then
                    MsgBox("The value in cell(" & iSEnum + 1 & "," & j & ") must be a whole number between 1 and 80." & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
                    m_flgExitValueChanged = False
                    Exit Sub
                End If
            Next j
        Next iSEnum
        If Not flg1stDataFound Then
            MsgBox("The table is empty." & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
            m_flgExitValueChanged = False
            Exit Sub
        End If

        'Stop current playing
        m_sData = Me.m_sStation & "0600000000" 'Stop first
        ' Retry pattern used throughout: up to four attempts, sleeping 30, 60, 90 and 120 ms
        ' before each. GoTo jumps to the label just before Loop to try again, and success resets i
        ' and leaves the loop.
        i = 0
        Do
            i = i + 1
            Thread.Sleep(i * 30)
            Select Case f_sProtocol
                Case "RTU"
                    m_sRet = ModbusSelf_RTU("Stop", m_sData)
                Case "ASCII"
                    m_sRet = ModbusSelf_ASCII("Stop", m_sData)
            End Select
            ' The reply must equal the request exactly for Stop to count as done.
            If m_sData <> m_sRet Then
                If i <= 3 Then
                    GoTo KeepTrying_Stop
                Else
                    MsgBox(LoadLangString("9035") & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
                    m_flgExitValueChanged = False
                    Exit Sub
                End If
            End If
            i = 0
            Exit Do
KeepTrying_Stop:
        Loop

        ' The UI is only disabled after Stop succeeds, which is why the Stop failure above does
        ' not re-enable anything but later failures do.
        ComponentSettings("DisableAll", False)
        ToolStrip1.Refresh()
        Cursor = Cursors.WaitCursor
        'Clear current download section first
        m_sData = Me.m_sStation & Hex(80) & "0001"
        i = 0
        Do
            i = i + 1
            Thread.Sleep(i * 30)
            Select Case f_sProtocol
                Case "RTU"
                    m_sRet = ModbusSelf_RTU("ClearSection", m_sData)
                Case "ASCII"
                    m_sRet = ModbusSelf_ASCII("ClearSection", m_sData)
            End Select
            If m_sData <> m_sRet Then
                If i <= 3 Then
                    GoTo KeepTrying_ClearSection
                Else
                    ComponentSettings("EnableAll", False)
                    Cursor = Cursors.Default
                    MsgBox(LoadLangString("9035") & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
                    m_flgExitValueChanged = False
                    Exit Sub
                End If
            End If
            i = 0
            Exit Do
KeepTrying_ClearSection:
        Loop

        ' Packs each row into 32 bytes as 64 hex characters. Cells are taken in pairs (1,2), (3,4)
        ' and so on, each value minus 1, with the even cell's byte written before the odd cell's.
        ' A blank cell becomes FF.
        For iSEnum = 0 To k
            sV = ""
            For j = 1 To 32
                ' Values were already trimmed by the validation loop, so whitespace-only cells
                ' compare equal to "" here.
                If Me.GridSection.Rows(iSEnum).Cells(j).Value = "" Then
                    If sData1 = "" Then
                        sV = sV & "FF"
                    Else
                        ' The odd cell of the pair was filled but the even cell is blank, so FF is
                        ' written first and then the pending odd byte, which keeps the pair at two
                        ' bytes.
                        sV = sV & "FF" & Microsoft.VisualBasic.Right("0" & Hex(sData1), 2)
                        sData1 = ""
                    End If
                Else
                    ' Val turns the cell text into a number; the resulting CellValueChanged is
                    ' ignored because of the flag.
                    Me.GridSection.Rows(iSEnum).Cells(j).Value = Val(Me.GridSection.Rows(iSEnum).Cells(j).Value)
                    If j Mod 2 = 1 Then
                        ' Stored as text and turned back into a number by Hex: 80 becomes 79, then
                        ' "4F".
                        sData1 = Me.GridSection.Rows(iSEnum).Cells(j).Value - 1
                    Else
                        sData2 = Me.GridSection.Rows(iSEnum).Cells(j).Value - 1
                        ' Example: cell1=5 and cell2=12 give sData1="4" and sData2="11", which
                        ' emit "0B04".
                        sV = sV & Microsoft.VisualBasic.Right("0" & Hex(sData2), 2) & Microsoft.VisualBasic.Right("0" & Hex(sData1), 2)
                        sData1 = ""
                    End If
                End If
            Next j
            ' The row index as four hex digits, for example row 10 gives "000A".
            sR = Microsoft.VisualBasic.Right("000" & Hex(iSEnum), 4)

            ' Hex(84) is "54". The frame is the station, "540001", the row and its 64 data
            ' characters.
            Me.m_sData = Me.m_sStation & Hex(84) & "0001" & sR & sV
            i = 0
            Do
                i = i + 1
                Thread.Sleep(i * 30)
                Select Case f_sProtocol
                    Case "RTU"
                        m_sRet = ModbusSelf_RTU("Download", m_sData)
                    Case "ASCII"
                        m_sRet = ModbusSelf_ASCII("Download", m_sData)
                End Select
                ' Only the header and row number are expected back, not the data bytes.
                If (Me.m_sStation & Hex(84) & "0001" & sR) <> m_sRet Then
                    If i <= 3 Then
                        GoTo KeepTrying_Download
                    Else
                        ComponentSettings("EnableAll", False)
                        Cursor = Cursors.Default
                        MsgBox(LoadLangString("9035") & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
                        m_flgExitValueChanged = False
                        Exit Sub
                    End If
                End If
                i = 0
                Exit Do
KeepTrying_Download:
            Loop

        Next iSEnum

        ComponentSettings("EnableAll", False)
        Cursor = Cursors.Default
        m_flgExitValueChanged = False
        MsgBox("The download is finished." & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Information + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
    End Sub

    ''' <summary>
    ''' Disables the UI, sends Stop, then reads all 50 rows regardless of content and decodes them
    ''' into the grid. Every failure re-enables the UI before returning.
    ''' </summary>
    Private Sub cmdUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpload.Click
        Dim i As Integer

        Dim sData1 As String = ""
        Dim sResult As String = ""
        Dim sD As String = ""
        i = 0
        ComponentSettings("DisableAll", False)
        ToolStrip1.Refresh()
        Cursor = Cursors.WaitCursor
        ' Suppresses the change handler while cells are filled; the title is marked once at the
        ' end instead.
        m_flgExitValueChanged = True

        m_sData = Me.m_sStation & "0600000000" 'Stop first
        Do
            i = i + 1
            Thread.Sleep(i * 30)
            Select Case f_sProtocol
                Case "RTU"
                    m_sRet = ModbusSelf_RTU("Stop", m_sData)
                Case "ASCII"
                    m_sRet = ModbusSelf_ASCII("Stop", m_sData)
            End Select
            If m_sData <> m_sRet Then
                If i <= 3 Then
                    GoTo KeepTrying_Stop
                Else
                    ComponentSettings("EnableAll", False)
                    Cursor = Cursors.Default
                    m_flgExitValueChanged = False
                    MsgBox(LoadLangString("9035") & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
                    Exit Sub
                End If
            End If
            i = 0
            Exit Do
KeepTrying_Stop:
        Loop


        ' i is 0 here after a successful Stop and is reset after each successful row, so each row
        ' gets its own four attempts.
        For k As Integer = 0 To 49
            sD = Microsoft.VisualBasic.Right("000" & Hex(k), 4)
            ' Hex(85) is "55", so the request is the station, "550001" and the four-digit row
            ' number.
            m_sData = Me.m_sStation & Hex(85) & "0001" & sD
            Do
                i = i + 1
                Thread.Sleep(i * 30)
                Select Case f_sProtocol
                    Case "RTU"
                        m_sRet = ModbusSelf_RTU("Upload", m_sData)
                    Case "ASCII"
                        m_sRet = ModbusSelf_ASCII("Upload", m_sData)
                End Select
                ' Compares the first 12 reply characters with the request, which lines up only
                ' when m_sStation is two characters long.
                If m_sData <> Mid(m_sRet, 1, 12) Then
                    If i <= 3 Then
                        GoTo KeepTrying_Upload
                    Else
                        ComponentSettings("EnableAll", False)
                        Cursor = Cursors.Default
                        m_flgExitValueChanged = False
                        MsgBox(LoadLangString("9035") & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
                        Exit Sub
                    End If
                End If
                i = 0
                Exit Do
KeepTrying_Upload:
            Loop
            ' Everything after the 12-character echo is row data, 4 hex characters for each pair
            ' of cells.
            sData1 = Mid(m_sRet, 13, Len(m_sRet) - 12)
            ' Reverses the download packing: the first byte of each pair fills the even cell and
            ' the second fills the odd cell. FF gives a blank cell, and any other byte gives its
            ' value plus 1. For example, "0B04" gives cell1=5 and cell2=12.
            For j As Integer = 1 To 16
                sD = Mid(sData1, ((j - 1) * 4 + 1), 2)
                sResult = Mid(sData1, ((j - 1) * 4 + 3), 2)
                If sResult = "FF" Then
                    GridSection.Rows(k).Cells((j - 1) * 2 + 1).Value = ""
                Else
                    ' The "&H" prefix makes CDbl parse the two characters as hexadecimal.
                    GridSection.Rows(k).Cells((j - 1) * 2 + 1).Value = CDbl("&H" & sResult) + 1
                End If
                If sD = "FF" Then
                    GridSection.Rows(k).Cells((j - 1) * 2 + 2).Value = ""
                Else
                    GridSection.Rows(k).Cells((j - 1) * 2 + 2).Value = CDbl("&H" & sD) + 1
                End If
            Next j
        Next k

        ComponentSettings("EnableAll", False)
        Cursor = Cursors.Default
        ' Applies the same asterisk marker that user edits trigger through CellValueChanged.
        Me.Text = m_sFormTitle & m_sTabFName & "*"
        m_flgExitValueChanged = False
        MsgBox("The upload is finished." & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Information + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
    End Sub

    ''' <summary>
    ''' Single-attempt Stop followed by Play for the selected grid row, with no retries. On Error
    ''' Resume Next stays in effect for the rest of the handler, so any later runtime error moves on
    ''' to the next statement.
    ''' </summary>
    Private Sub cmdPlaySec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlaySec.Click
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        ' A failure while clearing the port buffers is reported as a disconnected COM port.
        If Err.Number > 0 Then
            MsgBox("COM" & g_iCOMPort & " is disconnected." & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
            Exit Sub
        End If

        m_sData = m_sStation & "0600000000" 'Stop first
        Thread.Sleep(1)
        If f_sProtocol = "RTU" Then
            m_sRet = ModbusSelf_RTU("Stop", m_sData)
        ElseIf f_sProtocol = "ASCII" Then
            m_sRet = ModbusSelf_ASCII("Stop", m_sData)
        End If
        If m_sData <> m_sRet Then
            MsgBox(LoadLangString("9035") & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
            Exit Sub
        End If
        ' Puts a short pause between the Stop reply and the next request.
        Thread.Sleep(10)

        ' The current row index as one hex byte, for example index 12 gives "0C".
        Dim sID As String = Microsoft.VisualBasic.Right("0" & Hex(GridSection.CurrentRow.Index), 2)
        ' Same prefix as Stop, followed by "0001" and the row byte.
        m_sData = m_sStation & "06000001" & sID
        Thread.Sleep(1)
        If f_sProtocol = "RTU" Then
            m_sRet = ModbusSelf_RTU("Play", m_sData)
        ElseIf f_sProtocol = "ASCII" Then
            m_sRet = ModbusSelf_ASCII("Play", m_sData)
        End If
        If m_sData <> m_sRet Then
            MsgBox(LoadLangString("9035") & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as Play, but the command carries "0002" before the row byte.
    ''' </summary>
    Private Sub cmdCycle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCycle.Click
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            MsgBox("COM" & g_iCOMPort & " is disconnected." & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
            Exit Sub
        End If

        m_sData = m_sStation & "0600000000" 'Stop first
        Thread.Sleep(1)
        If f_sProtocol = "RTU" Then
            m_sRet = ModbusSelf_RTU("Stop", m_sData)
        ElseIf f_sProtocol = "ASCII" Then
            m_sRet = ModbusSelf_ASCII("Stop", m_sData)
        End If
        If m_sData <> m_sRet Then
            MsgBox(LoadLangString("9035") & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
            Exit Sub
        End If
        Thread.Sleep(10)

        Dim sID As String = Microsoft.VisualBasic.Right("0" & Hex(GridSection.CurrentRow.Index), 2)
        m_sData = m_sStation & "06000002" & sID
        Thread.Sleep(1)
        If f_sProtocol = "RTU" Then
            m_sRet = ModbusSelf_RTU("Cycle", m_sData)
        ElseIf f_sProtocol = "ASCII" Then
            m_sRet = ModbusSelf_ASCII("Cycle", m_sData)
        End If
        If m_sData <> m_sRet Then
            MsgBox(LoadLangString("9035") & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Sends Stop once, with no buffer clearing and no retry.
    ''' </summary>
    Private Sub cmdStopSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStopSec.Click
        m_sData = m_sStation & "0600000000"

        If f_sProtocol = "RTU" Then
            m_sRet = ModbusSelf_RTU("Stop", m_sData)
        ElseIf f_sProtocol = "ASCII" Then
            m_sRet = ModbusSelf_ASCII("Stop", m_sData)
        End If

        If m_sData <> m_sRet Then
            MsgBox(LoadLangString("9035") & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Sends one command without stopping first; success again means the reply equals the request.
    ''' </summary>
    Private Sub cmdLouder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLouder.Click
        m_sData = m_sStation & "0600000300"

        If f_sProtocol = "RTU" Then
            m_sRet = ModbusSelf_RTU("Louder", m_sData)
        ElseIf f_sProtocol = "ASCII" Then
            m_sRet = ModbusSelf_ASCII("Louder", m_sData)
        End If

        If m_sData <> m_sRet Then
            MsgBox(LoadLangString("9035") & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same as Louder, with "0400" in place of "0300".
    ''' </summary>
    Private Sub cmdSofter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSofter.Click
        m_sData = m_sStation & "0600000400"

        If f_sProtocol = "RTU" Then
            m_sRet = ModbusSelf_RTU("Softer", m_sData)
        ElseIf f_sProtocol = "ASCII" Then
            m_sRet = ModbusSelf_ASCII("Softer", m_sData)
        End If

        If m_sData <> m_sRet Then
            MsgBox(LoadLangString("9035") & Space(6), Microsoft.VisualBasic.MsgBoxStyle.Exclamation + Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "ATC")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' While m_flgPlaying is set, any selection of TabPage2 is immediately switched back to
    ''' TabPage1.
    ''' </summary>
    Private Sub SSTab_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles SSTab.Selected
        If m_flgPlaying Then
            If e.TabPage Is Me.TabPage2 Then
                SSTab.SelectedTab = Me.TabPage1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ignored while playing. Otherwise the insert, append and delete toolbar buttons are enabled
    ''' only on TabPage1, and the status text is hidden on TabPage2 and restored on return.
    ''' </summary>
    Private Sub SSTab_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSTab.SelectedIndexChanged
        If m_flgPlaying Then
            Exit Sub
        End If

        If SSTab.TabPages(SSTab.SelectedIndex).Name = "TabPage1" Then
            ToolbarInsert.Enabled = True
            ToolbarAppend.Enabled = True
            ToolbarDelete.Enabled = True
            Me.Status1.Text = Me.m_strStatus
        ElseIf SSTab.TabPages(SSTab.SelectedIndex).Name = "TabPage2" Then
            ToolbarInsert.Enabled = False
            ToolbarAppend.Enabled = False
            ToolbarDelete.Enabled = False
            ' Saved before blanking so that the TabPage1 branch can restore it.
            m_strStatus = Me.Status1.Text
            Me.Status1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' User edits mark the title with an asterisk, but Download and Upload set
    ''' m_flgExitValueChanged so that their own cell writes do not.
    ''' </summary>
    Private Sub GridSection_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridSection.CellValueChanged
        If m_flgExitValueChanged Then
            Exit Sub
        End If
        Me.Text = m_sFormTitle & m_sTabFName & "*"
    End Sub

End Class
