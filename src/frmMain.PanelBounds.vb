' Lays out the main form's controls at fixed pixel positions, gives them the shared g_fFont fonts
' and fills captions with strings from LoadLangString. Most single controls go through SetPos,
' which can swap the font and then moves only the top-left corner; SetBounds calls set the size as
' well. SetMisc places panDetailedDesc relative to cmdDetailedDesc, so SetPicMonitorAll must run
' before SetMisc. All positions are relative to each control's parent, so the same small offsets
' recur inside different group boxes.
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' obj is late-bound, so Font, Left and Top are resolved at run time and any object passed must
    ''' expose them. size 8 picks g_fFontA8 and 9 (the default) picks g_fFontA9; any other value
    ''' leaves the font unchanged and only moves the control. Width and Height are not touched. For
    ''' example, SetPos(lblP1, 135, 26, 8) gives g_fFontA8 and a top-left corner of (135, 26).
    ''' </summary>
    Private Sub SetPos(ByRef obj As Object, ByVal x As Integer, ByVal y As Integer, Optional ByVal size As Integer = 9)
        If size = 8 Then
            obj.Font = g_fFontA8
        ElseIf size = 9 Then
            obj.Font = g_fFontA9
        End If

        obj.Left = x
        obj.Top = y
    End Sub
    Private Sub SetMisc()
        Dim objCont As System.Windows.Forms.Control

        MenuStrip1.Font = g_fFontA9

        SetPos(OSLabel, 30, 45)
        OSLabel.Text = LoadLangString("0040")

        SetPos(lblSupport, 30, 65)
        lblSupport.Text = LoadLangString("0041")

        SetPos(lbl_Controller, 30, 100)
        lbl_Controller.Text = LoadLangString("0042")

        ' Model labels form a grid with columns at x = 60, 120, 180, 240 and 300 and rows 15
        ' pixels apart. Each section heading sits at x = 30, 30 pixels below the previous
        ' section's last row: the last row at 175 puts the next heading at 205.
        SetPos(Model1188Label, 60, 115)
        SetPos(Model1189Label, 120, 115)
        SetPos(lbl_2188, 60, 130)
        SetPos(lbl_2189, 120, 130)
        SetPos(lbl_5188, 60, 145)
        SetPos(lbl_5189, 120, 145)
        SetPos(lbl_5190, 180, 145)
        SetPos(lbl_5191, 240, 145)
        SetPos(lbl_5288, 60, 160)
        SetPos(lbl_5289, 120, 160)
        SetPos(lbl_5290, 180, 160)
        SetPos(lbl_6188, 60, 175)
        SetPos(lbl_6189, 120, 175)

        SetPos(lbl_1000, 30, 205)
        lbl_1000.Text = LoadLangString("0043")
        SetPos(Model1010Label, 60, 220)
        SetPos(Model1051Label, 60, 235)
        SetPos(lbl_1055, 120, 235)
        SetPos(lbl_1055S, 180, 235)
        SetPos(lbl_1057, 240, 235)
        SetPos(lbl_1058, 300, 235)
        SetPos(lbl_1060, 60, 250)
        SetPos(lbl_1068, 120, 250)
        SetPos(lbl_1069, 180, 250)

        SetPos(lbl_3000, 30, 280)
        lbl_3000.Text = LoadLangString("0048")
        SetPos(lbl_3016, 60, 295)
        SetPos(Model3016ULabel, 120, 295)
        SetPos(lbl_3450, 60, 310)

        SetPos(lbl_4000, 30, 340)
        lbl_4000.Text = LoadLangString("0049")
        SetPos(lbl_4848, 60, 355)


        ' Left-column group boxes stack with 5-pixel gaps: grpModbus ends at 18 + 50 = 68, so
        ' grpStationNo starts at 73; it ends at 153, so grpSettings starts at 158, and so on down
        ' to grpDelay at 299.
        grpModbus.SetBounds(23, 18, 203, 50)
        grpModbus.Font = g_fFontA9

        chkModbus0.SetBounds(32, 23, 51, 19)
        chkModbus0.Font = g_fFontA9
        chkModbus1.SetBounds(114, 23, 56, 19)
        chkModbus1.Font = g_fFontA9

        grpStationNo.SetBounds(23, 73, 203, 80)
        grpStationNo.Font = g_fFontA9
        ' Group captions get one space on each side of the localized string.
        grpStationNo.Text = " " & LoadLangString("0051") & " "

        SetPos(Label7, 24, 25)
        Label7.Text = LoadLangString("0055")

        SetPos(Label6, 24, 52)
        Label6.Text = LoadLangString("0056")

        ' The caption labels beside these boxes use a Top a few pixels greater (25 versus 22, 52
        ' versus 49).
        txtStation0.SetBounds(62, 22, 41, 21)
        txtStation0.Font = g_fFontA9
        txtStation1.SetBounds(62, 49, 41, 21)
        txtStation1.Font = g_fFontA9

        SetPos(lblHex0, 112, 26)
        SetPos(lblHex1, 112, 52)

        grpSettings.SetBounds(23, 158, 203, 76)
        grpSettings.Font = g_fFontA9
        grpSettings.Text = " " & LoadLangString("0052") & " "

        ' Six radio buttons in a 3 by 2 grid: columns at 19, 78 and 137 (59 apart) and rows at 21
        ' and 46.
        SetPos(radSettings0, 19, 21)
        SetPos(radSettings1, 78, 21)
        SetPos(radSettings2, 137, 21)
        SetPos(radSettings3, 19, 46)
        SetPos(radSettings4, 78, 46)
        SetPos(radSettings5, 137, 46)


        grpBaudRate.SetBounds(236, 18, 203, 217)
        grpBaudRate.Font = g_fFontA9
        grpBaudRate.Text = " " & LoadLangString("0054") & " "

        ' chkBaudRate0 to 6 form the left column at x = 26, and 7 to 15 the right column at x =
        ' 109. Widths grow from 54 to 75 for the later boxes.
        chkBaudRate0.SetBounds(26, 25, 54, 19)
        chkBaudRate0.Font = g_fFontA9

        chkBaudRate1.SetBounds(26, 51, 54, 19)
        chkBaudRate1.Font = g_fFontA9
        chkBaudRate2.SetBounds(26, 77, 54, 19)
        chkBaudRate2.Font = g_fFontA9
        chkBaudRate3.SetBounds(26, 103, 54, 19)
        chkBaudRate3.Font = g_fFontA9
        chkBaudRate4.SetBounds(26, 129, 61, 19)
        chkBaudRate4.Font = g_fFontA9
        chkBaudRate5.SetBounds(26, 155, 61, 19)
        chkBaudRate5.Font = g_fFontA9
        chkBaudRate6.SetBounds(26, 181, 61, 19)
        chkBaudRate6.Font = g_fFontA9

        chkBaudRate7.SetBounds(109, 25, 61, 19)
        chkBaudRate7.Font = g_fFontA9
        chkBaudRate8.SetBounds(109, 51, 61, 19)
        chkBaudRate8.Font = g_fFontA9
        chkBaudRate9.SetBounds(109, 77, 68, 19)
        chkBaudRate9.Font = g_fFontA9
        chkBaudRate10.SetBounds(109, 103, 68, 19)
        chkBaudRate10.Font = g_fFontA9
        chkBaudRate11.SetBounds(109, 129, 68, 19)
        chkBaudRate11.Font = g_fFontA9
        chkBaudRate12.SetBounds(109, 155, 68, 19)
        chkBaudRate12.Font = g_fFontA9
        chkBaudRate13.SetBounds(109, 175, 75, 19)
        chkBaudRate13.Font = g_fFontA9
        chkBaudRate14.SetBounds(109, 204, 75, 19)
        chkBaudRate14.Font = g_fFontA9
        chkBaudRate15.SetBounds(109, 233, 75, 19)
        chkBaudRate15.Font = g_fFontA9

        grpTimeout.SetBounds(23, 239, 203, 55)
        grpTimeout.Font = g_fFontA9
        grpTimeout.Text = " " & LoadLangString("0053") & " "
        txtTimeout.SetBounds(45, 22, 52, 21)
        txtTimeout.Font = g_fFontA9
        SetPos(lblMSec1, 102, 25)

        grpDelay.SetBounds(23, 299, 203, 55)
        grpDelay.Font = g_fFontA9
        grpDelay.Text = " " & LoadLangString("0057") & " "
        txtDelay.SetBounds(45, 22, 52, 21)
        txtDelay.Font = g_fFontA9
        SetPos(lblMSec2, 102, 25)

        ' Only direct children are visited. Nested controls get g_fFontA9 only through Windows
        ' Forms' ambient font inheritance, and only if they have no font of their own.
        For Each objCont In picNone.Controls
            objCont.Font = g_fFontA9
        Next

        For Each objCont In panDetailedDesc.Controls
            objCont.Font = g_fFontA9
        Next

        ' Label pairs form a two-column table of 14 rows. Left cells are 63 wide at x = 0 and
        ' right cells 207 wide at x = 62, so the columns overlap by one pixel. Rows step by 19
        ' with height 20, so they also overlap by one pixel. Only the right cells get text, keys
        ' "1080" to "1093".
        Label144.SetBounds(0, 0, 63, 20)
        Label143.SetBounds(62, 0, 207, 20)
        Label143.Text = LoadLangString("1080")
        Label142.SetBounds(0, 19, 63, 20)
        Label141.SetBounds(62, 19, 207, 20)
        Label141.Text = LoadLangString("1081")
        Label140.SetBounds(0, 38, 63, 20)
        Label139.SetBounds(62, 38, 207, 20)
        Label139.Text = LoadLangString("1082")
        Label138.SetBounds(0, 57, 63, 20)
        Label137.SetBounds(62, 57, 207, 20)
        Label137.Text = LoadLangString("1083")
        Label136.SetBounds(0, 76, 63, 20)
        Label135.SetBounds(62, 76, 207, 20)
        Label135.Text = LoadLangString("1084")
        Label134.SetBounds(0, 95, 63, 20)
        Label133.SetBounds(62, 95, 207, 20)
        Label133.Text = LoadLangString("1085")
        Label132.SetBounds(0, 114, 63, 20)
        Label131.SetBounds(62, 114, 207, 20)
        Label131.Text = LoadLangString("1086")
        Label130.SetBounds(0, 133, 63, 20)
        Label129.SetBounds(62, 133, 207, 20)
        Label129.Text = LoadLangString("1087")
        Label128.SetBounds(0, 152, 63, 20)
        Label127.SetBounds(62, 152, 207, 20)
        Label127.Text = LoadLangString("1088")
        Label126.SetBounds(0, 171, 63, 20)
        Label125.SetBounds(62, 171, 207, 20)
        Label125.Text = LoadLangString("1089")
        Label124.SetBounds(0, 190, 63, 20)
        Label123.SetBounds(62, 190, 207, 20)
        Label123.Text = LoadLangString("1090")
        Label122.SetBounds(0, 209, 63, 20)
        Label121.SetBounds(62, 209, 207, 20)
        Label121.Text = LoadLangString("1091")
        Label120.SetBounds(0, 228, 63, 20)
        Label119.SetBounds(62, 228, 207, 20)
        Label119.Text = LoadLangString("1092")
        Label21.SetBounds(0, 247, 63, 20)
        Label20.SetBounds(62, 247, 207, 20)
        Label20.Text = LoadLangString("1093")

        ' These match the table's extent: 62 + 207 = 269 wide and 247 + 20 = 267 high.
        panDetailedDesc.Width = 269
        panDetailedDesc.Height = 267
        ' The panel takes cmdDetailedDesc's current position, so it lands in the right place only
        ' if SetPicMonitorAll has already placed that button.
        panDetailedDesc.Left = cmdDetailedDesc.Left
        ' With cmdDetailedDesc at Top 4 and height 31, the panel starts at 61, which is 26 pixels
        ' below the button's bottom edge.
        panDetailedDesc.Top = cmdDetailedDesc.Top + 57

        Status1.Font = g_fFontA9

        Status2.Font = g_fFontA9
        Status3.Font = g_fFontA9
        Status4.Font = g_fFontA9
        Status5.Font = g_fFontA9

        TreeView1.Font = g_fFontA9
        SSTabModule.Font = g_fFontA9
    End Sub
    ''' <summary>
    ''' Stacks six Ethernet group boxes at x = 23, 230 wide, with 9-pixel gaps. grpEthernet0 ends at
    ''' 18 + 56 = 74 and grpEthernet1 starts at 83; the last box starts at 445. grpEthernet1 gets no
    ''' caption here.
    ''' </summary>
    Private Sub SetGrpEthernet()
        grpEthernet0.SetBounds(23, 18, 230, 56)
        grpEthernet0.Font = g_fFontA9
        grpEthernet0.Text = " " & LoadLangString("0060") & " "
        cboConnection.SetBounds(12, 20, 207, 23)
        ' Clears any highlighted text in the combo's edit portion.
        cboConnection.SelectionLength = 0

        grpEthernet1.SetBounds(23, 83, 230, 50)
        grpEthernet1.Font = g_fFontA9
        ' Unlike their counterparts in SetMisc, these check boxes and the station text boxes get
        ' no font here.
        chkModbusE0.SetBounds(46, 21, 51, 19)
        chkModbusE1.SetBounds(128, 21, 56, 19)

        grpEthernet2.SetBounds(23, 142, 230, 80)
        grpEthernet2.Font = g_fFontA9
        grpEthernet2.Text = " " & LoadLangString("0051") & " "

        SetPos(Label14, 34, 25)
        Label14.Text = LoadLangString("0055")
        SetPos(Label13, 34, 52)
        Label13.Text = LoadLangString("0056")

        txtStationE0.SetBounds(72, 22, 41, 21)
        txtStationE1.SetBounds(72, 49, 41, 21)

        SetPos(lblHexE0, 122, 26)
        SetPos(lblHexE1, 122, 52)

        grpEthernet3.SetBounds(23, 231, 230, 141)
        grpEthernet3.Font = g_fFontA9
        grpEthernet3.Text = " " & LoadLangString("1202") & " "

        SetPos(lblIP, 23, 24)
        lblIP.Text = LoadLangString("1203")
        SetPos(lblPortTx, 11, 53)
        lblPortTx.Text = LoadLangString("1204")
        ' lblPortTx and lblPortRx share string "1204"; lblTx and lblRx beside the port boxes tell
        ' the two rows apart.
        SetPos(lblPortRx, 11, 80)
        lblPortRx.Text = LoadLangString("1204")
        SetPos(lblTimeoutConnect, 9, 108)
        lblTimeoutConnect.Text = LoadLangString("1205")

        ' The four octet boxes, each 23 wide and 26 apart, lie inside txtServerIP's span of 114 to
        ' 217. The lblP1 to lblP3 labels at 135, 161 and 187 fall in the gaps between them and use
        ' the size-8 font.
        txtServerIP.SetBounds(114, 22, 103, 21)
        txtIP1.SetBounds(115, 25, 23, 14)
        txtIP1.Font = g_fFontA9
        txtIP2.SetBounds(141, 25, 23, 14)
        txtIP2.Font = g_fFontA9
        txtIP3.SetBounds(167, 25, 23, 14)
        txtIP3.Font = g_fFontA9
        txtIP4.SetBounds(193, 25, 23, 14)
        txtIP4.Font = g_fFontA9
        SetPos(lblP1, 135, 26, 8)
        SetPos(lblP2, 161, 26, 8)
        SetPos(lblP3, 187, 26, 8)

        txtPortTx.SetBounds(114, 50, 52, 21)
        txtPortRx.SetBounds(114, 78, 52, 21)
        txtTimeoutConnect.SetBounds(114, 106, 52, 21)
        SetPos(lblTx, 170, 53)
        ' This must follow SetPos, because SetPos's default size 9 first assigns g_fFontA9, and
        ' this line replaces it with g_fFontC9. Reversing the two calls would leave g_fFontA9.
        lblTx.Font = g_fFontC9
        SetPos(lblRx, 170, 80)
        lblRx.Font = g_fFontC9
        SetPos(lblMSec3, 170, 108)

        grpEthernet4.SetBounds(23, 381, 230, 55)
        grpEthernet4.Font = g_fFontA9
        grpEthernet4.Text = " " & LoadLangString("0053") & " "
        txtTimeoutEthernet.SetBounds(59, 22, 52, 21)
        SetPos(lblMSec4, 115, 25)

        grpEthernet5.SetBounds(23, 445, 230, 55)
        grpEthernet5.Font = g_fFontA9
        grpEthernet5.Text = " " & LoadLangString("0057") & " "
        txtDelayEthernet.SetBounds(59, 22, 52, 21)
        SetPos(lblMSec5, 115, 25)

    End Sub
    ''' <summary>
    ''' Four 31 by 31 buttons at x = 5, 36, 67 and 98 sit edge to edge, each with a tooltip from a
    ''' global string. The interval box and the sec/min options follow on the same row, and the grid
    ''' starts just below the buttons at y = 38. cmdDetailedDesc's final position is what SetMisc
    ''' reads.
    ''' </summary>
    Private Sub SetPicMonitorAll()
        cmdDetailedDesc.SetBounds(5, 4, 31, 31)
        cmdDetailedDesc.Font = g_fFontA9
        ToolTip1.SetToolTip(cmdDetailedDesc, g_strDBDesc)
        cmdDataBase.SetBounds(36, 4, 31, 31)
        ToolTip1.SetToolTip(cmdDataBase, g_strDBSearch)
        cmdDBStop.SetBounds(67, 4, 31, 31)
        ToolTip1.SetToolTip(cmdDBStop, g_strDBStopInsert)
        cmdDBWrite.SetBounds(98, 4, 31, 31)
        ToolTip1.SetToolTip(cmdDBWrite, g_strDBInsertData)

        txtInterval.SetBounds(134, 9, 30, 21)
        txtInterval.Font = g_fFontA9
        SetPos(optSec, 169, 10)
        SetPos(optMin, 214, 10)

        SetPos(lblMsgDB, 300, 12)
        lblMsgDB.Text = LoadLangString("9023")

        ' SetPos also assigns g_fFontA9 to the grid's own Font. The header and row-template styles
        ' are set separately, and the row template affects only rows created after this point.
        SetPos(GridMonitorAll, 5, 38)
        With GridMonitorAll
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .RowTemplate.DefaultCellStyle.Font = g_fFontA9
            ' Columns(0) through (13) must already exist or indexing throws. The widths add up to
            ' 740 pixels.
            .Columns(0).Width = 30
            .Columns(1).Width = 35
            .Columns(2).Width = 55
            .Columns(3).Width = 90
            .Columns(4).Width = 90
            .Columns(5).Width = 60
            .Columns(6).Width = 30
            .Columns(7).Width = 30
            .Columns(8).Width = 60
            .Columns(9).Width = 30
            .Columns(10).Width = 30
            .Columns(11).Width = 60
            .Columns(12).Width = 60
            .Columns(13).Width = 80
        End With

    End Sub
    ''' <summary>
    ''' Caption labels run down x = 24 about 35 pixels apart, from 32 to 242. The text boxes at x =
    ''' 96 sit a few pixels higher, each on its label's row. The first row instead holds txtHex1188
    ''' and txtDec1188, which follow Label109 at x = 75 and Label108 at x = 140; neither of those
    ''' two labels gets text here.
    ''' </summary>
    Private Sub SetGrpARController()
        grpARController.Font = g_fFontA9

        SetPos(Label111, 24, 32)
        Label111.Text = LoadLangString("1000")
        SetPos(Label109, 75, 32)
        SetPos(Label108, 140, 32)
        SetPos(Label110, 24, 67)
        Label110.Text = LoadLangString("1003")
        SetPos(Label107, 24, 101)
        Label107.Text = LoadLangString("1004")
        SetPos(Label106, 24, 137)
        Label106.Text = LoadLangString("1005")
        SetPos(Label103, 24, 172)
        Label103.Text = LoadLangString("1006")
        SetPos(Label105, 24, 207)
        Label105.Text = LoadLangString("1007")
        SetPos(Label104, 24, 242)
        Label104.Text = LoadLangString("1008")

        txtHex1188.SetBounds(103, 29, 34, 21)
        txtHex1188.Font = g_fFontA9
        txtDec1188.SetBounds(168, 29, 41, 21)
        txtDec1188.Font = g_fFontA9
        txtBaudRate1188.SetBounds(96, 64, 114, 21)
        txtBaudRate1188.Font = g_fFontA9
        txtParity1188.SetBounds(96, 99, 114, 21)
        txtParity1188.Font = g_fFontA9
        txtData1188.SetBounds(96, 134, 114, 21)
        txtData1188.Font = g_fFontA9
        txtStop1188.SetBounds(96, 169, 114, 21)
        txtStop1188.Font = g_fFontA9
        txtProtocol1188.SetBounds(96, 204, 114, 21)
        txtProtocol1188.Font = g_fFontA9
        txtVer1188.SetBounds(96, 239, 55, 21)
        txtVer1188.Font = g_fFontA9

    End Sub
End Class
