' Prepares the analog output module form each time it loads. On a first load (g_flgReloadFrom
' False) it attaches the form to the main MDI window, gathers designer controls into
' channel-indexed arrays, lays out the two eight-row AQ grids and applies localized captions and
' fonts. On every load it then parses the selected tree node to decide whether the editing
' controls are enabled, shows the connection settings on the main status bar, and reads the
' module's serial number with a Modbus 03h request over RTU or ASCII, chosen by g_sProtocol. Next
' it reads the communication parameters, uses g_strErrMessage to either show polling or clear the
' form, reads the CFS, POAO, Enabled and Misc settings and the second grid, and starts
' TimerSearch. Painting of the main window and the wait cursor stay held for the whole handler,
' and m_flgLoaded is set only after everything else has run.
Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

#Region "Form Event"
    ''' <summary>
    ''' Runs as the form's Load event on the UI thread; the Modbus and Read* calls below return
    ''' their results directly, so the window stays blocked until every one of them has returned.
    ''' </summary>
    Private Sub AnalogOutputForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iSelStart As Integer
        Dim sModuleNo As String
        Dim sHex1, sHex2, sHex3, sHex4, sHex5, sHex6 As String
        Dim i, j As Integer
        Dim strAddress As String
        Dim rowGridAQ1 As DataGridViewRow
        Dim iTemp As Integer
        Dim rowGridAQ2 As DataGridViewRow

        ' Both the form and the tree window show the wait cursor for the whole load; both are set
        ' back to Default only after the last read at the end of the handler.
        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor

        ' LockWindowUpdate is the Win32 call that stops a window from painting; passing the main
        ' MDI window's handle holds its redraw until LockWindowUpdate(0) near the end, so the many
        ' font, caption, grid and value changes appear at once.
        LockWindowUpdate(frmMainMDI.Handle.ToInt64)

        ' Adding the scroll bar's current value gives each panel's Top as it would be with the
        ' scroll bar at zero. For example, a Top of 40 while scrolled by 100 stores 140.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop6 = SSTabAQ.Top + VScrollBar1.Value
        iTop7 = SSTabAnalog.Top + VScrollBar1.Value

        ' The one-time setup runs only when g_flgReloadFrom is False; on a reload it is skipped,
        ' but everything after End If (enabling, status bar, serial number and all setting reads)
        ' still runs.
        If g_flgReloadFrom = False Then
            Me.MdiParent = frmMainMDI

            ' Pins the picture box at a fixed offset of (3, 5) inside its container.
            Me.picModule.Location = New System.Drawing.Point(3, 5)

            '**************************************
            'Setup Tab Enable / Disalbe Page
            '**************************************

            'tab 1
            Me.optAQnABDCFS(0) = Me.optAQ0ABDCFS
            ' Slot N of each array holds the designer control for channel N, starting with slot 0
            ' just above, so code that works by channel index reaches the matching option button;
            ' the second array on each tab holds the options whose names carry an extra 1.
            Me.optAQnABDCFS(1) = Me.optAQ1ABDCFS
            Me.optAQnABDCFS(2) = Me.optAQ2ABDCFS
            Me.optAQnABDCFS(3) = Me.optAQ3ABDCFS
            Me.optAQn1ABDCFS(0) = Me.optAQ01ABDCFS
            Me.optAQn1ABDCFS(1) = Me.optAQ11ABDCFS
            Me.optAQn1ABDCFS(2) = Me.optAQ21ABDCFS
            Me.optAQn1ABDCFS(3) = Me.optAQ31ABDCFS

            'tab 2
            Me.optAQnABDPOAO(0) = Me.optAQ0ABDPOAO
            Me.optAQnABDPOAO(1) = Me.optAQ1ABDPOAO
            Me.optAQnABDPOAO(2) = Me.optAQ2ABDPOAO
            Me.optAQnABDPOAO(3) = Me.optAQ3ABDPOAO
            Me.optAQn1ABDPOAO(0) = Me.optAQ01ABDPOAO
            Me.optAQn1ABDPOAO(1) = Me.optAQ11ABDPOAO
            Me.optAQn1ABDPOAO(2) = Me.optAQ21ABDPOAO
            Me.optAQn1ABDPOAO(3) = Me.optAQ31ABDPOAO

            ' The eight PMW check boxes and the four A/B phase check boxes are grouped the same
            ' way, indexed by channel.
            Me._pmwCheckBoxes(0) = Me.chkPMW0
            Me._pmwCheckBoxes(1) = Me.chkPMW1
            Me._pmwCheckBoxes(2) = Me.chkPMW2
            Me._pmwCheckBoxes(3) = Me.chkPMW3
            Me._pmwCheckBoxes(4) = Me.chkPMW4
            Me._pmwCheckBoxes(5) = Me.chkPMW5
            Me._pmwCheckBoxes(6) = Me.chkPMW6
            Me._pmwCheckBoxes(7) = Me.chkPMW7

            Me.chkABPhase(0) = Me.chkABPhase0
            Me.chkABPhase(1) = Me.chkABPhase1
            Me.chkABPhase(2) = Me.chkABPhase2
            Me.chkABPhase(3) = Me.chkABPhase3

            '*********************************
            'Add Offset Textbox into Array
            '*********************************
            Me.txtAQOffset(0) = Me.txtAQOffset0
            ' These eight offset boxes are the ones the Misc loop further down enables or disables
            ' through UBound(txtAQOffset); that loop runs on every load, so the array must already
            ' be filled, and only this setup branch fills it.
            Me.txtAQOffset(1) = Me.txtAQOffset1
            Me.txtAQOffset(2) = Me.txtAQOffset2
            Me.txtAQOffset(3) = Me.txtAQOffset3
            Me.txtAQOffset(4) = Me.txtAQOffset4
            Me.txtAQOffset(5) = Me.txtAQOffset5
            Me.txtAQOffset(6) = Me.txtAQOffset6
            Me.txtAQOffset(7) = Me.txtAQOffset7

            '*********************************
            'Add Button DO into Array
            '*********************************
            Me.cmdDO(0) = Me.cmdDO0
            ' The four DO buttons fill cmdDO, which the font loop at the end of this setup branch
            ' walks up to its upper bound.
            Me.cmdDO(1) = Me.cmdDO1
            Me.cmdDO(2) = Me.cmdDO2
            Me.cmdDO(3) = Me.cmdDO3

            With GridAQ1
                ' Eight rows, one per analog output channel; the header loop below labels them AQ0
                ' through AQ7.
                .RowCount = 8
                ' Column 9 is hidden at its minimum width, and its unit cells are set to empty below.
                .Columns(9).Width = .Columns(9).MinimumWidth
                .Columns(9).Visible = False
                ' Columns form groups of four: value and unit on the first background colour, then
                ' value and unit on the second. Column 6 gives 6 Mod 4 = 2, so second colour and
                ' right-aligned; column 7 gives 3, so second colour and blue text. Value columns
                ' are right-aligned and unit columns are drawn in blue.
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        If (j Mod 4) = 0 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                        ElseIf (j Mod 4) = 1 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.ForeColor = ForeColor.Blue
                        ElseIf (j Mod 4) = 2 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                        ElseIf (j Mod 4) = 3 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.ForeColor = ForeColor.Blue
                        End If

                        ' The visible unit columns are centred over the default alignment; column
                        ' 9 is left out because it is hidden.
                        If j = 1 OrElse j = 3 OrElse j = 5 OrElse j = 7 OrElse j = 11 Then
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End If

                    Next
                Next

                ' Every row gets the same units: volts in columns 1, 3, 5 and 11, percent in
                ' column 7 and nothing in column 9. Rows 0 to 3 and 4 to 7 are filled as two
                ' identical blocks.
                .Rows(0).Cells(1).Value = "V"
                .Rows(1).Cells(1).Value = "V"
                .Rows(2).Cells(1).Value = "V"
                .Rows(3).Cells(1).Value = "V"
                .Rows(0).Cells(3).Value = "V"
                .Rows(1).Cells(3).Value = "V"
                .Rows(2).Cells(3).Value = "V"
                .Rows(3).Cells(3).Value = "V"
                .Rows(0).Cells(5).Value = "V"
                .Rows(1).Cells(5).Value = "V"
                .Rows(2).Cells(5).Value = "V"
                .Rows(3).Cells(5).Value = "V"
                .Rows(0).Cells(7).Value = "%"
                .Rows(1).Cells(7).Value = "%"
                .Rows(2).Cells(7).Value = "%"
                .Rows(3).Cells(7).Value = "%"
                .Rows(0).Cells(9).Value = ""
                .Rows(1).Cells(9).Value = ""
                .Rows(2).Cells(9).Value = ""
                .Rows(3).Cells(9).Value = ""
                .Rows(0).Cells(11).Value = "V"
                .Rows(1).Cells(11).Value = "V"
                .Rows(2).Cells(11).Value = "V"
                .Rows(3).Cells(11).Value = "V"

                .Rows(4).Cells(1).Value = "V"
                .Rows(5).Cells(1).Value = "V"
                .Rows(6).Cells(1).Value = "V"
                .Rows(7).Cells(1).Value = "V"
                .Rows(4).Cells(3).Value = "V"
                .Rows(5).Cells(3).Value = "V"
                .Rows(6).Cells(3).Value = "V"
                .Rows(7).Cells(3).Value = "V"
                .Rows(4).Cells(5).Value = "V"
                .Rows(5).Cells(5).Value = "V"
                .Rows(6).Cells(5).Value = "V"
                .Rows(7).Cells(5).Value = "V"
                .Rows(4).Cells(7).Value = "%"
                .Rows(5).Cells(7).Value = "%"
                .Rows(6).Cells(7).Value = "%"
                .Rows(7).Cells(7).Value = "%"
                .Rows(4).Cells(9).Value = ""
                .Rows(5).Cells(9).Value = ""
                .Rows(6).Cells(9).Value = ""
                .Rows(7).Cells(9).Value = ""
                .Rows(4).Cells(11).Value = "V"
                .Rows(5).Cells(11).Value = "V"
                .Rows(6).Cells(11).Value = "V"
                .Rows(7).Cells(11).Value = "V"

                ' iTemp counts only real rows rather than using the row index, so skipping the
                ' new-row placeholder leaves no gap in the AQ0, AQ1, ... labels.
                iTemp = 0
                For Each rowGridAQ1 In .Rows
                    ' The new-row placeholder, present when the grid lets users add rows, is
                    ' skipped so it receives no AQ label or font.
                    If rowGridAQ1.IsNewRow Then Continue For
                    rowGridAQ1.HeaderCell.Value = "AQ" & iTemp
                    rowGridAQ1.HeaderCell.Style.Font = g_fFontA8
                    iTemp = iTemp + 1
                Next
            End With

            With GridAQ2
                .RowCount = 8
                ' The second grid hides three columns (1, 5 and 9), each shrunk to its minimum
                ' width before being hidden.
                .Columns(1).Width = .Columns(1).MinimumWidth
                .Columns(1).Visible = False
                .Columns(5).Width = .Columns(5).MinimumWidth
                .Columns(5).Visible = False
                .Columns(9).Width = .Columns(9).MinimumWidth
                .Columns(9).Visible = False
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        If (j Mod 4) = 0 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf (j Mod 4) = 1 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.ForeColor = ForeColor.Blue
                        ElseIf (j Mod 4) = 2 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf (j Mod 4) = 3 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.ForeColor = ForeColor.Blue
                        End If

                        ' Column 5 is hidden in this grid, so it is not in the centred list,
                        ' unlike in GridAQ1.
                        If j = 1 OrElse j = 3 OrElse j = 7 OrElse j = 11 Then
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End If
                    Next
                Next

                ' Unit texts differ from GridAQ1: column 1 is empty, columns 3, 7 and 11 show
                ' volts, and column 5 is empty except in rows 2 and 6, which hold a degree sign.
                ' Rows 4 to 7 repeat rows 0 to 3.
                .Rows(0).Cells(1).Value = ""
                .Rows(1).Cells(1).Value = ""
                .Rows(2).Cells(1).Value = ""
                .Rows(3).Cells(1).Value = ""
                .Rows(0).Cells(3).Value = "V"
                .Rows(1).Cells(3).Value = "V"
                .Rows(2).Cells(3).Value = "V"
                .Rows(3).Cells(3).Value = "V"
                .Rows(0).Cells(5).Value = ""
                .Rows(1).Cells(5).Value = ""
                .Rows(2).Cells(5).Value = "°"
                .Rows(3).Cells(5).Value = ""
                .Rows(0).Cells(7).Value = "V"
                .Rows(1).Cells(7).Value = "V"
                .Rows(2).Cells(7).Value = "V"
                .Rows(3).Cells(7).Value = "V"
                .Rows(0).Cells(9).Value = ""
                .Rows(1).Cells(9).Value = ""
                .Rows(2).Cells(9).Value = ""
                .Rows(3).Cells(9).Value = ""
                .Rows(0).Cells(11).Value = "V"
                .Rows(1).Cells(11).Value = "V"
                .Rows(2).Cells(11).Value = "V"
                .Rows(3).Cells(11).Value = "V"

                .Rows(4).Cells(1).Value = ""
                .Rows(5).Cells(1).Value = ""
                .Rows(6).Cells(1).Value = ""
                .Rows(7).Cells(1).Value = ""
                .Rows(4).Cells(3).Value = "V"
                .Rows(5).Cells(3).Value = "V"
                .Rows(6).Cells(3).Value = "V"
                .Rows(7).Cells(3).Value = "V"
                .Rows(4).Cells(5).Value = ""
                .Rows(5).Cells(5).Value = ""
                .Rows(6).Cells(5).Value = "°"
                .Rows(7).Cells(5).Value = ""
                .Rows(4).Cells(7).Value = "V"
                .Rows(5).Cells(7).Value = "V"
                .Rows(6).Cells(7).Value = "V"
                .Rows(7).Cells(7).Value = "V"
                .Rows(4).Cells(9).Value = ""
                .Rows(5).Cells(9).Value = ""
                .Rows(6).Cells(9).Value = ""
                .Rows(7).Cells(9).Value = ""
                .Rows(4).Cells(11).Value = "V"
                .Rows(5).Cells(11).Value = "V"
                .Rows(6).Cells(11).Value = "V"
                .Rows(7).Cells(11).Value = "V"

                iTemp = 0
                For Each rowGridAQ2 In .Rows
                    If rowGridAQ2.IsNewRow Then Continue For
                    rowGridAQ2.HeaderCell.Value = "AQ" & iTemp
                    rowGridAQ2.HeaderCell.Style.Font = g_fFontA8
                    iTemp = iTemp + 1
                Next
            End With

            ' Captions come from the language table by key, so the text follows the selected
            ' language; the timeout label gets " :" appended after lookup.
            lblStation.Text = LoadLangString("1000")
            lblBaudRate.Text = LoadLangString("1003")
            lblParity.Text = LoadLangString("1004")
            lblDataBit.Text = LoadLangString("1005")
            lblStopBit.Text = LoadLangString("1006")
            lblProtocol.Text = LoadLangString("1007")
            lblTimeout.Text = LoadLangString("8999") & " :"
            lblFirmware.Text = LoadLangString("1008")
            ' The shared update caption g_strCmdUpdate is reused on every update button, and
            ' g_strCmdRestore on every restore button.
            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate

            ' Throughout the setup, tabs, group boxes, labels and option buttons use g_fFontA8,
            ' while input boxes and command buttons use g_fFontA9.
            TabEnabled.Font = g_fFontA8
            grpPMWEnabled.Text = LoadLangString("0164")
            grpPMWEnabled.Font = g_fFontA8
            chkPMW0.Font = g_fFontA8
            chkPMW1.Font = g_fFontA8
            chkPMW2.Font = g_fFontA8
            chkPMW3.Font = g_fFontA8
            chkPMW4.Font = g_fFontA8
            chkPMW5.Font = g_fFontA8
            chkPMW6.Font = g_fFontA8
            chkPMW7.Font = g_fFontA8

            grpABPhaseEnabled.Text = LoadLangString("0165")
            grpABPhaseEnabled.Font = g_fFontA8
            chkABPhase0.Font = g_fFontA8
            chkABPhase1.Font = g_fFontA8
            chkABPhase2.Font = g_fFontA8
            chkABPhase3.Font = g_fFontA8

            lblTip1.Text = LoadLangString("0162")
            lblTip1.Font = g_fFontA8
            lblTip2.Text = LoadLangString("0163")
            lblTip2.Font = g_fFontA8

            ' The restore and update buttons of each page get the larger g_fFontA9 along with the
            ' shared captions.
            cmdRestoreEnabled.Font = g_fFontA9
            cmdUpdateEnabled.Font = g_fFontA9
            cmdRestoreEnabled.Text = g_strCmdRestore
            cmdUpdateEnabled.Text = g_strCmdUpdate

            '**************************************
            'Misc page
            '**************************************
            TabMisc.Text = LoadLangString("0079")
            TabMisc.Font = g_fFontA8

            grpAQOffset.Font = g_fFontA8

            lblMisceCalibration.Font = g_fFontA825
            lblMisAQ0.Font = g_fFontA8
            txtAQOffset0.Font = g_fFontA9
            lblMisAQ1.Font = g_fFontA8
            txtAQOffset1.Font = g_fFontA9
            lblMisAQ2.Font = g_fFontA8
            txtAQOffset2.Font = g_fFontA9
            lblMisAQ3.Font = g_fFontA8
            txtAQOffset3.Font = g_fFontA9
            lblMisAQ4.Font = g_fFontA8
            txtAQOffset4.Font = g_fFontA9
            lblMisAQ5.Font = g_fFontA8
            txtAQOffset5.Font = g_fFontA9
            lblMisAQ6.Font = g_fFontA8
            txtAQOffset6.Font = g_fFontA9
            lblMisAQ7.Font = g_fFontA8
            txtAQOffset7.Font = g_fFontA9

            cmdRestoreMisc.Font = g_fFontA9
            cmdUpdateMisc.Font = g_fFontA9
            cmdRestoreMisc.Text = g_strCmdRestore
            cmdUpdateMisc.Text = g_strCmdUpdate

            ' Both analog tabs take the same language string, told apart only by the appended "
            ' Tab1" and " Tab2".
            TabAnalog1.Text = LoadLangString("1022") & " Tab1"
            TabAnalog2.Text = LoadLangString("1022") & " Tab2"

            '****************************************
            'Set Module Comm Parameter Font
            '****************************************
            grpARModules.Font = g_fFontA9

            ' Every label and input of the communication parameter group uses g_fFontA9, matching
            ' the group box's own font set just above.
            lblStation.Font = g_fFontA9
            lblHex.Font = g_fFontA9
            txtHex.Font = g_fFontA9
            lblDec.Font = g_fFontA9
            txtDec.Font = g_fFontA9
            lblBaudRate.Font = g_fFontA9
            cboBaudRate.Font = g_fFontA9
            lblParity.Font = g_fFontA9
            cboParity.Font = g_fFontA9
            lblDataBit.Font = g_fFontA9
            txtDataBit.Font = g_fFontA9
            lblStopBit.Font = g_fFontA9
            cboStopBits.Font = g_fFontA9
            lblProtocol.Font = g_fFontA9
            cboProtocol.Font = g_fFontA9
            lblTimeout.Font = g_fFontA9
            txtTimeout.Font = g_fFontA9
            lblms.Font = g_fFontA9
            lblFirmware.Font = g_fFontA9
            txtVer.Font = g_fFontA9
            cmdUpdateModuleCommParameter.Font = g_fFontA9

            '****************************************
            'Set CFS Font
            '****************************************
            SSTabModule.Font = g_fFontA8

            ' The CFS tab's caption is localized; its sub-tabs keep their designer captions and
            ' only get fonts here.
            TabCFS.Font = g_fFontA8
            TabCFS.Text = LoadLangString("1051")
            TabAQCFS.Font = g_fFontA8
            AqCfsLabel0.Font = g_fFontA8
            AqCfsLabel1.Font = g_fFontA8
            AqCfsLabel2.Font = g_fFontA8
            AqCfsLabel3.Font = g_fFontA8
            AqCfsLabel4.Font = g_fFontA8
            AqCfsLabel5.Font = g_fFontA8
            AqCfsLabel6.Font = g_fFontA8
            AqCfsLabel7.Font = g_fFontA8

            txtAQ0CFS.Font = g_fFontA9
            txtAQ1CFS.Font = g_fFontA9
            txtAQ2CFS.Font = g_fFontA9
            txtAQ3CFS.Font = g_fFontA9
            txtAQ4CFS.Font = g_fFontA9
            txtAQ5CFS.Font = g_fFontA9
            txtAQ6CFS.Font = g_fFontA9
            txtAQ7CFS.Font = g_fFontA9

            TabPACFS.Font = g_fFontA8
            lblAQ0PACFS.Font = g_fFontA8
            lblAQ1PACFS.Font = g_fFontA8
            lblAQ2PACFS.Font = g_fFontA8
            lblAQ3PACFS.Font = g_fFontA8
            lblAQ4PACFS.Font = g_fFontA8
            lblAQ5PACFS.Font = g_fFontA8
            lblAQ6PACFS.Font = g_fFontA8
            lblAQ7PACFS.Font = g_fFontA8

            txtAQ0PACFS.Font = g_fFontA9
            txtAQ1PACFS.Font = g_fFontA9
            txtAQ2PACFS.Font = g_fFontA9
            txtAQ3PACFS.Font = g_fFontA9
            txtAQ4PACFS.Font = g_fFontA9
            txtAQ5PACFS.Font = g_fFontA9
            txtAQ6PACFS.Font = g_fFontA9
            txtAQ7PACFS.Font = g_fFontA9

            PfCfsTab.Font = g_fFontA8
            PfcfsCaption0.Font = g_fFontA8
            PfcfsCaption1.Font = g_fFontA8
            PfcfsCaption2.Font = g_fFontA8
            PfcfsCaption3.Font = g_fFontA8
            PfcfsCaption4.Font = g_fFontA8
            PfcfsCaption5.Font = g_fFontA8
            PfcfsCaption6.Font = g_fFontA8
            PfcfsCaption7.Font = g_fFontA8

            PfcfsInput0.Font = g_fFontA9
            PfcfsInput1.Font = g_fFontA9
            PfcfsInput2.Font = g_fFontA9
            PfcfsInput3.Font = g_fFontA9
            PfcfsInput4.Font = g_fFontA9
            AqPfCfsTextBox5.Font = g_fFontA9
            AqPfCfsTextBox6.Font = g_fFontA9
            AqPfCfsTextBox7.Font = g_fFontA9

            lblPFCFS_Title.Font = g_fFontA8
            lblPFCFS.Font = g_fFontA8

            TabPRCFS.Font = g_fFontA8
            PrcfsCaption0.Font = g_fFontA8
            PrcfsCaption1.Font = g_fFontA8
            PrcfsCaption2.Font = g_fFontA8
            PrcfsCaption3.Font = g_fFontA8
            PrcfsCaption4.Font = g_fFontA8
            PrcfsCaption5.Font = g_fFontA8
            PrcfsCaption6.Font = g_fFontA8
            PrcfsCaption7.Font = g_fFontA8

            lblAQ0PRCFS_percent.Font = g_fFontA8
            lblAQ1PRCFS_percent.Font = g_fFontA8
            lblAQ2PRCFS_percent.Font = g_fFontA8
            lblAQ3PRCFS_percent.Font = g_fFontA8
            lblAQ4PRCFS_percent.Font = g_fFontA8
            lblAQ5PRCFS_percent.Font = g_fFontA8
            lblAQ6PRCFS_percent.Font = g_fFontA8
            lblAQ7PRCFS_percent.Font = g_fFontA8

            txtAQ0PRCFS.Font = g_fFontA9
            txtAQ1PRCFS.Font = g_fFontA9
            txtAQ2PRCFS.Font = g_fFontA9
            txtAQ3PRCFS.Font = g_fFontA9
            txtAQ4PRCFS.Font = g_fFontA9
            txtAQ5PRCFS.Font = g_fFontA9
            txtAQ6PRCFS.Font = g_fFontA9
            txtAQ7PRCFS.Font = g_fFontA9

            TabABACFS.Font = g_fFontA8
            lblAQ0ABACFS.Font = g_fFontA8
            lblAQ1ABACFS.Font = g_fFontA8
            lblAQ2ABACFS.Font = g_fFontA8
            lblAQ3ABACFS.Font = g_fFontA8

            txtAQ0ABACFS.Font = g_fFontA9
            txtAQ1ABACFS.Font = g_fFontA9
            txtAQ2ABACFS.Font = g_fFontA9
            txtAQ3ABACFS.Font = g_fFontA9

            TabABFCFS.Font = g_fFontA8
            AbfcfsCaption0.Font = g_fFontA8
            AbfcfsCaption1.Font = g_fFontA8
            AbfcfsCaption2.Font = g_fFontA8
            AbfcfsCaption3.Font = g_fFontA8

            AbPhase0Box.Font = g_fFontA9
            AbPhase1Box.Font = g_fFontA9
            AbPhase2Box.Font = g_fFontA9
            AbPhase3Box.Font = g_fFontA9

            lblABFCFS_Title.Font = g_fFontA8
            lblABFCFS.Font = g_fFontA8

            TabABDCFS.Font = g_fFontA8
            grpAQ0ABDCFS.Font = g_fFontA8
            grpAQ1ABDCFS.Font = g_fFontA8
            grpAQ2ABDCFS.Font = g_fFontA8
            grpAQ3ABDCFS.Font = g_fFontA8

            optAQ0ABDCFS.Font = g_fFontA8
            optAQ1ABDCFS.Font = g_fFontA8
            optAQ2ABDCFS.Font = g_fFontA8
            optAQ3ABDCFS.Font = g_fFontA8
            optAQ01ABDCFS.Font = g_fFontA8
            optAQ11ABDCFS.Font = g_fFontA8
            optAQ21ABDCFS.Font = g_fFontA8
            optAQ31ABDCFS.Font = g_fFontA8

            lblTimeoutCFS.Font = g_fFontA8
            txtTimeoutCFS.Font = g_fFontA9
            lblCFSsec.Font = g_fFontA8
            lblDisabled.Font = g_fFontA8

            ' The timeout caption on the CFS page is localized, while the seconds and disabled
            ' labels keep their designer text.
            lblTimeoutCFS.Text = LoadLangString("1014")
            cmdRestoreCFS.Font = g_fFontA9
            cmdUpdateCFS.Font = g_fFontA9
            cmdRestoreCFS.Text = g_strCmdRestore
            cmdUpdateCFS.Text = g_strCmdUpdate

            '****************************************
            'Set Power ON / Off Font
            '****************************************
            TabPOAO.Font = g_fFontA8
            ' The power-on tab mirrors the CFS layout page for page, with its own caption key and
            ' its own restore and update buttons.
            TabPOAO.Text = LoadLangString("1094")
            TabAQPOAO.Font = g_fFontA8
            PoaoCaption0.Font = g_fFontA8
            PoaoCaption1.Font = g_fFontA8
            PoaoCaption2.Font = g_fFontA8
            PoaoCaption3.Font = g_fFontA8
            PoaoCaption4.Font = g_fFontA8
            PoaoCaption5.Font = g_fFontA8
            PoaoCaption6.Font = g_fFontA8
            PoaoCaption7.Font = g_fFontA8

            txtAQ0POAO.Font = g_fFontA9
            txtAQ1POAO.Font = g_fFontA9
            txtAQ2POAO.Font = g_fFontA9
            txtAQ3POAO.Font = g_fFontA9
            txtAQ4POAO.Font = g_fFontA9
            txtAQ5POAO.Font = g_fFontA9
            txtAQ6POAO.Font = g_fFontA9
            txtAQ7POAO.Font = g_fFontA9

            TabPAPOAO.Font = g_fFontA8
            lblAQ0PAPOAO.Font = g_fFontA8
            lblAQ1PAPOAO.Font = g_fFontA8
            lblAQ2PAPOAO.Font = g_fFontA8
            lblAQ3PAPOAO.Font = g_fFontA8
            lblAQ4PAPOAO.Font = g_fFontA8
            lblAQ5PAPOAO.Font = g_fFontA8
            lblAQ6PAPOAO.Font = g_fFontA8
            lblAQ7PAPOAO.Font = g_fFontA8

            txtAQ0PAPOAO.Font = g_fFontA9
            txtAQ1PAPOAO.Font = g_fFontA9
            txtAQ2PAPOAO.Font = g_fFontA9
            txtAQ3PAPOAO.Font = g_fFontA9
            txtAQ4PAPOAO.Font = g_fFontA9
            txtAQ5PAPOAO.Font = g_fFontA9
            txtAQ6PAPOAO.Font = g_fFontA9
            txtAQ7PAPOAO.Font = g_fFontA9

            PfpoaoTabPage.Font = g_fFontA8
            lblAQ0PFPOAO.Font = g_fFontA8
            lblAQ1PFPOAO.Font = g_fFontA8
            lblAQ2PFPOAO.Font = g_fFontA8
            lblAQ3PFPOAO.Font = g_fFontA8
            lblAQ4PFPOAO.Font = g_fFontA8
            lblAQ5PFPOAO.Font = g_fFontA8
            lblAQ6PFPOAO.Font = g_fFontA8
            lblAQ7PFPOAO.Font = g_fFontA8

            PfPoaoBox0.Font = g_fFontA9
            PfPoaoBox1.Font = g_fFontA9
            PfPoaoBox2.Font = g_fFontA9
            PfPoaoBox3.Font = g_fFontA9
            PfPoaoBox4.Font = g_fFontA9
            PfPoaoBox5.Font = g_fFontA9
            txtAQ6PFPOAO.Font = g_fFontA9
            txtAQ7PFPOAO.Font = g_fFontA9

            lblPFPOAO_Title.Font = g_fFontA8
            lblPFPOAO.Font = g_fFontA8

            TabPRPOAO.Font = g_fFontA8
            lblAQ0PRPOAO.Font = g_fFontA8
            lblAQ1PRPOAO.Font = g_fFontA8
            lblAQ2PRPOAO.Font = g_fFontA8
            lblAQ3PRPOAO.Font = g_fFontA8
            lblAQ4PRPOAO.Font = g_fFontA8
            lblAQ5PRPOAO.Font = g_fFontA8
            lblAQ6PRPOAO.Font = g_fFontA8
            lblAQ7PRPOAO.Font = g_fFontA8

            lblAQ0PRPOAO_percent.Font = g_fFontA8
            lblAQ1PRPOAO_percent.Font = g_fFontA8
            lblAQ2PRPOAO_percent.Font = g_fFontA8
            lblAQ3PRPOAO_percent.Font = g_fFontA8
            lblAQ4PRPOAO_percent.Font = g_fFontA8
            lblAQ5PRPOAO_percent.Font = g_fFontA8
            lblAQ6PRPOAO_percent.Font = g_fFontA8
            lblAQ7PRPOAO_percent.Font = g_fFontA8

            txtAQ0PRPOAO.Font = g_fFontA9
            txtAQ1PRPOAO.Font = g_fFontA9
            txtAQ2PRPOAO.Font = g_fFontA9
            txtAQ3PRPOAO.Font = g_fFontA9
            txtAQ4PRPOAO.Font = g_fFontA9
            txtAQ5PRPOAO.Font = g_fFontA9
            txtAQ6PRPOAO.Font = g_fFontA9
            txtAQ7PRPOAO.Font = g_fFontA9

            TabABAPOAO.Font = g_fFontA8
            lblAQ0ABAPOAO.Font = g_fFontA8
            lblAQ1ABAPOAO.Font = g_fFontA8
            lblAQ2ABAPOAO.Font = g_fFontA8
            lblAQ3ABAPOAO.Font = g_fFontA8

            txtAQ0ABAPOAO.Font = g_fFontA9
            txtAQ1ABAPOAO.Font = g_fFontA9
            txtAQ2ABAPOAO.Font = g_fFontA9
            txtAQ3ABAPOAO.Font = g_fFontA9

            TabABFPOAO.Font = g_fFontA8
            lblAQ0ABFPOAO.Font = g_fFontA8
            lblAQ1ABFPOAO.Font = g_fFontA8
            lblAQ2ABFPOAO.Font = g_fFontA8
            lblAQ3ABFPOAO.Font = g_fFontA8

            AbValueBox0.Font = g_fFontA9
            AbValueBox1.Font = g_fFontA9
            AbValueBox2.Font = g_fFontA9
            AbValueBox3.Font = g_fFontA9

            lblABFPOAO_Title.Font = g_fFontA8
            lblABFPOAO.Font = g_fFontA8

            TabABDPOAO.Font = g_fFontA8
            grpAQ0ABDPOAO.Font = g_fFontA8
            grpAQ1ABDPOAO.Font = g_fFontA8
            grpAQ2ABDPOAO.Font = g_fFontA8
            grpAQ3ABDPOAO.Font = g_fFontA8

            optAQ0ABDPOAO.Font = g_fFontA8
            optAQ1ABDPOAO.Font = g_fFontA8
            optAQ2ABDPOAO.Font = g_fFontA8
            optAQ3ABDPOAO.Font = g_fFontA8
            optAQ01ABDPOAO.Font = g_fFontA8
            optAQ11ABDPOAO.Font = g_fFontA8
            optAQ21ABDPOAO.Font = g_fFontA8
            optAQ31ABDPOAO.Font = g_fFontA8

            cmdRestorePOAO.Font = g_fFontA9
            cmdUpdatePOAO.Font = g_fFontA9
            cmdRestorePOAO.Text = g_strCmdRestore
            cmdUpdatePOAO.Text = g_strCmdUpdate

            '****************************************
            'Set AQ Font
            '****************************************
            SSTabAQ.Font = g_fFontA8

            ' The AQ tab group gets fonts only; no captions or enabled states are changed for it
            ' here or later in the handler.
            TabAQ.Font = g_fFontA8
            lblAQ0.Font = g_fFontA8
            lblAQ1.Font = g_fFontA8
            lblAQ2.Font = g_fFontA8
            lblAQ3.Font = g_fFontA8
            lblAQ4.Font = g_fFontA8
            lblAQ5.Font = g_fFontA8
            lblAQ6.Font = g_fFontA8
            lblAQ7.Font = g_fFontA8

            txtAQ0.Font = g_fFontA9
            txtAQ1.Font = g_fFontA9
            txtAQ2.Font = g_fFontA9
            txtAQ3.Font = g_fFontA9
            txtAQ4.Font = g_fFontA9
            txtAQ5.Font = g_fFontA9
            txtAQ6.Font = g_fFontA9
            txtAQ7.Font = g_fFontA9

            TabPA.Font = g_fFontA8
            PaLabel0.Font = g_fFontA8
            PaLabel1.Font = g_fFontA8
            PaLabel2.Font = g_fFontA8
            PaLabel3.Font = g_fFontA8
            PaLabel4.Font = g_fFontA8
            PaLabel5.Font = g_fFontA8
            PaLabel6.Font = g_fFontA8
            PaLabel7.Font = g_fFontA8

            txtAQ0PA.Font = g_fFontA9
            txtAQ1PA.Font = g_fFontA9
            txtAQ2PA.Font = g_fFontA9
            txtAQ3PA.Font = g_fFontA9
            txtAQ4PA.Font = g_fFontA9
            txtAQ5PA.Font = g_fFontA9
            txtAQ6PA.Font = g_fFontA9
            txtAQ7PA.Font = g_fFontA9

            TabPF.Font = g_fFontA8
            PfLabel0.Font = g_fFontA8
            PfLabel1.Font = g_fFontA8
            PfLabel2.Font = g_fFontA8
            PfLabel3.Font = g_fFontA8
            PfLabel4.Font = g_fFontA8
            PfLabel5.Font = g_fFontA8
            PfLabel6.Font = g_fFontA8
            PfLabel7.Font = g_fFontA8

            PfTextBox0.Font = g_fFontA9
            PfTextBox1.Font = g_fFontA9
            PfTextBox2.Font = g_fFontA9
            PfTextBox3.Font = g_fFontA9
            PfTextBox4.Font = g_fFontA9
            PfTextBox5.Font = g_fFontA9
            PfTextBox6.Font = g_fFontA9
            PfTextBox7.Font = g_fFontA9

            TabPR.Font = g_fFontA8
            lblAQ0PR.Font = g_fFontA8
            lblAQ1PR.Font = g_fFontA8
            lblAQ2PR.Font = g_fFontA8
            lblAQ3PR.Font = g_fFontA8
            lblAQ4PR.Font = g_fFontA8
            lblAQ5PR.Font = g_fFontA8
            lblAQ6PR.Font = g_fFontA8
            lblAQ7PR.Font = g_fFontA8

            txtAQ0PR.Font = g_fFontA9
            txtAQ1PR.Font = g_fFontA9
            txtAQ2PR.Font = g_fFontA9
            txtAQ3PR.Font = g_fFontA9
            txtAQ4PR.Font = g_fFontA9
            txtAQ5PR.Font = g_fFontA9
            txtAQ6PR.Font = g_fFontA9
            txtAQ7PR.Font = g_fFontA9

            TabABA.Font = g_fFontA8
            SectionALabel0.Font = g_fFontA8
            SectionALabel1.Font = g_fFontA8
            SectionALabel2.Font = g_fFontA8
            SectionALabel3.Font = g_fFontA8


            txtAQ0ABA.Font = g_fFontA9
            txtAQ1ABA.Font = g_fFontA9
            txtAQ2ABA.Font = g_fFontA9
            txtAQ3ABA.Font = g_fFontA9

            TabABF.Font = g_fFontA8
            SectionFLabel0.Font = g_fFontA8
            SectionFLabel1.Font = g_fFontA8
            SectionFLabel2.Font = g_fFontA8
            SectionFLabel3.Font = g_fFontA8


            txtAQ0ABF.Font = g_fFontA9
            txtAQ1ABF.Font = g_fFontA9
            txtAQ2ABF.Font = g_fFontA9
            txtAQ3ABF.Font = g_fFontA9

            TabABD.Font = g_fFontA8
            lblAQ0ABD.Font = g_fFontA8
            lblAQ1ABD.Font = g_fFontA8
            lblAQ2ABD.Font = g_fFontA8
            lblAQ3ABD.Font = g_fFontA8


            '****************************************
            'Set DO Button Font
            '****************************************
            For i = 0 To UBound(cmdDO)
                ' Walks cmdDO from 0 to its upper bound and gives each DO button the smaller
                ' g_fFontA625.
                cmdDO(i).Font = g_fFontA625
            Next

            '****************************************
            'Set Analog Section Font
            '****************************************
            SSTabAnalog.Font = g_fFontA8
            ' Both analog tabs get their captions earlier in this branch and only their fonts
            ' here.
            TabAnalog1.Font = g_fFontA8
            TabAnalog2.Font = g_fFontA8
        End If

        ' A "*" as the second character of the node text sets editing mode. For example, "(*)05"
        ' gives a module number taken from the fourth character on, "05", with g_flgUpdate True.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sModuleNo = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            iSelStart = InStr(g_SelectedNode.Text, ")")
            ' Without the "*", the module number is everything after the first ")". For example,
            ' "(3)05" gives InStr = 3 and Mid(text, 4, 2) = "05". With no ")", InStr returns 0 and
            ' the whole text is taken. g_flgUpdate is False in this case.
            sModuleNo = Mid(g_SelectedNode.Text, iSelStart + 1, Len(g_SelectedNode.Text) - iSelStart)
            g_flgUpdate = False

        End If
        ' Set to True on every load, whichever branch was taken above.
        g_flgQueryDIDO = True

        ' g_flgUpdate decides whether every CFS and POAO input, together with their restore and
        ' update buttons, can be edited; a node without "*" leaves all of them disabled.
        txtTimeoutCFS.Enabled = g_flgUpdate
        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdRestorePOAO.Enabled = g_flgUpdate

        cmdUpdateCFS.Enabled = g_flgUpdate
        cmdUpdatePOAO.Enabled = g_flgUpdate

        txtAQ0CFS.Enabled = g_flgUpdate
        txtAQ1CFS.Enabled = g_flgUpdate
        txtAQ2CFS.Enabled = g_flgUpdate
        txtAQ3CFS.Enabled = g_flgUpdate
        txtAQ4CFS.Enabled = g_flgUpdate
        txtAQ5CFS.Enabled = g_flgUpdate
        txtAQ6CFS.Enabled = g_flgUpdate
        txtAQ7CFS.Enabled = g_flgUpdate
        txtAQ0PACFS.Enabled = g_flgUpdate
        txtAQ1PACFS.Enabled = g_flgUpdate
        txtAQ2PACFS.Enabled = g_flgUpdate
        txtAQ3PACFS.Enabled = g_flgUpdate
        txtAQ4PACFS.Enabled = g_flgUpdate
        txtAQ5PACFS.Enabled = g_flgUpdate
        txtAQ6PACFS.Enabled = g_flgUpdate
        txtAQ7PACFS.Enabled = g_flgUpdate
        PfcfsInput0.Enabled = g_flgUpdate
        PfcfsInput1.Enabled = g_flgUpdate
        PfcfsInput2.Enabled = g_flgUpdate
        PfcfsInput3.Enabled = g_flgUpdate
        PfcfsInput4.Enabled = g_flgUpdate
        AqPfCfsTextBox5.Enabled = g_flgUpdate
        AqPfCfsTextBox6.Enabled = g_flgUpdate
        AqPfCfsTextBox7.Enabled = g_flgUpdate
        txtAQ0PRCFS.Enabled = g_flgUpdate
        txtAQ1PRCFS.Enabled = g_flgUpdate
        txtAQ2PRCFS.Enabled = g_flgUpdate
        txtAQ3PRCFS.Enabled = g_flgUpdate
        txtAQ4PRCFS.Enabled = g_flgUpdate
        txtAQ5PRCFS.Enabled = g_flgUpdate
        txtAQ6PRCFS.Enabled = g_flgUpdate
        txtAQ7PRCFS.Enabled = g_flgUpdate
        txtAQ0ABACFS.Enabled = g_flgUpdate
        txtAQ1ABACFS.Enabled = g_flgUpdate
        txtAQ2ABACFS.Enabled = g_flgUpdate
        txtAQ3ABACFS.Enabled = g_flgUpdate
        AbPhase0Box.Enabled = g_flgUpdate
        AbPhase1Box.Enabled = g_flgUpdate
        AbPhase2Box.Enabled = g_flgUpdate
        AbPhase3Box.Enabled = g_flgUpdate

        txtAQ0POAO.Enabled = g_flgUpdate
        txtAQ1POAO.Enabled = g_flgUpdate
        txtAQ2POAO.Enabled = g_flgUpdate
        txtAQ3POAO.Enabled = g_flgUpdate
        txtAQ4POAO.Enabled = g_flgUpdate
        txtAQ5POAO.Enabled = g_flgUpdate
        txtAQ6POAO.Enabled = g_flgUpdate
        txtAQ7POAO.Enabled = g_flgUpdate
        txtAQ0PAPOAO.Enabled = g_flgUpdate
        txtAQ1PAPOAO.Enabled = g_flgUpdate
        txtAQ2PAPOAO.Enabled = g_flgUpdate
        txtAQ3PAPOAO.Enabled = g_flgUpdate
        txtAQ4PAPOAO.Enabled = g_flgUpdate
        txtAQ5PAPOAO.Enabled = g_flgUpdate
        txtAQ6PAPOAO.Enabled = g_flgUpdate
        txtAQ7PAPOAO.Enabled = g_flgUpdate
        PfPoaoBox0.Enabled = g_flgUpdate
        PfPoaoBox1.Enabled = g_flgUpdate
        PfPoaoBox2.Enabled = g_flgUpdate
        PfPoaoBox3.Enabled = g_flgUpdate
        PfPoaoBox4.Enabled = g_flgUpdate
        PfPoaoBox5.Enabled = g_flgUpdate
        txtAQ6PFPOAO.Enabled = g_flgUpdate
        txtAQ7PFPOAO.Enabled = g_flgUpdate
        txtAQ0PRPOAO.Enabled = g_flgUpdate
        txtAQ1PRPOAO.Enabled = g_flgUpdate
        txtAQ2PRPOAO.Enabled = g_flgUpdate
        txtAQ3PRPOAO.Enabled = g_flgUpdate
        txtAQ4PRPOAO.Enabled = g_flgUpdate
        txtAQ5PRPOAO.Enabled = g_flgUpdate
        txtAQ6PRPOAO.Enabled = g_flgUpdate
        txtAQ7PRPOAO.Enabled = g_flgUpdate
        txtAQ0ABAPOAO.Enabled = g_flgUpdate
        txtAQ1ABAPOAO.Enabled = g_flgUpdate
        txtAQ2ABAPOAO.Enabled = g_flgUpdate
        txtAQ3ABAPOAO.Enabled = g_flgUpdate
        AbValueBox0.Enabled = g_flgUpdate
        AbValueBox1.Enabled = g_flgUpdate
        AbValueBox2.Enabled = g_flgUpdate
        AbValueBox3.Enabled = g_flgUpdate

        'Disable Enabled control
        chkPMW0.Enabled = g_flgUpdate
        ' The PMW and A/B phase check boxes and their restore and update buttons follow the same
        ' flag, so they are enabled as well as disabled by it.
        chkPMW1.Enabled = g_flgUpdate
        chkPMW2.Enabled = g_flgUpdate
        chkPMW3.Enabled = g_flgUpdate
        chkPMW4.Enabled = g_flgUpdate
        chkPMW5.Enabled = g_flgUpdate
        chkPMW6.Enabled = g_flgUpdate
        chkPMW7.Enabled = g_flgUpdate
        chkABPhase0.Enabled = g_flgUpdate
        chkABPhase1.Enabled = g_flgUpdate
        chkABPhase2.Enabled = g_flgUpdate
        chkABPhase3.Enabled = g_flgUpdate
        cmdRestoreEnabled.Enabled = g_flgUpdate
        cmdUpdateEnabled.Enabled = g_flgUpdate

        'Disable misc
        For i = 0 To UBound(txtAQOffset)
            ' The offset boxes are reached through the txtAQOffset array, which the setup branch
            ' must have filled on an earlier load when this is a reload.
            txtAQOffset(i).Enabled = g_flgUpdate
        Next
        cmdRestoreMisc.Enabled = g_flgUpdate
        cmdUpdateMisc.Enabled = g_flgUpdate

        ' The status bar shows the protocol, station and baud rate with settings from the global
        ' connection values, before any request is sent.
        frmMainMDI.Status1.Text = g_sProtocol
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings

        ' The stop-query flag is cleared on every load, before the serial-number and parameter
        ' reads.
        g_flgStopQuerying = False

        'Read Serial Number
        strAddress = ""
        ' When g_sGartatiaKey equals its own name, a fixed 24-character string replaces the bus
        ' read and no request reaches the module.
        If g_sGartatiaKey = "GartatiaKey" Then
            strAddress = "000100020003000400050006"
        ElseIf g_sProtocol = "RTU" Then
            ' Reads six holding registers starting at address 214 from the current station. The
            ' slicing below expects four characters per register, 24 in all.
            strAddress = Modbus03H_RTU(g_iStation, 214, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            strAddress = Modbus03H_ASCII(g_iStation, 214, 6, False)
        End If


        ' strAddress starts empty, so an empty reply, or a protocol other than RTU or ASCII,
        ' leaves the serial number label blank.
        If strAddress = "" Then
            lblSerialNumber.Text = strAddress
        Else
            ' The reply is cut into six four-character groups joined by hyphens. For example,
            ' "A1B2C3D4E5F6A7B8C9D0E1F2" shows as "A1B2-C3D4-E5F6-A7B8-C9D0-E1F2". A shorter reply
            ' gives empty trailing groups, because Mid returns "" past the end: a 12-character
            ' reply shows as "xxxx-xxxx-xxxx---".
            sHex1 = Mid(strAddress, 1, 4)
            sHex2 = Mid(strAddress, 5, 4)
            sHex3 = Mid(strAddress, 9, 4)
            sHex4 = Mid(strAddress, 13, 4)
            sHex5 = Mid(strAddress, 17, 4)
            sHex6 = Mid(strAddress, 21, 4)
            lblSerialNumber.Text = sHex1 & "-" & sHex2 & "-" & sHex3 & "-" & sHex4 & "-" & sHex5 & "-" & sHex6
        End If

        ' Holds the UI thread for 10 ms between the serial-number request and the parameter read
        ' on the same connection.
        Threading.Thread.Sleep(10)

        ' Reads the module's communication parameters for the selected node; the g_strErrMessage
        ' it leaves behind drives the branch below.
        ReadModuleCommParameters(g_SelectedNode.Text)

        ' Takes a copy of the baud rate as it stands after the parameter read.
        g_iPreBaudRate = g_iBaudRate

        ' On "OK" the fourth status panel shows "Polling" with the first image of the main
        ' window's image list.
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        ElseIf Not (g_strErrMessage = "OK" AndAlso g_strErrMessage <> "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            ClearFormForTimeout("Disconnected")
        End If

        ' The four setting groups are read in this order whatever the result above, so they run
        ' even after the form has been cleared; each call is passed False.
        Call ReadCFS(False)
        Call ReadPOAO(False)
        Call ReadEnabled(False)
        Call ReadMisc(False)

        ' The search timer is started before the second grid is read, and it stays enabled after
        ' the load completes.
        TimerSearch.Enabled = True
        Call ReadGridAQ2()
        ' The group caption pads g_sCaption with spaces on both sides, followed by " Modbus ".
        grpARModules.Text = " " & g_sCaption & " Modbus "

        ' Passing 0 releases the painting lock taken at the start, so the main window redraws once
        ' with all changes applied.
        LockWindowUpdate(0)

        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        ' These flags are set last, so m_flgLoaded only becomes True after every read and layout
        ' step above has returned.
        g_isTreeProcessing = False
        m_flgLoaded = True
    End Sub

#End Region

End Class
