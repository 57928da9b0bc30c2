' Shows 128 Modbus coils, starting at address 200, as image buttons and lets the user toggle each
' coil on the connected station. Load collects the designer's buttons into the btn array, then
' DisplaySMFlag reads all 128 coils with function 01 and sets each button's image and Tag from its
' coil's bit. A click on any button calls bb_Click with that button's index. bb_Click writes the
' opposite of the button's Tag with function 05 at 200 plus the index, pauses, and calls
' DisplaySMFlag again so the buttons show what the module now reports. The globals g_sProtocol and
' g_iStation choose the RTU or ASCII routines, and g_strErrMessage, read after each call, decides
' whether the form closes, warns or refreshes. The btn array must be filled before either method
' runs, because both index into it without checks.
Partial Public Class frm1060NFlag
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the 128 flag buttons at indexes 0 to 127, since a VB array bound is the highest index.
    ''' It stays all Nothing until Load fills it, and both DisplaySMFlag and bb_Click rely on every
    ''' slot being set.
    ''' </summary>
    Private btn(127) As Button

    ''' <summary>
    ''' InitializeComponent creates the buttons that Load later copies into btn, so it must run
    ''' before the form loads.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frm1060NFlag_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing here means every close path also releases the form: Escape, the title bar
        ' button, and the Close calls made on a lost COM port. A closed instance therefore cannot
        ' be shown again.
        Me.Dispose()
    End Sub

    Private Sub frm1060NFlag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The form's own KeyDown sees Escape pressed while a child button has focus only if
        ' KeyPreview is set. Close then raises FormClosing, which disposes the form.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs before the form first appears. btn has to be filled before DisplaySMFlag indexes into
    ''' it, and the refresh at the end gives buttons an image and a Tag before any click can read
    ''' them.
    ''' </summary>
    Private Sub frm1060NFlag_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The array index equals the flag's offset from coil 200.
        btn(0) = bb0
        btn(1) = bb1
        btn(2) = bb2
        btn(3) = bb3
        btn(4) = bb4
        btn(5) = bb5
        btn(6) = bb6
        btn(7) = bb7
        btn(8) = bb8
        btn(9) = bb9
        btn(10) = bb10
        btn(11) = bb11
        btn(12) = bb12
        btn(13) = bb13
        btn(14) = bb14
        btn(15) = bb15
        ' Slots 16 and 17 use FlagButton controls while 18 to 23 keep the bb prefix, so the
        ' control name alone does not give the slot. The index on the left is what fixes the coil.
        btn(16) = FlagButton16
        btn(17) = FlagButton17
        btn(18) = bb18
        btn(19) = bb19
        btn(20) = bb20
        btn(21) = bb21
        btn(22) = bb22
        btn(23) = bb23
        ' From slot 24 onward every control is FlagButtonN, with N equal to its slot.
        btn(24) = FlagButton24
        btn(25) = FlagButton25
        btn(26) = FlagButton26
        btn(27) = FlagButton27
        btn(28) = FlagButton28
        btn(29) = FlagButton29
        btn(30) = FlagButton30
        btn(31) = FlagButton31
        btn(32) = FlagButton32
        btn(33) = FlagButton33
        btn(34) = FlagButton34
        btn(35) = FlagButton35
        btn(36) = FlagButton36
        btn(37) = FlagButton37
        btn(38) = FlagButton38
        btn(39) = FlagButton39
        btn(40) = FlagButton40
        btn(41) = FlagButton41
        btn(42) = FlagButton42
        btn(43) = FlagButton43
        btn(44) = FlagButton44
        btn(45) = FlagButton45
        btn(46) = FlagButton46
        btn(47) = FlagButton47
        btn(48) = FlagButton48
        btn(49) = FlagButton49
        btn(50) = FlagButton50
        btn(51) = FlagButton51
        btn(52) = FlagButton52
        btn(53) = FlagButton53
        btn(54) = FlagButton54
        btn(55) = FlagButton55
        btn(56) = FlagButton56
        btn(57) = FlagButton57
        btn(58) = FlagButton58
        btn(59) = FlagButton59
        btn(60) = FlagButton60
        btn(61) = FlagButton61
        btn(62) = FlagButton62
        btn(63) = FlagButton63
        btn(64) = FlagButton64
        btn(65) = FlagButton65
        btn(66) = FlagButton66
        btn(67) = FlagButton67
        btn(68) = FlagButton68
        btn(69) = FlagButton69
        btn(70) = FlagButton70
        btn(71) = FlagButton71
        btn(72) = FlagButton72
        btn(73) = FlagButton73
        btn(74) = FlagButton74
        btn(75) = FlagButton75
        btn(76) = FlagButton76
        btn(77) = FlagButton77
        btn(78) = FlagButton78
        btn(79) = FlagButton79
        btn(80) = FlagButton80
        btn(81) = FlagButton81
        btn(82) = FlagButton82
        btn(83) = FlagButton83
        btn(84) = FlagButton84
        btn(85) = FlagButton85
        btn(86) = FlagButton86
        btn(87) = FlagButton87
        btn(88) = FlagButton88
        btn(89) = FlagButton89
        btn(90) = FlagButton90
        btn(91) = FlagButton91
        btn(92) = FlagButton92
        btn(93) = FlagButton93
        btn(94) = FlagButton94
        btn(95) = FlagButton95
        btn(96) = FlagButton96
        btn(97) = FlagButton97
        btn(98) = FlagButton98
        btn(99) = FlagButton99
        btn(100) = FlagButton100
        btn(101) = FlagButton101
        btn(102) = FlagButton102
        btn(103) = FlagButton103
        btn(104) = FlagButton104
        btn(105) = FlagButton105
        btn(106) = FlagButton106
        btn(107) = FlagButton107
        btn(108) = FlagButton108
        btn(109) = FlagButton109
        btn(110) = FlagButton110
        btn(111) = FlagButton111
        btn(112) = FlagButton112
        btn(113) = FlagButton113
        btn(114) = FlagButton114
        btn(115) = FlagButton115
        btn(116) = FlagButton116
        btn(117) = FlagButton117
        btn(118) = FlagButton118
        btn(119) = FlagButton119
        btn(120) = FlagButton120
        btn(121) = FlagButton121
        btn(122) = FlagButton122
        btn(123) = FlagButton123
        btn(124) = FlagButton124
        btn(125) = FlagButton125
        btn(126) = FlagButton126
        ' Slot 127 is the last in the array and matches coil 327, the top of the 128 coils
        ' DisplaySMFlag requests.
        btn(127) = FlagButton127

        ' Painting the buttons here, before the first click, gives their Tags the "0" or "1" that
        ' bb_Click needs to choose a write value.
        Call Me.DisplaySMFlag()
    End Sub

    ''' <summary>
    ''' Reads coils 200 to 327 in one request and paints each button from its bit. It runs on load
    ''' and after every successful write, and it changes only the buttons whose bit is present in
    ''' the reply.
    ''' </summary>
    Private Sub DisplaySMFlag()
        Dim strReceived As String
        Dim strRange As String
        Dim strFirstByte, strSecondByte As String
        Dim k As Integer
        ' i starts at -1 and is increased before each use. The first bit therefore lands in
        ' btn(0), and numbering continues across the outer loop without a reset.
        Dim i As Integer = -1
        ' iCount must stay equal to the number of slots in btn, because each decoded bit is
        ' written to the next slot in turn.
        Dim iCount As Integer = 128
        ' m is a Double because Len(strReceived) / 4 uses VB's floating division. A length of 30
        ' gives 7.5, so the loop runs seven times and the last two characters are ignored.
        Dim m As Double

        ' Starting empty means that when neither branch below runs, the loop does nothing and the
        ' buttons keep their previous state.
        strReceived = ""
        ' Station 0 always goes through the RTU routine, whatever the protocol setting. An
        ' unrecognised protocol with a nonzero station sends no request at all.
        If g_sProtocol = "RTU" Or g_iStation = 0 Then
            strReceived = Modbus01H_RTU(g_iStation, 200, iCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            strReceived = Modbus01H_ASCII(g_iStation, 200, iCount, False)
        End If

        ' A lost COM port closes the form instead of showing stale flags, once the dialog's loop runs:
        ' FormClosing disposes the form, and a form disposed in Load makes ShowDialog throw.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            ' Leaving here skips painting, so the buttons keep no fresh image or Tag; the queued
            ' Close removes the form before any click can use them.
            Exit Sub
        End If

        ' Each four hex characters hold two bytes, which is 16 coils. If strReceived carries the
        ' coil bytes as hex, a 128-coil reply of 32 characters gives eight passes and fills slots
        ' 0 to 127. Anything longer would push i past 127.
        For m = 1 To Len(strReceived) / 4
            ' (m - 1) * 4 + 1 gives start positions 1, 5, 9 and so on, since Mid counts from 1.
            strRange = Mid(strReceived, (m - 1) * 4 + 1, 4)

            ' The first two characters are the earlier byte, whose bits cover the first eight
            ' coils of the group.
            strFirstByte = Mid(strRange, 1, 2)
            strSecondByte = Mid(strRange, 3, 2)

            ' Modbus packs the lowest-numbered coil in the least significant bit.
            strFirstByte = Reverse(HexToBin(strFirstByte))
            strSecondByte = Reverse(HexToBin(strSecondByte))

            ' Joining puts the first byte's coils ahead of the second's. Suppose HexToBin gives
            ' eight digits, most significant first. Then the group "0580" becomes "10100000"
            ' joined to "00000001", which turns on coils 0, 2 and 15 of that group.
            strRange = strFirstByte & strSecondByte

            ' k covers all 16 digits of the joined string. HexToBin must return exactly eight
            ' digits per byte, or bits shift into the wrong slots, because i advances on every k.
            For k = 0 To 15
                i = i + 1
                ' Only "0" and "1" change a button. Any other character, or a position past the
                ' end of the string, still advances i but leaves that button's image and Tag as
                ' they were.
                If Mid(strRange, k + 1, 1) = "0" Then
                    ' Image 5 marks off and image 4 marks on. The Tag copy is what bb_Click reads
                    ' to decide the next write, so the image and the Tag must always be set
                    ' together.
                    btn(i).Image = frmMainMDI.Image16.Images(5)
                    btn(i).Tag = "0"
                ElseIf Mid(strRange, k + 1, 1) = "1" Then
                    btn(i).Image = frmMainMDI.Image16.Images(4)
                    btn(i).Tag = "1"
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Toggles one coil by writing the opposite of the state the button last showed, not a freshly
    ''' read state. It then rereads all coils so the display follows the module.
    ''' </summary>
    Private Sub bb_Click(ByVal Index As Integer)
        Dim strReceived As String = ""
        ' Stays empty when the Tag is neither "0" nor "1", as for a button no reply has painted
        ' yet. That empty string is still passed to the write call.
        Dim strValueForce As String = ""
        ' FF requests on and 00 requests off for function 05.
        If btn(Index).Tag = "0" Then
            strValueForce = "FF"
        ElseIf btn(Index).Tag = "1" Then
            strValueForce = "00"
        End If

        ' Uses the same protocol choice as DisplaySMFlag, so reads and writes go through one
        ' transport. With an unrecognised protocol and a nonzero station nothing is sent and
        ' strReceived stays empty, which sends the method to the failure message below.
        If g_sProtocol = "RTU" Or g_iStation = 0 Then
            ' Index 0 addresses coil 200 and index 127 addresses coil 327, the same mapping
            ' DisplaySMFlag uses when it reads.
            strReceived = Modbus05H_RTU(g_iStation, 200 + Index, strValueForce)
        ElseIf g_sProtocol = "ASCII" Then
            strReceived = Modbus05H_ASCII(g_iStation, 200 + Index, strValueForce)
        End If

        ' This test comes before the general success check, so a lost port closes the form instead
        ' of only warning. The form is already shown here, so Close can be called directly, unlike
        ' during Load.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ' The message text is looked up by key through LoadLangString, and Space(6) pads it on
            ' the right.
            MsgBox(LoadLangString("0914") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Utility")
            Me.Close()
            Me.Dispose()
            Exit Sub
        End If

        ' Both conditions are needed: the status must be "OK" and the write routine must have
        ' returned a reply.
        If g_strErrMessage = "OK" And strReceived <> "" Then
            ' Waiting for a time chosen from the baud rate keeps the read-back request from
            ' following the write reply at once. The wait blocks the UI thread while it lasts.
            System.Threading.Thread.Sleep(Delay(g_iBaudRate))
        Else
            ' On failure the method returns before refreshing. The button keeps its old image and
            ' Tag, so a second click repeats the same write.
            MsgBox(LoadLangString("9036") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Utility")
            Exit Sub
        End If

        ' DisplaySMFlag reads the flags again, so the buttons show the module's actual state.
        Call Me.DisplaySMFlag()
    End Sub

    ''' <summary>
    ''' Each handler passes a fixed index literal, which must equal the slot Load gives the same
    ''' control in btn. Otherwise a click on one control would read another slot's Tag and toggle
    ''' that slot's coil.
    ''' </summary>
    Private Sub bb0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb0.Click
        bb_Click(0)
    End Sub
    Private Sub bb1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb1.Click
        bb_Click(1)
    End Sub
    Private Sub bb2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb2.Click
        bb_Click(2)
    End Sub
    Private Sub bb3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb3.Click
        bb_Click(3)
    End Sub
    Private Sub bb4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb4.Click
        bb_Click(4)
    End Sub
    Private Sub bb5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb5.Click
        bb_Click(5)
    End Sub
    Private Sub bb6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb6.Click
        bb_Click(6)
    End Sub
    Private Sub bb7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb7.Click
        bb_Click(7)
    End Sub
    Private Sub bb8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb8.Click
        bb_Click(8)
    End Sub
    Private Sub bb9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb9.Click
        bb_Click(9)
    End Sub
    Private Sub bb10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb10.Click
        bb_Click(10)
    End Sub
    Private Sub bb11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb11.Click
        bb_Click(11)
    End Sub
    Private Sub bb12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb12.Click
        bb_Click(12)
    End Sub
    Private Sub bb13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb13.Click
        bb_Click(13)
    End Sub
    Private Sub bb14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb14.Click
        bb_Click(14)
    End Sub
    Private Sub bb15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb15.Click
        bb_Click(15)
    End Sub
    ''' <summary>
    ''' The handler name keeps the bb prefix even though the control is FlagButton16, so trace a
    ''' button by its Handles clause, not by the method name.
    ''' </summary>
    Private Sub bb16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton16.Click
        bb_Click(16)
    End Sub
    Private Sub bb17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton17.Click
        bb_Click(17)
    End Sub
    ''' <summary>
    ''' From 18 to 23 the controls are bb again, and the literal still equals the slot Load assigns.
    ''' </summary>
    Private Sub bb18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb18.Click
        bb_Click(18)
    End Sub
    Private Sub bb19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb19.Click
        bb_Click(19)
    End Sub
    Private Sub bb20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb20.Click
        bb_Click(20)
    End Sub
    Private Sub bb21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb21.Click
        bb_Click(21)
    End Sub
    Private Sub bb22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb22.Click
        bb_Click(22)
    End Sub
    Private Sub bb23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb23.Click
        bb_Click(23)
    End Sub
    ''' <summary>
    ''' From here on every handled control is FlagButtonN, with N equal to the index passed to
    ''' bb_Click.
    ''' </summary>
    Private Sub bb24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton24.Click
        bb_Click(24)
    End Sub
    Private Sub bb25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton25.Click
        bb_Click(25)
    End Sub
    Private Sub bb26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton26.Click
        bb_Click(26)
    End Sub
    Private Sub bb27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton27.Click
        bb_Click(27)
    End Sub
    Private Sub bb28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton28.Click
        bb_Click(28)
    End Sub
    Private Sub bb29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton29.Click
        bb_Click(29)
    End Sub
    Private Sub bb30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton30.Click
        bb_Click(30)
    End Sub
    Private Sub bb31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton31.Click
        bb_Click(31)
    End Sub
    Private Sub bb32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton32.Click
        bb_Click(32)
    End Sub
    Private Sub bb33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton33.Click
        bb_Click(33)
    End Sub
    Private Sub bb34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton34.Click
        bb_Click(34)
    End Sub
    Private Sub bb35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton35.Click
        bb_Click(35)
    End Sub
    Private Sub bb36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton36.Click
        bb_Click(36)
    End Sub
    Private Sub bb37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton37.Click
        bb_Click(37)
    End Sub
    Private Sub bb38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton38.Click
        bb_Click(38)
    End Sub
    Private Sub bb39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton39.Click
        bb_Click(39)
    End Sub
    Private Sub bb40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton40.Click
        bb_Click(40)
    End Sub
    Private Sub bb41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton41.Click
        bb_Click(41)
    End Sub
    Private Sub bb42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton42.Click
        bb_Click(42)
    End Sub
    Private Sub bb43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton43.Click
        bb_Click(43)
    End Sub
    Private Sub bb44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton44.Click
        bb_Click(44)
    End Sub
    Private Sub bb45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton45.Click
        bb_Click(45)
    End Sub
    Private Sub bb46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton46.Click
        bb_Click(46)
    End Sub
    Private Sub bb47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton47.Click
        bb_Click(47)
    End Sub
    Private Sub bb48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton48.Click
        bb_Click(48)
    End Sub
    Private Sub bb49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton49.Click
        bb_Click(49)
    End Sub
    Private Sub bb50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton50.Click
        bb_Click(50)
    End Sub
    Private Sub bb51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton51.Click
        bb_Click(51)
    End Sub
    Private Sub bb52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton52.Click
        bb_Click(52)
    End Sub
    Private Sub bb53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton53.Click
        bb_Click(53)
    End Sub
    Private Sub bb54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton54.Click
        bb_Click(54)
    End Sub
    Private Sub bb55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton55.Click
        bb_Click(55)
    End Sub
    Private Sub bb56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton56.Click
        bb_Click(56)
    End Sub
    Private Sub bb57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton57.Click
        bb_Click(57)
    End Sub
    Private Sub bb58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton58.Click
        bb_Click(58)
    End Sub
    Private Sub bb59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton59.Click
        bb_Click(59)
    End Sub
    Private Sub bb60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton60.Click
        bb_Click(60)
    End Sub
    Private Sub bb61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton61.Click
        bb_Click(61)
    End Sub
    Private Sub bb62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton62.Click
        bb_Click(62)
    End Sub
    Private Sub bb63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton63.Click
        bb_Click(63)
    End Sub
    Private Sub bb64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton64.Click
        bb_Click(64)
    End Sub
    Private Sub bb65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton65.Click
        bb_Click(65)
    End Sub
    Private Sub bb66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton66.Click
        bb_Click(66)
    End Sub
    Private Sub bb67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton67.Click
        bb_Click(67)
    End Sub
    Private Sub bb68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton68.Click
        bb_Click(68)
    End Sub
    Private Sub bb69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton69.Click
        bb_Click(69)
    End Sub
    Private Sub bb70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton70.Click
        bb_Click(70)
    End Sub
    Private Sub bb71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton71.Click
        bb_Click(71)
    End Sub
    Private Sub bb72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton72.Click
        bb_Click(72)
    End Sub
    Private Sub bb73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton73.Click
        bb_Click(73)
    End Sub
    Private Sub bb74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton74.Click
        bb_Click(74)
    End Sub
    Private Sub bb75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton75.Click
        bb_Click(75)
    End Sub
    Private Sub bb76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton76.Click
        bb_Click(76)
    End Sub
    Private Sub bb77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton77.Click
        bb_Click(77)
    End Sub
    Private Sub bb78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton78.Click
        bb_Click(78)
    End Sub
    Private Sub bb79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton79.Click
        bb_Click(79)
    End Sub
    Private Sub bb80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton80.Click
        bb_Click(80)
    End Sub
    Private Sub bb81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton81.Click
        bb_Click(81)
    End Sub
    Private Sub bb82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton82.Click
        bb_Click(82)
    End Sub
    Private Sub bb83_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton83.Click
        bb_Click(83)
    End Sub
    Private Sub bb84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton84.Click
        bb_Click(84)
    End Sub
    Private Sub bb85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton85.Click
        bb_Click(85)
    End Sub
    Private Sub bb86_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton86.Click
        bb_Click(86)
    End Sub
    Private Sub bb87_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton87.Click
        bb_Click(87)
    End Sub
    Private Sub bb88_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton88.Click
        bb_Click(88)
    End Sub
    Private Sub bb89_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton89.Click
        bb_Click(89)
    End Sub
    Private Sub bb90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton90.Click
        bb_Click(90)
    End Sub
    ''' <summary>
    ''' Handles needs FlagButton91 to be declared WithEvents in the other part of this partial class, so
    ''' renaming or removing that control stops this file from compiling. The number comes from the
    ''' literal, not from sender, so it must be kept equal to the digits in the handler's name by
    ''' hand.
    ''' </summary>
    Private Sub bb91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton91.Click
        bb_Click(91)
    End Sub
    Private Sub bb92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton92.Click
        bb_Click(92)
    End Sub
    Private Sub bb93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton93.Click
        bb_Click(93)
    End Sub
    Private Sub bb94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton94.Click
        bb_Click(94)
    End Sub
    Private Sub bb95_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton95.Click
        bb_Click(95)
    End Sub
    Private Sub bb96_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton96.Click
        bb_Click(96)
    End Sub
    Private Sub bb97_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton97.Click
        bb_Click(97)
    End Sub
    Private Sub bb98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton98.Click
        bb_Click(98)
    End Sub
    Private Sub bb99_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton99.Click
        bb_Click(99)
    End Sub
    ''' <summary>
    ''' Index 100 writes coil 300, and the refresh that follows repaints all 128 buttons, not only
    ''' this one.
    ''' </summary>
    Private Sub bb100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton100.Click
        bb_Click(100)
    End Sub
    Private Sub bb101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton101.Click
        bb_Click(101)
    End Sub
    Private Sub bb102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton102.Click
        bb_Click(102)
    End Sub
    Private Sub bb103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton103.Click
        bb_Click(103)
    End Sub
    Private Sub bb104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton104.Click
        bb_Click(104)
    End Sub
    Private Sub bb105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton105.Click
        bb_Click(105)
    End Sub
    Private Sub bb106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton106.Click
        bb_Click(106)
    End Sub
    Private Sub bb107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton107.Click
        bb_Click(107)
    End Sub
    Private Sub bb108_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton108.Click
        bb_Click(108)
    End Sub
    Private Sub bb109_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton109.Click
        bb_Click(109)
    End Sub
    Private Sub bb110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton110.Click
        bb_Click(110)
    End Sub
    Private Sub bb111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton111.Click
        bb_Click(111)
    End Sub
    Private Sub bb112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton112.Click
        bb_Click(112)
    End Sub
    Private Sub bb113_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton113.Click
        bb_Click(113)
    End Sub
    Private Sub bb114_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton114.Click
        bb_Click(114)
    End Sub
    Private Sub bb115_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton115.Click
        bb_Click(115)
    End Sub
    Private Sub bb116_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton116.Click
        bb_Click(116)
    End Sub
    Private Sub bb117_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton117.Click
        bb_Click(117)
    End Sub
    Private Sub bb118_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton118.Click
        bb_Click(118)
    End Sub
    Private Sub bb119_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton119.Click
        bb_Click(119)
    End Sub
    Private Sub bb120_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton120.Click
        bb_Click(120)
    End Sub
    Private Sub bb121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton121.Click
        bb_Click(121)
    End Sub
    Private Sub bb122_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton122.Click
        bb_Click(122)
    End Sub
    Private Sub bb123_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton123.Click
        bb_Click(123)
    End Sub
    Private Sub bb124_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton124.Click
        bb_Click(124)
    End Sub
    Private Sub bb125_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton125.Click
        bb_Click(125)
    End Sub
    Private Sub bb126_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton126.Click
        bb_Click(126)
    End Sub
    ''' <summary>
    ''' This is the last handler. 127 is the highest slot in btn and writes coil 327.
    ''' </summary>
    Private Sub bb127_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagButton127.Click
        bb_Click(127)
    End Sub
End Class
