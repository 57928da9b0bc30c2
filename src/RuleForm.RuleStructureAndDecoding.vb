' Holds the data layout for one logic rule and the helpers the rule form uses to read a rule's
' parts and values. DecodeInput splits a four-character input code into a component name and
' index, which it leaves in the form fields m_sComponent and m_sIndex for the caller to read.
' UploadValue reads one counter or timer register from the device over Modbus and advances the
' shared progress bar on each call. If the read fails, it restores the toolbar, progress bar and
' cursor, shows a message and returns -1. The toolbar handlers open the contents dialog, or close
' the form after asking for confirmation when the title shows unsaved changes.
Partial Public Class RuleForm
    Inherits System.Windows.Forms.Form

#Region "Variable declarations"

    ''' <summary>
    ''' One rule has a logic gate, up to three inputs each with its own component index, and an
    ''' output with a separate index for each kind of target.
    ''' </summary>
    Public Structure structRule
        ' Logic gate
        Dim sLogicGate As String            ' logic gate

        ' Input 0
        Dim sInput0 As String               ' input 0
        Dim iIndex0 As Integer              ' component index

        ' Input 1
        Dim sInput1 As String               ' input 1
        Dim iIndex1 As Integer              ' component index

        ' Input 2
        Dim sInput2 As String               ' input 2
        Dim iIndex2 As Integer              ' component index

        ' Output
        Dim sOutput As String               ' output
        Dim iLogicIndex As Integer          ' logic gate index
        Dim iTimerIndex As Integer          ' timer index
        Dim iCounterIndex As Integer        ' counter index
        Dim iEntityIndex As Integer         ' entity index
        Dim iMFlagIndex As Integer          ' M flag index

        Dim iValue As Integer               ' 16 bits input configuration
    End Structure

#End Region

#Region "Private functions"

    Private Sub DecodeInput(ByVal sCode As String)
        Dim sFirst As String                ' Device type
        Dim sSecond As String               ' Device Index
        Dim sDevice As String

        ' The first two characters choose the device type and the next two give its index in
        ' hexadecimal, so "A30A" decodes to Counter with index 10.
        sFirst = Mid(sCode, 1, 2)
        sSecond = Mid(sCode, 3, 2)

        sDevice = sFirst

        Select Case sDevice
            Case "A0"                       ' RF Input
                m_sComponent = "RF Input"
                m_sIndex = Val("&H" & sSecond)

            Case "A1"                       ' Digital Output
                m_sComponent = "Digital Output"
                m_sIndex = Val("&H" & sSecond)

            Case "A2"                       ' Logic Gate Output
                m_sComponent = "Logic Gate Output"
                m_sIndex = Val("&H" & sSecond)

            Case "A3"                       ' Counter
                m_sComponent = "Counter"
                m_sIndex = Val("&H" & sSecond)

            Case "A4"                       ' Timer
                m_sComponent = "Timer"
                m_sIndex = Val("&H" & sSecond)

            Case "A5"                       ' M flags
                m_sComponent = "M Flag"
                m_sIndex = Val("&H" & sSecond)

            ' Any other prefix, including one from a code too short to hold two characters,
            ' decodes as NOP with index -1.
            Case Else                       ' NOP
                m_sComponent = "NOP"
                m_sIndex = -1
        End Select
    End Sub

    Private Function UploadValue(ByVal strType As String, _
                                 ByVal iIndex As Integer) As Integer
        Dim iBaseAddress As Integer
        Dim iValue As Integer
        Dim strTemp As String

        ' The index is 1-based, and counter registers start at 70 while timer registers start at
        ' 100, so Timer 3 reads address 102.
        Select Case strType
            Case "Counter"
                iBaseAddress = 70 + iIndex - 1

            Case "Timer"
                iBaseAddress = 100 + iIndex - 1
        End Select

        ' Waits twice the Delay value for the current baud rate, then requests a single register
        ' from station f_iStation.
        Threading.Thread.Sleep(Delay(f_iBaudRate) * 2)
        strTemp = Modbus03H_RTU(f_iStation, iBaseAddress, 1, False)

        iValue = GetHexValue(strTemp)

        ' The bar moves one step per read and stops at its maximum, so it never goes past its
        ' range.
        If ProgressBar1.Value < ProgressBar1.Maximum Then
            ProgressBar1.Value = ProgressBar1.Value + 1
        End If

        ' On a non-OK status, the toolbar, progress bar and cursor are reset before the message
        ' appears, and -1 is returned in place of the register value.
        If g_strErrMessage <> "OK" Then
            ToolStrip1.Enabled = True
            ProgressBar1.Visible = False
            Me.Cursor = Cursors.Default

            MsgBox(LoadLangString("1254") & Space(6), _
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                   "ATC")
            UploadValue = -1
        Else
            UploadValue = iValue
        End If
    End Function

#End Region

#Region "Toolbar icon event handle"

    Private Sub ToolbarProjectContent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarProjectContent.Click
        ' ShowDialog blocks until the dialog closes, so the wait cursor stays only while the
        ' contents dialog is open.
        Me.Cursor = Cursors.WaitCursor

        Call frmRFContents.ShowDialog()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolbarExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarExit.Click

        Dim iReturnCode As Integer

        ' A trailing "*" in the title marks unsaved changes. Without it the form closes at once.
        ' With it the user must confirm, and answering No keeps the form open.
        If Microsoft.VisualBasic.Right(Text, 1) <> "*" Then
            Call Close()
            Call Dispose()
        Else
            iReturnCode = MsgBox(LoadLangString("0899") & Space(6) & _
                                   vbCrLf & _
                                   LoadLangString("0900") & Space(6), _
                                   MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
                                   "ATC")

            If iReturnCode = MsgBoxResult.No Then
                Exit Sub
            Else
                Call Close()
                Call Dispose()
            End If
        End If
    End Sub

#End Region

End Class
