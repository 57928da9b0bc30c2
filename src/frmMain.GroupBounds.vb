' Lays out the main form's group boxes and RF tab by giving each control fixed pixel bounds, a
' font from the shared g_fFont* fields and, for some captions, a string from LoadLangString. Each
' Sub handles one group on its own, so they can run in any order relative to each other.
' SetGrpARModules is the only one with inputs: flgMove widens its row spacing, and m_sModuleType
' decides whether an extra RF-wait row is shown. SetGrpAO and SetGrpAI take their group width and
' left edge from m_iFraDIWidth and m_iFraDILeft as those fields stand when called.
Option Strict Off
Option Explicit On
Partial Public Class frmMain
    Inherits Form
#Region "Functions that Set Controls Bounds"
    ''' <summary>
    ''' flgMove adds iMove pixels per row below the header, so row n moves down n*iMove. With
    ''' flgMove True, cboProtocol (row 5) lands at 158 + 4*5 = 178 instead of 158. Row pitch grows
    ''' from about 28 to 32, and the checksum controls at the bottom are hidden.
    ''' </summary>
    Private Sub SetGrpARModules(ByVal flgMove As Boolean)
        Dim iMove As Integer

        If flgMove = True Then

            iMove = 4

        Else

            iMove = 0

        End If

        grpARModules.Font = g_fFontA9

        ' Labels sit about 3 to 4 pixels below the input on the same row so their text lines up
        ' with the input's text, e.g. Label3 at 50 beside cboBaudRate at 46.
        SetPos(Label4, 16, 23, 9)
        Label4.Text = LoadLangString("1000")
        SetPos(Label2, 67, 23, 9)
        SetPos(Label5, 132, 23, 9)
        SetPos(Label3, 16, 50 + iMove * 1, 9)
        Label3.Text = LoadLangString("1003")
        SetPos(Label22, 16, 78 + iMove * 2, 9)
        Label22.Text = LoadLangString("1004")
        SetPos(Label63, 16, 106 + iMove * 3, 9)
        Label63.Text = LoadLangString("1005")
        SetPos(Label24, 16, 132 + iMove * 4, 9)
        Label24.Text = LoadLangString("1006")
        SetPos(Label23, 16, 161 + iMove * 5, 9)
        Label23.Text = LoadLangString("1007")
        SetPos(Label1, 26, 214, 9)
        Label1.Text = LoadLangString("1010")
        SetPos(Label26, 9, 260, 9)
        Label26.Text = LoadLangString("1011")

        ' The address row is not shifted by iMove. cmdUp and cmdDown stack in one 17-wide column
        ' at y 18 and 30, beside txtDec.
        txtHex.SetBounds(95, 20, 34, 21)
        txtHex.Font = g_fFontA9
        txtDec.SetBounds(160, 20, 41, 21)
        txtDec.Font = g_fFontA9
        cmdUp.SetBounds(202, 18, 17, 14)
        cmdUp.Font = g_fFontA9
        cmdDown.SetBounds(202, 30, 17, 14)
        cmdDown.Font = g_fFontA9

        cboBaudRate.SetBounds(88, 46 + iMove * 1, 114, 23)
        ' Clearing the selection after SetBounds keeps the resized combo from showing its text
        ' highlighted.
        cboBaudRate.SelectionLength = 0
        cboBaudRate.Font = g_fFontA9
        cboParity.SetBounds(88, 74 + iMove * 2, 114, 23)
        cboParity.SelectionLength = 0
        cboParity.Font = g_fFontA9
        TextBox1.SetBounds(88, 103 + iMove * 3, 114, 21)
        TextBox1.Font = g_fFontA9
        cboStopBits.SetBounds(88, 129 + iMove * 4, 114, 23)
        cboStopBits.SelectionLength = 0
        cboStopBits.Font = g_fFontA9
        cboProtocol.SetBounds(88, 158 + iMove * 5, 114, 23)
        cboProtocol.Font = g_fFontA9

        ' The 3450 module gets an extra RF-wait row at row 6, which pushes the version row and
        ' update button down to row 7 (218 + 7*iMove).
        If m_sModuleType = "3450" Then

            SetPos(lblRFWait, 16, 189 + iMove * 6, 9)
            lblRFWait.Text = LoadLangString("1251")
            lblRFWait.Visible = True

            txtRFWait.SetBounds(88, 186 + iMove * 6, 89, 21)
            txtRFWait.Font = g_fFontA9
            txtRFWait.Visible = True

            ' lblMS sits just right of txtRFWait, which spans x 88 to 177, so it reads as the unit
            ' after the value.
            SetPos(lblMS, 179, 189 + iMove * 6, 9)
            lblMS.Visible = True

            SetPos(Label25, 16, 218 + iMove * 7, 9)
            Label25.Text = LoadLangString("1008")

            txtVer.SetBounds(88, 215 + iMove * 7, 50, 21)
            txtVer.Font = g_fFontA9

            cmdUpdateModuleCommParameter.SetBounds(142, 212 + iMove * 7, 60, 28)
            cmdUpdateModuleCommParameter.Font = g_fFontA9
            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate

        Else

            ' For other module types the RF-wait controls are hidden rather than moved, so nothing
            ' reserves their row.
            lblRFWait.Visible = False
            txtRFWait.Visible = False
            lblMS.Visible = False

            ' The version row is row 6 here and shifts with iMove like the rows above it.
            SetPos(Label25, 16, 191 + iMove * 6, 9)
            Label25.Text = LoadLangString("1008")

            txtVer.SetBounds(88, 188 + iMove * 6, 50, 21)
            txtVer.Font = g_fFontA9

            cmdUpdateModuleCommParameter.SetBounds(142, 185 + iMove * 6, 60, 28)
            cmdUpdateModuleCommParameter.Font = g_fFontA9
            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate

        End If

        ' These checksum controls and Label1/Label26 keep fixed positions that ignore iMove. With
        ' flgMove True on a non-3450 module the update button spans y 209 to 237, which would run
        ' into txtCSFlag at 230, so the visibility lines below hide them whenever flgMove is True.
        txtCSFlag.SetBounds(26, 230, 176, 21)
        txtCSFlag.Font = g_fFontA9
        txtCSEnable.SetBounds(137, 257, 65, 21)
        txtCSEnable.Font = g_fFontA9

        Label1.Visible = Not flgMove
        Label26.Visible = Not flgMove
        txtCSEnable.Visible = Not flgMove
        txtCSFlag.Visible = Not flgMove

        GridMapping.ColumnHeadersDefaultCellStyle.Font = g_fFontA9
        ' Setting RowTemplate affects only rows the grid creates afterwards. Rows already present
        ' keep their own style.
        GridMapping.RowTemplate.DefaultCellStyle.Font = g_fFontA9

    End Sub

    ''' <summary>
    ''' Same two-column grid as the AR module group but with a fixed 32-pixel row pitch. Each label
    ''' is 3 pixels below its text box, e.g. Label51 at 60 beside txtBaudRateTS at 57. The fields
    ''' here are read-only style text boxes rather than combos.
    ''' </summary>
    Private Sub SetWTimer()

        grpTimeSwitch.Font = g_fFontA9

        SetPos(Label52, 24, 28, 9)
        SetPos(Label50, 75, 28, 9)
        SetPos(Label48, 140, 28, 9)


        SetPos(Label51, 22, 60, 9)
        SetPos(Label47, 50, 92, 9)
        SetPos(Label46, 37, 124, 9)
        SetPos(Label43, 38, 156, 9)
        SetPos(Label45, 35, 188, 9)
        SetPos(Label44, 28, 220, 9)

        SetPos(Label58, 38, 253, 9)

        ' Inputs start at x 96, except the top hex/dec pair at 103 and 168, which line up with the
        ' header labels at 75 and 140.
        txtHexTS.SetBounds(103, 25, 34, 21)
        txtHexTS.Font = g_fFontA9
        txtDecTS.SetBounds(168, 25, 41, 21)
        txtDecTS.Font = g_fFontA9

        txtBaudRateTS.SetBounds(96, 57, 114, 21)
        txtBaudRateTS.Font = g_fFontA9
        txtParityTS.SetBounds(96, 89, 114, 21)
        txtParityTS.Font = g_fFontA9
        txtDataTS.SetBounds(96, 121, 114, 21)
        txtDataTS.Font = g_fFontA9
        txtStopTS.SetBounds(96, 153, 114, 21)
        txtStopTS.Font = g_fFontA9
        txtProtocolTS.SetBounds(96, 185, 114, 21)
        txtProtocolTS.Font = g_fFontA9
        txtVerTS.SetBounds(96, 217, 55, 21)
        txtVerTS.Font = g_fFontA9

        ' txtWriteIn has the same 55 width as txtVerTS and sits one row below it at 250, beside
        ' Label58.
        txtWriteIn.SetBounds(96, 250, 55, 21)
        txtWriteIn.Font = g_fFontA9

    End Sub

    ''' <summary>
    ''' Buttons are placed from the highest index at the left. With X starting at 32 and stepping
    ''' 39, cmdDO(7) is at 32 and cmdDO(0) at 32 + 7*39 = 305. At 40 wide, neighbours overlap by one
    ''' pixel.
    ''' </summary>
    Private Sub SetGrpDO()

        Dim X As Integer
        Dim i As Integer


        X = 32

        For i = 7 To 0 Step -1

            cmdDO(i).SetBounds(X, 19, 40, 37)
            cmdDO(i).Font = g_fFontA625

            ' Only i from 3 down to 0 passes i + 8 < 12, so the second row holds just cmdDO(11) to
            ' cmdDO(8), at x 188, 227, 266 and 305, under cmdDO(3) to cmdDO(0) on the right.
            If i + 8 < 12 Then

                cmdDO(i + 8).SetBounds(X, 55, 40, 37)
                cmdDO(i + 8).Font = g_fFontA675

            End If

            X = X + 39

        Next i

        SetPos(Label28, 368, 19, 9)
        Label28.Text = LoadLangString("1030")
        grpDO.Font = g_fFontA9
        txtDO.SetBounds(371, 37, 100, 21)
        txtDO.Font = g_fFontA9

    End Sub

    ''' <summary>
    ''' Same column pattern as SetGrpDO but with a full second row: cmdDI(15) at x 32 down to
    ''' cmdDI(8) at 305, each directly under cmdDI(i). The cmdDI array therefore needs indexes 0 to
    ''' 15.
    ''' </summary>
    Private Sub SetGrpDI()

        Dim X As Integer
        Dim i As Integer


        X = 32


        For i = 7 To 0 Step -1
            cmdDI(i).SetBounds(X, 19, 40, 37)
            cmdDI(i).Font = g_fFontA675
            cmdDI(i + 8).SetBounds(X, 55, 40, 37)
            cmdDI(i + 8).Font = g_fFontA675

            X = X + 39
        Next i

        ' The caption and value box sit past the last button column, which ends at 305 + 40 = 345.
        SetPos(Label27, 368, 19, 9)
        Label27.Text = LoadLangString("1031")
        grpDI.Font = g_fFontA9
        txtDI.SetBounds(371, 37, 100, 21)
        txtDI.Font = g_fFontA9

    End Sub

    Private Sub SetGrpAO()

        ' Width and left edge come from the DI frame fields, so this group lines up with the
        ' digital input frame. The caption is padded with a space on each side.
        grpAO.Size = New Size(m_iFraDIWidth, 51)
        grpAO.Text = " " & LoadLangString("1022") & " "
        grpAO.Left = m_iFraDILeft

        ' lblAQ0 is 3 pixels lower than txtAQ0 so the texts align. cmdAQ0 starts one pixel past
        ' the text box's right edge (61 + 52 = 113).
        lblAQ0.Location = New Point(22, 25)

        lblAQ0.Font = g_fFontT9

        txtAQ0.SetBounds(61, 22, 52, 21)
        txtAQ0.Font = g_fFontA9
        cmdAQ0.SetBounds(114, 22, 21, 21)
        cmdAQ0.Font = g_fFontA9


        ' The second channel repeats the first layout shifted 141 pixels right: labels 22→163,
        ' boxes 61→202, buttons 114→255.
        lblAQ1.Location = New Point(163, 25)
        lblAQ1.Font = g_fFontT9
        txtAQ1.SetBounds(202, 22, 52, 21)
        txtAQ1.Font = g_fFontA9
        cmdAQ1.SetBounds(255, 22, 21, 21)
        cmdAQ1.Font = g_fFontA9

    End Sub

    ''' <summary>
    ''' Channels form a 4-by-2 grid with a column pitch of 116 and a row pitch of 28. Channel n is
    ''' in column n Mod 4 and row n \ 4, so txtAI5 is at x 61 + 116 = 177, y 50.
    ''' </summary>
    Private Sub SetGrpAI()

        grpAI.Size = New Size(m_iFraDIWidth, 80)
        grpAI.Text = " " & LoadLangString("1023") & " "
        grpAI.Left = m_iFraDILeft


        lblAI0.Location = New Point(27, 25)
        lblAI0.Font = g_fFontT9

        lblAI1.Location = New Point(143, 25)
        lblAI1.Font = g_fFontT9

        lblAI2.Location = New Point(259, 25)
        lblAI2.Font = g_fFontT9

        lblAI3.Location = New Point(375, 25)
        lblAI3.Font = g_fFontT9

        lblAI4.Location = New Point(27, 53)
        lblAI4.Font = g_fFontT9

        lblAI5.Location = New Point(143, 53)
        lblAI5.Font = g_fFontT9

        lblAI6.Location = New Point(259, 53)
        lblAI6.Font = g_fFontT9

        lblAI7.Location = New Point(375, 53)
        lblAI7.Font = g_fFontT9

        txtAI0.SetBounds(61, 22, 52, 21)
        txtAI0.Font = g_fFontA9
        txtAI1.SetBounds(177, 22, 52, 21)
        txtAI1.Font = g_fFontA9
        txtAI2.SetBounds(293, 22, 52, 21)
        txtAI2.Font = g_fFontA9
        txtAI3.SetBounds(409, 22, 52, 21)
        txtAI3.Font = g_fFontA9
        txtAI4.SetBounds(61, 50, 52, 21)
        txtAI4.Font = g_fFontA9
        txtAI5.SetBounds(177, 50, 52, 21)
        txtAI5.Font = g_fFontA9
        txtAI6.SetBounds(293, 50, 52, 21)
        txtAI6.Font = g_fFontA9
        txtAI7.SetBounds(409, 50, 52, 21)
        txtAI7.Font = g_fFontA9

        ' The burn-out group reuses the first three column positions of the AI grid for signals 4
        ' to 6, so each signal sits under its AI channel in the frame above.
        grpAI_BurnOutSignal.Size = New Size(m_iFraDIWidth, 51)
        grpAI_BurnOutSignal.Left = m_iFraDILeft


        lblAI_BO_Signal4.Location = New Point(27, 25)
        lblAI_BO_Signal5.Location = New Point(143, 25)
        lblAI_BO_Signal6.Location = New Point(259, 25)
        lblAI_BO_Signal4.Font = g_fFontT9
        lblAI_BO_Signal5.Font = g_fFontT9
        lblAI_BO_Signal6.Font = g_fFontT9

        txtAI_BO_Signal4.SetBounds(61, 22, 52, 21)
        txtAI_BO_Signal4.Font = g_fFontA9
        txtAI_BO_Signal5.SetBounds(177, 22, 52, 21)
        txtAI_BO_Signal5.Font = g_fFontA9
        txtAI_BO_Signal6.SetBounds(293, 22, 52, 21)
        txtAI_BO_Signal6.Font = g_fFontA9

    End Sub

    ''' <summary>
    ''' The five playback buttons are 32 wide on a 31-pixel step from x 144, so each overlaps the
    ''' previous one by a pixel. Label34 and cmdAudioSettings sit to their right.
    ''' </summary>
    Private Sub SetGrpAudio()

        SetPos(Label35, 23, 28, 9)

        txtSection.SetBounds(79, 25, 54, 21)
        txtSection.Font = g_fFontA9

        cmdPlaySec.SetBounds(144, 19, 32, 32)
        cmdCycle.SetBounds(175, 19, 32, 32)
        cmdStopSec.SetBounds(206, 19, 32, 32)
        cmdLouder.SetBounds(237, 19, 32, 32)
        cmdSofter.SetBounds(268, 19, 32, 32)
        SetPos(Label34, 342, 28, 9)
        cmdAudioSettings.SetBounds(436, 19, 32, 32)

        grpAudio.Font = g_fFontA9

    End Sub

    ''' <summary>
    ''' Lays out several RF pages whose controls reuse the same coordinates. SetBounds and Location
    ''' are relative to each control's parent, so the repeated values place each set at the same
    ''' spot within its own container.
    ''' </summary>
    Private Sub SetSSTabRFValue()


        SSTabRFValue.Font = g_fFontA9


        ' Header labels run across at roughly a 49-pixel pitch, over the counter boxes that begin
        ' at x 17.
        SetPos(Label68, 24, 10, 8)
        SetPos(Label69, 74, 10, 8)
        SetPos(Label70, 123, 10, 8)
        SetPos(Label66, 172, 10, 8)
        SetPos(Label71, 221, 10, 8)
        SetPos(Label67, 269, 10, 8)
        SetPos(Label65, 318, 10, 8)
        SetPos(Label64, 367, 10, 8)

        SetPos(Label73, 21, 53, 8)
        SetPos(Label74, 70, 53, 8)
        SetPos(Label75, 119, 53, 8)
        SetPos(Label77, 168, 53, 8)
        SetPos(Label76, 217, 53, 8)
        SetPos(Label78, 266, 53, 8)
        SetPos(Label79, 319, 53, 8)
        SetPos(Label80, 367, 53, 8)

        ' Counters are placed highest index first: txtCounter7 at x 17 down to txtCounter0 at 17 +
        ' 7*49 = 360, and the second row holds 15 down to 8. This is the same right-to-left order
        ' as the DO and DI buttons.
        txtCounter7.SetBounds(17, 27, 42, 20)
        txtCounter7.Font = g_fFontA8
        txtCounter6.SetBounds(66, 27, 42, 20)
        txtCounter6.Font = g_fFontA8
        txtCounter5.SetBounds(115, 27, 42, 20)
        txtCounter5.Font = g_fFontA8
        txtCounter4.SetBounds(164, 27, 42, 20)
        txtCounter4.Font = g_fFontA8
        txtCounter3.SetBounds(213, 27, 42, 20)
        txtCounter3.Font = g_fFontA8
        txtCounter2.SetBounds(262, 27, 42, 20)
        txtCounter2.Font = g_fFontA8
        txtCounter1.SetBounds(311, 27, 42, 20)
        txtCounter1.Font = g_fFontA8
        txtCounter0.SetBounds(360, 27, 42, 20)
        txtCounter0.Font = g_fFontA8

        txtCounter15.SetBounds(17, 69, 42, 20)
        txtCounter15.Font = g_fFontA8
        txtCounter14.SetBounds(66, 69, 42, 20)
        txtCounter14.Font = g_fFontA8
        txtCounter13.SetBounds(115, 69, 42, 20)
        txtCounter13.Font = g_fFontA8
        txtCounter12.SetBounds(164, 69, 42, 20)
        txtCounter12.Font = g_fFontA8
        txtCounter11.SetBounds(213, 69, 42, 20)
        txtCounter11.Font = g_fFontA8
        txtCounter10.SetBounds(262, 69, 42, 20)
        txtCounter10.Font = g_fFontA8
        txtCounter9.SetBounds(311, 69, 42, 20)
        txtCounter9.Font = g_fFontA8
        txtCounter8.SetBounds(360, 69, 42, 20)
        txtCounter8.Font = g_fFontA8

        ' Every settings/more-info pair sits at x 419 and 459 on its page, right of the last box
        ' column, which ends at 402.
        cmdRFSettings1.SetBounds(419, 35, 31, 31)
        btnRFMoreInfo1.SetBounds(459, 35, 31, 31)

        SetPos(Label90, 24, 10, 8)
        SetPos(Label91, 74, 10, 8)
        SetPos(Label92, 123, 10, 8)
        SetPos(Label94, 172, 10, 8)
        SetPos(Label93, 221, 10, 8)
        SetPos(Label95, 269, 10, 8)
        SetPos(Label96, 318, 10, 8)
        SetPos(Label97, 367, 10, 8)

        SetPos(Label82, 21, 53, 8)
        SetPos(Label83, 70, 53, 8)
        SetPos(Label84, 119, 53, 8)
        SetPos(Label86, 168, 53, 8)
        SetPos(Label85, 217, 53, 8)
        SetPos(Label87, 266, 53, 8)
        SetPos(Label88, 319, 53, 8)
        SetPos(Label89, 367, 53, 8)

        ' Timer boxes repeat the counter grid exactly, with index 7 at the left and 8 at the far
        ' right of row two.
        txtTimer7.SetBounds(17, 27, 42, 20)
        txtTimer7.Font = g_fFontA8
        txtTimer6.SetBounds(66, 27, 42, 20)
        txtTimer6.Font = g_fFontA8
        txtTimer5.SetBounds(115, 27, 42, 20)
        txtTimer5.Font = g_fFontA8
        txtTimer4.SetBounds(164, 27, 42, 20)
        txtTimer4.Font = g_fFontA8
        txtTimer3.SetBounds(213, 27, 42, 20)
        txtTimer3.Font = g_fFontA8
        txtTimer2.SetBounds(262, 27, 42, 20)
        txtTimer2.Font = g_fFontA8
        txtTimer1.SetBounds(311, 27, 42, 20)
        txtTimer1.Font = g_fFontA8
        txtTimer0.SetBounds(360, 27, 42, 20)
        txtTimer0.Font = g_fFontA8

        txtTimer15.SetBounds(17, 69, 42, 20)
        txtTimer15.Font = g_fFontA8
        txtTimer14.SetBounds(66, 69, 42, 20)
        txtTimer14.Font = g_fFontA8
        txtTimer13.SetBounds(115, 69, 42, 20)
        txtTimer13.Font = g_fFontA8
        txtTimer12.SetBounds(164, 69, 42, 20)
        txtTimer12.Font = g_fFontA8
        txtTimer11.SetBounds(213, 69, 42, 20)
        txtTimer11.Font = g_fFontA8
        txtTimer10.SetBounds(262, 69, 42, 20)
        txtTimer10.Font = g_fFontA8
        txtTimer9.SetBounds(311, 69, 42, 20)
        txtTimer9.Font = g_fFontA8
        txtTimer8.SetBounds(360, 69, 42, 20)
        txtTimer8.Font = g_fFontA8

        cmdRFSettings2.SetBounds(419, 35, 31, 31)
        btnRFMoreInfo2.SetBounds(459, 35, 31, 31)

        ' GroupBox5, GroupBox7 and GroupBox8 all start at (14, 7) with height 80. Inside each one
        ' the option buttons are at y 24 and 47 and the Restore/Update pair is stacked at y 16 and
        ' 44.
        GroupBox5.SetBounds(14, 7, 251, 80)
        GroupBox5.Font = g_fFontA9

        optKeepRFValue.SetBounds(23, 24, 130, 19)
        optKeepRFValue.Font = g_fFontA9

        optClearRFValue.SetBounds(23, 47, 131, 19)
        optClearRFValue.Font = g_fFontA9

        cmdRFRestore.SetBounds(170, 16, 61, 26)
        cmdRFRestore.Font = g_fFontA9
        ' Restore and Update captions come from the shared g_strCmdRestore and g_strCmdUpdate
        ' strings, so every such pair on the form shows the same text.
        cmdRFRestore.Text = g_strCmdRestore

        cmdRFUpdate.SetBounds(170, 44, 61, 26)
        cmdRFUpdate.Font = g_fFontA9
        cmdRFUpdate.Text = g_strCmdUpdate


        GroupBox6.SetBounds(278, 7, 122, 80)
        GroupBox6.Font = g_fFontA9

        cmdRFRun.SetBounds(17, 26, 42, 38)
        cmdRFRun.Font = g_fFontA8

        cmdRFStop.SetBounds(64, 26, 42, 38)
        cmdRFStop.Font = g_fFontA8

        cmdRFSettings3.SetBounds(419, 35, 31, 31)
        btnRFMoreInfo3.SetBounds(459, 35, 31, 31)

        GroupBox7.SetBounds(14, 7, 251, 80)
        GroupBox7.Font = g_fFontA9

        optLogicalGate.SetBounds(23, 24, 127, 19)
        optLogicalGate.Font = g_fFontA9

        optSpecial.SetBounds(23, 47, 101, 19)
        optSpecial.Font = g_fFontA9

        cmdRFControlModeRestore.SetBounds(170, 16, 61, 26)
        cmdRFControlModeRestore.Font = g_fFontA9
        cmdRFControlModeRestore.Text = g_strCmdRestore


        cmdRFControlModeUpdate.SetBounds(170, 44, 61, 26)
        cmdRFControlModeUpdate.Font = g_fFontA9
        cmdRFControlModeUpdate.Text = g_strCmdUpdate


        ' This page has no settings button, and its more-info button sits at 425, 32 rather than
        ' the 459, 35 spot used on the other pages.
        GroupBox1.SetBounds(278, 7, 97, 80)
        GroupBox1.Font = g_fFontA9

        cmdRFWrite.SetBounds(27, 26, 42, 38)
        cmdRFWrite.Font = g_fFontA8

        btnRFMoreInfo4.SetBounds(425, 32, 31, 31)

        GroupBox8.SetBounds(14, 7, 272, 80)
        GroupBox8.Font = g_fFontA9

        optRunWithButton.SetBounds(23, 24, 139, 19)
        optRunWithButton.Font = g_fFontA9

        optRunWithoutButton.SetBounds(23, 47, 156, 19)
        optRunWithoutButton.Font = g_fFontA9

        ' GroupBox8 is 21 pixels wider than GroupBox5 and GroupBox7 because of its longer option
        ' captions. Its Restore/Update buttons therefore move right to x 190.
        cmdRFButtonRestore.SetBounds(190, 16, 61, 26)
        cmdRFButtonRestore.Font = g_fFontA9
        cmdRFButtonRestore.Text = g_strCmdRestore

        cmdRFButtonUpdate.SetBounds(190, 44, 61, 26)
        cmdRFButtonUpdate.Font = g_fFontA9
        cmdRFButtonUpdate.Text = g_strCmdUpdate

        cmdRFSettings5.SetBounds(419, 35, 31, 31)
        btnRFMoreInfo5.SetBounds(459, 35, 31, 31)

    End Sub
#End Region

End Class
