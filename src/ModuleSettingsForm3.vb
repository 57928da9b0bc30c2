' Sets up and fills a settings form for one module on the serial bus, and keeps its panels in
' place when the form is resized or scrolled. Load does one-time control setup unless
' g_flgReloadFrom is set, then decides from the selected tree node whether the inputs may be
' edited. It then reads the serial number, communication parameters, input types, misc values and
' two analog grids, and starts TimerSearch. The top positions Load stores in iTop1..iTop6 are what
' the scroll handler offsets from, and the m_flgLoaded flag that Load sets last gates the resize
' handler.
Partial Public Class ModuleSettingsForm3
    Inherits System.Windows.Forms.Form

#Region "Form Load"
    ''' <summary>
    ''' Cursors, window locking and scroll anchors are handled on every load, but control arrays,
    ''' grid styling, captions and fonts are only set when g_flgReloadFrom is False. Later steps
    ''' rely on the arrays filled in that branch still being held in the class fields from an
    ''' earlier load.
    ''' </summary>
    Private Sub ModuleSettingsForm3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim j As Integer
        Dim strSN As String
        Dim strSN1 As String
        Dim strSN2 As String
        Dim strSN3 As String
        Dim strSN4 As String
        Dim strSN5 As String
        Dim strSN6 As String
        Dim strModuleName As String
        Dim iPos As Integer
        Dim i As Integer

        ' Both the form and the tree show the wait cursor until the end of Load, because the
        ' Modbus reads below block the UI thread.
        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' LockWindowUpdate suspends painting of the main MDI window so the many font, caption and
        ' layout changes show at once; LockWindowUpdate(0) near the end releases it.
        LockWindowUpdate(CLng(frmMainMDI.Handle))

        ' Each top is stored with the current scroll offset added, so the scroll handler can
        ' recompute it as iTop − Value at any scroll position. For example, a top of 15 at scroll
        ' value 25 stores 40, and scrolling back to 0 puts the panel at 40.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = cmdQuickManual.Top + VScrollBar1.Value
        iTop4 = grpDI.Top + VScrollBar1.Value
        iTop5 = grpBurnoutSignal.Top + VScrollBar1.Value
        iTop6 = SSTabAnalog.Top + VScrollBar1.Value

        If Not g_flgReloadFrom Then

            Me.MdiParent = frmMainMDI
            picModule.Location = New System.Drawing.Point(3, 5)

            ' The DI channel count comes from the module-info entry chosen by the global module
            ' and info indexes.
            _diCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh

            ' The designer controls are gathered into indexed arrays so later loops can address
            ' channels by number; the counts are eight codes, four DI pictures, eight burnout
            ' pictures and eight AI offsets.
            cboInputCode(0) = cboCode0
            cboInputCode(1) = cboCode1
            cboInputCode(2) = cboCode2
            cboInputCode(3) = cboCode3
            cboInputCode(4) = cboCode4
            cboInputCode(5) = cboCode5
            cboInputCode(6) = cboCode6
            cboInputCode(7) = cboCode7

            picDI(0) = picDI0
            picDI(1) = picDI1
            picDI(2) = picDI2
            picDI(3) = picDI3

            picBurnOut(0) = picBurnOut0
            picBurnOut(1) = picBurnOut1
            picBurnOut(2) = picBurnOut2
            picBurnOut(3) = picBurnOut3
            picBurnOut(4) = picBurnOut4
            picBurnOut(5) = picBurnOut5
            picBurnOut(6) = picBurnOut6
            picBurnOut(7) = picBurnOut7

            txtAIOffset(0) = txtAIOffset0
            txtAIOffset(1) = txtAIOffset1
            txtAIOffset(2) = txtAIOffset2
            txtAIOffset(3) = txtAIOffset3
            txtAIOffset(4) = txtAIOffset4
            txtAIOffset(5) = txtAIOffset5
            txtAIOffset(6) = txtAIOffset6
            txtAIOffset(7) = txtAIOffset7

            With GridAI1
                .RowCount = 8
                ' Column 1 is shrunk to its minimum width and hidden. GridAI2 and GridAI3 below do
                ' the same to every odd column from 1 to 11.
                .Columns(1).Width = .Columns(1).MinimumWidth
                .Columns(1).Visible = False

                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        ' Columns are styled in groups of four. Columns 0 and 1 of each group use
                        ' m_GridCellBgColor and columns 2 and 3 use m_GridCellBgColor2, so colour
                        ' bands alternate every two columns. Even columns are right-aligned and
                        ' odd columns get blue text; for example, column 5 (5 Mod 4 = 1) gets the
                        ' first colour and blue text.
                        If j Mod 4 = 0 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf j Mod 4 = 1 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.ForeColor = Color.Blue
                        ElseIf j Mod 4 = 2 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf j Mod 4 = 3 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.ForeColor = Color.Blue
                        End If
                    Next j
                Next i

                ' Column 11 of GridAI1 shows a percent sign on all eight rows.
                .Rows(0).Cells(11).Value = "%"
                .Rows(1).Cells(11).Value = "%"
                .Rows(2).Cells(11).Value = "%"
                .Rows(3).Cells(11).Value = "%"
                .Rows(4).Cells(11).Value = "%"
                .Rows(5).Cells(11).Value = "%"
                .Rows(6).Cells(11).Value = "%"
                .Rows(7).Cells(11).Value = "%"

                ' Row headers are numbered AI0 to AI7 with a running counter. The new-row
                ' placeholder is skipped so it does not take a number.
                j = 0
                For Each curRow As DataGridViewRow In .Rows
                    If curRow.IsNewRow Then Continue For
                    curRow.HeaderCell.Value = "AI" & j
                    curRow.HeaderCell.Style.Font = g_fFontC8
                    j = j + 1
                Next

            End With
            With GridAI2
                .RowCount = 8
                .Columns(1).Width = .Columns(1).MinimumWidth 'VALUE

                .Columns(1).Visible = False

                .Columns(3).Width = .Columns(3).MinimumWidth 'VALUE

                .Columns(3).Visible = False
                .Columns(5).Width = .Columns(5).MinimumWidth 'VALUE

                .Columns(5).Visible = False
                .Columns(7).Width = .Columns(7).MinimumWidth 'VALUE

                .Columns(7).Visible = False
                .Columns(9).Width = .Columns(9).MinimumWidth 'VALUE

                .Columns(9).Visible = False
                .Columns(11).Width = .Columns(11).MinimumWidth 'VALUE

                .Columns(11).Visible = False


                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        If j Mod 4 = 0 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf j Mod 4 = 1 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.ForeColor = Color.Blue
                        ElseIf j Mod 4 = 2 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf j Mod 4 = 3 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.ForeColor = Color.Blue
                        End If
                    Next
                Next

                j = 0
                For Each curRow As DataGridViewRow In .Rows
                    If curRow.IsNewRow Then Continue For
                    curRow.HeaderCell.Value = "AI" & j
                    curRow.HeaderCell.Style.Font = g_fFontC8
                    j = j + 1
                Next

            End With

            With GridAI3
                .RowCount = 8
                .Columns(1).Width = .Columns(1).MinimumWidth 'VALUE

                .Columns(1).Visible = False

                .Columns(3).Width = .Columns(3).MinimumWidth 'VALUE

                .Columns(3).Visible = False
                .Columns(5).Width = .Columns(5).MinimumWidth 'VALUE

                .Columns(5).Visible = False
                .Columns(7).Width = .Columns(7).MinimumWidth 'VALUE

                .Columns(7).Visible = False
                .Columns(9).Width = .Columns(9).MinimumWidth 'VALUE

                .Columns(9).Visible = False
                .Columns(11).Width = .Columns(11).MinimumWidth 'VALUE

                .Columns(11).Visible = False


                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        If j Mod 4 = 0 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf j Mod 4 = 1 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.ForeColor = Color.Blue
                        ElseIf j Mod 4 = 2 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf j Mod 4 = 3 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.ForeColor = Color.Blue
                        End If
                    Next
                Next

                j = 0
                For Each curRow As DataGridViewRow In .Rows
                    If curRow.IsNewRow Then Continue For
                    curRow.HeaderCell.Value = "AI" & j
                    curRow.HeaderCell.Style.Font = g_fFontC8
                    j = j + 1
                Next

            End With

            lblStation.Text = LoadLangString("1000")
            lblBaudRate.Text = LoadLangString("1003")
            lblParity.Text = LoadLangString("1004")
            lblDataBit.Text = LoadLangString("1005")
            lblStopBit.Text = LoadLangString("1006")
            lblProtocol.Text = LoadLangString("1007")
            ' This label gets " :" appended, while the other labels use the loaded text as it is.
            lblTimeout.Text = LoadLangString("8999") & " :"
            lblFirmware.Text = LoadLangString("1008")
            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate

            TabTypeCode.Text = LoadLangString("0075")
            cmdRestoreCode.Text = g_strCmdRestore
            cmdUpdateCode.Text = g_strCmdUpdate

            TabMisc.Text = LoadLangString("0079")
            cmdRestoreMisc.Text = g_strCmdRestore
            cmdUpdateMisc.Text = g_strCmdUpdate

            grpDI.Text = " " & LoadLangString("1021") & " "
            grpBurnoutSignal.Text = " " & LoadLangString("0071") & " "
            TabAnalog1.Text = LoadLangString("1023") & " Tab1"
            TabAnalog2.Text = LoadLangString("1023") & " Tab2"
            TabAnalog3.Text = LoadLangString("1023") & " Tab3"

            '-------- Set font --------------
            grpARModules.Font = g_fFontA9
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

            SSTabModule.Font = g_fFontA825
            TabTypeCode.Font = g_fFontA8

            lblTCAI0.Font = g_fFontC8
            lblTCAI1.Font = g_fFontC8
            lblTCAI2.Font = g_fFontC8
            lblTCAI3.Font = g_fFontC8
            lblTCAI4.Font = g_fFontC8
            lblTCAI5.Font = g_fFontC8
            lblTCAI6.Font = g_fFontC8
            lblTCAI7.Font = g_fFontC8


            For i = 0 To UBound(cboInputCode)
                cboInputCode(i).Font = g_fFontA8
            Next i

            cmdRestoreCode.Font = g_fFontA8
            cmdUpdateCode.Font = g_fFontA8
            TabMisc.Font = g_fFontA8

            lblCJC.Font = g_fFontA8
            txtCJC.Font = g_fFontA825
            lblDeg00.Font = g_fFontA825
            lblCJCOffset.Font = g_fFontA8
            txtCJCOffset.Font = g_fFontA825
            lblDeg01.Font = g_fFontA825
            grpAIOffset.Font = g_fFontA8
            ' The offset range is built with g_sDecimalSeparator so the limits appear in the
            ' user's number format.
            grpAIOffset.Text = " Analog Input Offset Value(-327" & g_sDecimalSeparator & "67 ~ 327" & g_sDecimalSeparator & "67) "
            lblMisceCalibration.Font = g_fFontA825

            lblMisAI0.Font = g_fFontC8
            txtAIOffset0.Font = g_fFontA825
            lblDeg0.Font = g_fFontA825
            lblMisAI1.Font = g_fFontC8
            txtAIOffset1.Font = g_fFontA825
            lblDeg1.Font = g_fFontA825
            lblMisAI2.Font = g_fFontC8
            txtAIOffset2.Font = g_fFontA825
            lblDeg2.Font = g_fFontA825
            lblMisAI3.Font = g_fFontC8
            txtAIOffset3.Font = g_fFontA825
            lblDeg3.Font = g_fFontA825
            lblMisAI4.Font = g_fFontC8
            txtAIOffset4.Font = g_fFontA825
            lblDeg4.Font = g_fFontA825
            lblMisAI5.Font = g_fFontC8
            txtAIOffset5.Font = g_fFontA825
            lblDeg5.Font = g_fFontA825
            lblMisAI6.Font = g_fFontC8
            txtAIOffset6.Font = g_fFontA825
            lblDeg6.Font = g_fFontA825
            lblMisAI7.Font = g_fFontC8
            txtAIOffset7.Font = g_fFontA825
            lblDeg7.Font = g_fFontA825

            cmdRestoreMisc.Font = g_fFontA8
            cmdUpdateMisc.Font = g_fFontA8
            grpDI.Font = g_fFontA9
            lblHexDI.Font = g_fFontC9
            txtDI.Font = g_fFontA9

            lblDI0.Font = g_fFontA675
            lblDI1.Font = g_fFontA675
            lblDI2.Font = g_fFontA675
            lblDI3.Font = g_fFontA675

            DiDescriptionLabel.Font = g_fFontA8
            DiHexCaptionLabel.Font = g_fFontA8
            DiGroupCaptionLabel.Font = g_fFontA8
            DiStatusLabel.Font = g_fFontA8

            grpBurnoutSignal.Font = g_fFontA9
            lblHexBurnout.Font = g_fFontC9
            txtBurnOut.Font = g_fFontA9
            lblAI0.Font = g_fFontC75
            lblAI1.Font = g_fFontC75
            lblAI2.Font = g_fFontC75
            lblAI3.Font = g_fFontC75
            lblAI4.Font = g_fFontC75
            lblAI5.Font = g_fFontC75
            lblAI6.Font = g_fFontC75
            lblAI7.Font = g_fFontC75

            BurnoutStatusLabel1.Font = g_fFontA8
            BurnoutStatusLabel2.Font = g_fFontA8
            BurnoutStatusLabel3.Font = g_fFontA8
            BurnoutStatusLabel4.Font = g_fFontA8
            BurnoutStatusLabel5.Font = g_fFontA8
            BurnoutStatusLabel6.Font = g_fFontA8
            BurnoutStatusLabel7.Font = g_fFontA8
            BurnoutStatusLabel8.Font = g_fFontA8

            SSTabAnalog.Font = g_fFontA825
            TabAnalog1.Font = g_fFontA8
            GridAI1.RowsDefaultCellStyle.Font = g_fFontA8
            TabAnalog2.Font = g_fFontA8
            GridAI2.RowsDefaultCellStyle.Font = g_fFontA8
            TabAnalog3.Font = g_fFontA8
            GridAI3.RowsDefaultCellStyle.Font = g_fFontA8
        End If

        ' A node whose second character is "*" enables editing. For "(*)Name", the name is taken
        ' from character 4 on. Otherwise the name starts after the first ")", so "(3)Name" gives
        ' iPos = 3 and the name again starts at character 4.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            strModuleName = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            iPos = InStr(g_SelectedNode.Text, ")")
            strModuleName = Mid(g_SelectedNode.Text, iPos + 1, Len(g_SelectedNode.Text) - iPos)
            g_flgUpdate = False
        End If

        g_flgQueryDIDO = True

        ' Every editable control is enabled or disabled from g_flgUpdate. This runs on reloads
        ' too, so the editable state follows the node selected now.
        For i = 0 To UBound(cboInputCode)
            cboInputCode(i).Enabled = g_flgUpdate
        Next i
        cmdRestoreCode.Enabled = g_flgUpdate
        cmdUpdateCode.Enabled = g_flgUpdate
        txtCJCOffset.Enabled = g_flgUpdate

        For i = 0 To UBound(txtAIOffset)
            txtAIOffset(i).Enabled = g_flgUpdate
        Next i

        cmdRestoreMisc.Enabled = g_flgUpdate
        cmdUpdateMisc.Enabled = g_flgUpdate

        ' The MDI status bar shows the protocol, station number and baud rate/settings from the
        ' global connection state.
        frmMainMDI.Status1.Text = g_sProtocol
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings

        g_flgStopQuerying = False

        strSN = ""
        ' When g_sGartatiaKey equals this literal, a fixed serial number is used and the bus is
        ' not read.
        If g_sGartatiaKey = "GartatiaKey" Then
            strSN = "000100020003000400050006"
        Else
            ' This reads six holding registers starting at &HD6 with Modbus function 03. If the
            ' protocol is neither RTU nor ASCII, strSN stays empty and the serial-number label is
            ' left blank.
            If g_sProtocol = "RTU" Then
                strSN = Modbus03H_RTU(g_iStation, &HD6, 6, False)
            ElseIf g_sProtocol = "ASCII" Then
                strSN = Modbus03H_ASCII(g_iStation, &HD6, 6, False)
            End If
        End If

        If strSN = "" Then
            lblSerialNumber.Text = strSN
        Else
            ' The reply is split into six four-character groups joined by hyphens. For example, a
            ' reply of "aaaabbbbccccddddeeeeffff" is shown as "aaaa-bbbb-cccc-dddd-eeee-ffff".
            strSN1 = Mid(strSN, 1, 4)
            strSN2 = Mid(strSN, 5, 4)
            strSN3 = Mid(strSN, 9, 4)
            strSN4 = Mid(strSN, 13, 4)
            strSN5 = Mid(strSN, 17, 4)
            strSN6 = Mid(strSN, 21, 4)
            lblSerialNumber.Text = strSN1 & "-" & strSN2 & "-" & strSN3 & "-" & strSN4 & "-" & strSN5 & "-" & strSN6
        End If

        ' This short pause separates the serial-number request from the next bus transaction.
        System.Threading.Thread.Sleep(10)
        ReadModuleCommParameters(g_SelectedNode.Text)
        ' This captures g_iBaudRate as ReadModuleCommParameters left it.
        g_iPreBaudRate = g_iBaudRate

        ' If the parameter read reported "OK", the status bar shows Polling with the first image
        ' of Image16.
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(0)
        Else
            If g_strErrMessage = "OK" AndAlso _
               g_strErrMessage <> "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Else
                ' For any other result, the DI/DO display is cleared with the "Disconnected"
                ' marker.
                ClearDIDOForTimeout("Disconnected")
            End If
        End If


        System.Threading.Thread.Sleep(10)
        ' The input types and misc values are read before TimerSearch starts. The remaining two
        ' analog grids are read right after it is enabled.
        ReadAIType(False)
        ReadMisc(False)
        TimerSearch.Enabled = True

        ReadGridAI2()
        ReadGridAI3()

        grpARModules.Text = " " & g_sCaption & " Modbus "
        ' This releases the painting lock taken at the start of Load, so the main window repaints
        ' with all the changes.
        LockWindowUpdate(0)

        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        ' This clears the tree-processing flag once the form is ready and the cursors are
        ' restored.
        g_isTreeProcessing = False

        ' m_flgLoaded is set last, so the resize handler acts only after the layout above exists.
        m_flgLoaded = True
    End Sub

#End Region

#Region "Form Resize"
    Private Sub ModuleSettingsForm3_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Resize events before Load has finished are ignored.
        If Not m_flgLoaded Then Exit Sub

        ' picModule fills the form minus an 8-pixel margin. The scroll bar sits 3 pixels inside
        ' its right edge and runs its full height less 3.
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3

    End Sub

#End Region

#Region "Scroll bar"

    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' Each panel moves up by the scroll value from the anchor saved in Load. For example, with
        ' iTop4 = 300 and Value = 120, grpDI is placed at 180.
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        cmdQuickManual.Top = iTop3 - VScrollBar1.Value
        grpDI.Top = iTop4 - VScrollBar1.Value
        grpBurnoutSignal.Top = iTop5 - VScrollBar1.Value
        SSTabAnalog.Top = iTop6 - VScrollBar1.Value
    End Sub

#End Region

End Class
