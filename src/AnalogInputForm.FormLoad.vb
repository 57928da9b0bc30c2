' Sets up and refreshes an analog-input module page inside the main MDI window, then keeps its
' sections positioned as the form is resized or scrolled. The Load handler runs one-time layout
' only when g_flgReloadFrom is False: it builds control arrays, styles three analog grids and
' applies language strings and fonts. After that, every load works out edit mode from the selected
' tree node, reads an identifier string and the communication and channel settings, and starts the
' search timer. Load records each section's unscrolled top, and the scroll handler uses those
' values. Resize does nothing until Load has finished and set m_flgLoaded.
Imports Microsoft.VisualBasic.ControlChars
Imports System.IO.Ports
Imports Microsoft.Office.Interop
Imports System.Math

Partial Public Class AnalogInputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per load with the wait cursor shown on this form and the tree form, and restores
    ''' both cursors only at the very end. It reads device state through shared globals such as
    ''' g_SelectedNode, g_sProtocol and g_iStation.
    ''' </summary>
    Private Sub frm1013_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iLeft As Integer
        Dim strSelectedStationID As String
        Dim iRow As Integer
        Dim iCol As Integer
        Dim x As Integer
        Dim gridAIRow As DataGridViewRow
        Dim iIndex As Integer
        Dim DGV As DataGridView

        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' Stops the main MDI window from redrawing while controls are built and restyled, so the
        ' user does not see partial layouts. The LockWindowUpdate(0&) call near the end of this
        ' method turns redrawing back on.
        Call LockWindowUpdate(frmMainMDI.Handle)
        ' Adding the current scroll value gives each section's top as it would be at scroll value
        ' 0. VScrollBar1_ValueChanged subtracts the live value from these stored tops, so
        ' positions stay right even if the bar was not at 0 when Load ran.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = grpDO.Top + VScrollBar1.Value
        iTop4 = grpDI.Top + VScrollBar1.Value
        iTop5 = grpBurnoutSignal.Top + VScrollBar1.Value
        iTop6 = grpAO.Top + VScrollBar1.Value
        iTop7 = SSTabAnalog.Top + VScrollBar1.Value

        ' On a reload all setup in this branch is skipped, and only the query and refresh steps
        ' after End If run again.
        If g_flgReloadFrom = True Then
        Else
            Me.MdiParent = frmMainMDI
            picModule.Location = New Point(3, 5)

            ' The DI and DO channel counts come from the module entry chosen by g_iModuleIndex and
            ' g_iModInfoIndex.
            m_iDI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
            _doCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh

            ' Fills the control arrays so that later code can reach a channel's button, picture or
            ' text box by index. The loop over txtAIOffset further down depends on these entries
            ' being set.
            cmdDO(0) = cmdDO0
            cmdDO(1) = cmdDO1
            cmdCommFailSafe(0) = cmdCommFailSafe0
            cmdCommFailSafe(1) = cmdCommFailSafe1
            cmdPowerOnDO(0) = cmdPowerOnDO0
            cmdPowerOnDO(1) = cmdPowerOnDO1

            picDI(0) = picDI0
            picDI(1) = picDI1

            picBurnOut(0) = picBurnOut0
            picBurnOut(1) = picBurnOut1
            picBurnOut(2) = picBurnOut2
            picBurnOut(3) = picBurnOut3
            txtAIOffset(0) = txtAIOffset0
            txtAIOffset(1) = txtAIOffset1
            txtAIOffset(2) = txtAIOffset2
            txtAIOffset(3) = txtAIOffset3

            ' GridAI1
            DGV = GridAI1
            ' Each grid has four rows, one per analog channel. Column 1 is shrunk to its minimum
            ' width and then hidden.
            DGV.RowCount = 4
            DGV.Columns(1).Width = DGV.Columns(1).MinimumWidth
            DGV.Columns(1).Visible = False
            For iRow = 0 To DGV.RowCount - 1
                For iCol = 0 To DGV.ColumnCount - 1
                    ' Columns repeat in a cycle of four. Example: columns 0 and 4 are
                    ' right-aligned on the first background, 1 and 5 have blue text on the first
                    ' background, 2 and 6 are right-aligned on the second, and 3 and 7 have blue
                    ' text on the second.
                    If (iCol Mod 4 = 0) Then
                        DGV.Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor
                        DGV.Rows(iRow).Cells(iCol).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    ElseIf (iCol Mod 4 = 1) Then
                        DGV.Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor
                        DGV.Rows(iRow).Cells(iCol).Style.ForeColor = Color.Blue
                    ElseIf (iCol Mod 4 = 2) Then
                        DGV.Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor2
                        DGV.Rows(iRow).Cells(iCol).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    ElseIf (iCol Mod 4 = 3) Then
                        DGV.Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor2
                        DGV.Rows(iRow).Cells(iCol).Style.ForeColor = Color.Blue
                    End If

                Next


            Next

            ' Unit labels go only in odd (blue-text) columns. Rows 0–1 show volts, and rows 2–3
            ' alternate between Celsius and Fahrenheit from one unit column to the next. Column 11
            ' of this grid shows percent in every row.
            DGV.Rows(0).Cells(3).Value = "V"
            DGV.Rows(1).Cells(3).Value = "V"
            DGV.Rows(2).Cells(3).Value = "°C"
            DGV.Rows(3).Cells(3).Value = "°C"
            DGV.Rows(0).Cells(5).Value = "V"
            DGV.Rows(1).Cells(5).Value = "V"
            DGV.Rows(2).Cells(5).Value = "°F"
            DGV.Rows(3).Cells(5).Value = "°F"
            DGV.Rows(0).Cells(7).Value = "V"
            DGV.Rows(1).Cells(7).Value = "V"
            DGV.Rows(2).Cells(7).Value = "°C"
            DGV.Rows(3).Cells(7).Value = "°C"
            DGV.Rows(0).Cells(9).Value = "V"
            DGV.Rows(1).Cells(9).Value = "V"
            DGV.Rows(2).Cells(9).Value = "°F"
            DGV.Rows(3).Cells(9).Value = "°F"
            DGV.Rows(0).Cells(11).Value = "%"
            DGV.Rows(1).Cells(11).Value = "%"
            DGV.Rows(2).Cells(11).Value = "%"
            DGV.Rows(3).Cells(11).Value = "%"


            iIndex = 0
            ' A row flagged IsNewRow gets no label and does not advance the index, so the four
            ' data rows are labelled AI0 to AI3 in order.
            For Each gridAIRow In DGV.Rows
                If gridAIRow.IsNewRow Then
                Else
                    gridAIRow.HeaderCell.Value = "AI" & iIndex
                    gridAIRow.HeaderCell.Style.Font = g_fFontC8
                    iIndex = iIndex + 1
                End If
            Next
            DGV = Nothing

            ' GridAI2
            DGV = GridAI2
            ' Unlike GridAI1, this grid also hides column 7, so no unit is written there. Its
            ' units go in columns 3, 5, 9 and 11.
            DGV.RowCount = 4
            DGV.Columns(1).Width = DGV.Columns(1).MinimumWidth
            DGV.Columns(1).Visible = False
            DGV.Columns(7).Width = DGV.Columns(7).MinimumWidth
            DGV.Columns(7).Visible = False
            For iRow = 0 To DGV.RowCount - 1
                For iCol = 0 To DGV.ColumnCount - 1
                    If (iCol Mod 4 = 0) Then
                        DGV.Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor
                        DGV.Rows(iRow).Cells(iCol).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    ElseIf (iCol Mod 4 = 1) Then
                        DGV.Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor
                        DGV.Rows(iRow).Cells(iCol).Style.ForeColor = Color.Blue
                    ElseIf (iCol Mod 4 = 2) Then
                        DGV.Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor2
                        DGV.Rows(iRow).Cells(iCol).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    ElseIf (iCol Mod 4 = 3) Then
                        DGV.Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor2
                        DGV.Rows(iRow).Cells(iCol).Style.ForeColor = Color.Blue
                    End If
                Next
            Next


            DGV.Rows(0).Cells(3).Value = "V"
            DGV.Rows(1).Cells(3).Value = "V"
            DGV.Rows(2).Cells(3).Value = "°C"
            DGV.Rows(3).Cells(3).Value = "°C"
            DGV.Rows(0).Cells(5).Value = "V"
            DGV.Rows(1).Cells(5).Value = "V"
            DGV.Rows(2).Cells(5).Value = "°F"
            DGV.Rows(3).Cells(5).Value = "°F"
            DGV.Rows(0).Cells(9).Value = "V"
            DGV.Rows(1).Cells(9).Value = "V"
            DGV.Rows(2).Cells(9).Value = "°C"
            DGV.Rows(3).Cells(9).Value = "°C"
            DGV.Rows(0).Cells(11).Value = "V"
            DGV.Rows(1).Cells(11).Value = "V"
            DGV.Rows(2).Cells(11).Value = "°F"
            DGV.Rows(3).Cells(11).Value = "°F"



            iIndex = 0
            For Each gridAIRow In DGV.Rows
                If gridAIRow.IsNewRow Then
                Else
                    gridAIRow.HeaderCell.Value = "AI" & iIndex
                    gridAIRow.HeaderCell.Style.Font = g_fFontC8
                    iIndex = iIndex + 1
                End If
            Next
            DGV = Nothing


            ' GridAI3
            DGV = GridAI3
            ' Same layout as GridAI2, with columns 1 and 7 hidden and units in columns 3, 5, 9 and
            ' 11.
            DGV.RowCount = 4
            DGV.Columns(1).Width = DGV.Columns(1).MinimumWidth
            DGV.Columns(1).Visible = False
            DGV.Columns(7).Width = DGV.Columns(7).MinimumWidth
            DGV.Columns(7).Visible = False
            For iRow = 0 To DGV.RowCount - 1
                For iCol = 0 To DGV.ColumnCount - 1
                    If (iCol Mod 4 = 0) Then
                        DGV.Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor
                        DGV.Rows(iRow).Cells(iCol).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    ElseIf (iCol Mod 4 = 1) Then
                        DGV.Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor
                        DGV.Rows(iRow).Cells(iCol).Style.ForeColor = Color.Blue
                    ElseIf (iCol Mod 4 = 2) Then
                        DGV.Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor2
                        DGV.Rows(iRow).Cells(iCol).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    ElseIf (iCol Mod 4 = 3) Then
                        DGV.Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor2
                        DGV.Rows(iRow).Cells(iCol).Style.ForeColor = Color.Blue
                    End If
                Next
            Next


            DGV.Rows(0).Cells(3).Value = "V"
            DGV.Rows(1).Cells(3).Value = "V"
            DGV.Rows(2).Cells(3).Value = "°C"
            DGV.Rows(3).Cells(3).Value = "°C"
            DGV.Rows(0).Cells(5).Value = "V"
            DGV.Rows(1).Cells(5).Value = "V"
            DGV.Rows(2).Cells(5).Value = "°F"
            DGV.Rows(3).Cells(5).Value = "°F"
            DGV.Rows(0).Cells(9).Value = "V"
            DGV.Rows(1).Cells(9).Value = "V"
            DGV.Rows(2).Cells(9).Value = "°C"
            DGV.Rows(3).Cells(9).Value = "°C"
            DGV.Rows(0).Cells(11).Value = "V"
            DGV.Rows(1).Cells(11).Value = "V"
            DGV.Rows(2).Cells(11).Value = "°F"
            DGV.Rows(3).Cells(11).Value = "°F"

            iIndex = 0
            For Each gridAIRow In DGV.Rows
                If gridAIRow.IsNewRow Then
                Else
                    gridAIRow.HeaderCell.Value = "AI" & iIndex
                    gridAIRow.HeaderCell.Style.Font = g_fFontC8
                    iIndex = iIndex + 1
                End If
            Next

            DGV = Nothing

            ' Captions come from LoadLangString by numeric key. Group captions are padded with a
            ' space on each side.
            lblStation.Text = LoadLangString("1000")
            lblBaudRate.Text = LoadLangString("1003")
            lblParity.Text = LoadLangString("1004")
            lblDataBit.Text = LoadLangString("1005")
            lblStopBit.Text = LoadLangString("1006")
            lblProtocol.Text = LoadLangString("1007")
            lblTimeout.Text = LoadLangString("8999") & " :"
            lblFirmware.Text = LoadLangString("1008")
            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate
            TabSettings.Text = LoadLangString("0070")
            grpCFS.Text = " " & LoadLangString("1051") & " "
            grpPODO.Text = " " & LoadLangString("1052") & " "
            Label18.Text = LoadLangString("1014")
            cmdRestoreCFS.Text = g_strCmdRestore
            cmdUpdateCFS.Text = g_strCmdUpdate
            cmdRestorePODO.Text = g_strCmdRestore
            cmdUpdatePODO.Text = g_strCmdUpdate
            cmdRestoreCode.Text = g_strCmdRestore
            cmdUpdateCode.Text = g_strCmdUpdate
            TabTypeCode.Text = LoadLangString("0072")
            grpInputType.Text = " " & LoadLangString("0073") & " "
            grpOutputType.Text = " " & LoadLangString("0074") & " "
            cmdRestoreCodeOutput.Text = g_strCmdRestore
            cmdUpdateCodeOutput.Text = g_strCmdUpdate
            TabMisc.Text = LoadLangString("0079")

            TabMisc.Font = g_fFontA8

            grpAIOffset.Font = g_fFontA8
            ' The range text uses g_sDecimalSeparator so it matches the user's number format.
            ' Example: with "," as separator the caption reads "-327,67 ~ 327,67".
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
            cmdRestoreMisc.Font = g_fFontA8
            cmdUpdateMisc.Font = g_fFontA8

            grpDO.Text = " " & LoadLangString("1020") & " "
            grpDI.Text = " " & LoadLangString("1021") & " "
            grpBurnoutSignal.Text = " " & LoadLangString("0071") & " "
            grpAO.Text = " " & LoadLangString("1022") & " "

            TabAnalog1.Text = LoadLangString("1023") & " Tab1"
            TabAnalog2.Text = LoadLangString("1023") & " Tab2"
            TabAnalog3.Text = LoadLangString("1023") & " Tab3"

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
        End If

        ' The selected node's text decides edit mode. Example: if the second character is "*", as
        ' in "A*B12", the ID is taken from character 4 onward ("12") and editing is enabled.
        ' Otherwise the ID is the text after the first ")": "(COM1)05" gives iLeft = 6 and the ID
        ' "05". If there is no ")", InStr returns 0 and the whole text is taken.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            strSelectedStationID = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            iLeft = InStr(g_SelectedNode.Text, ")")
            strSelectedStationID = Mid(g_SelectedNode.Text, iLeft + 1, Len(g_SelectedNode.Text) - iLeft)
            g_flgUpdate = False
        End If

        g_flgQueryDIDO = True

        ' Every edit field and every Restore/Update button on the settings tabs follows
        ' g_flgUpdate, so a node not marked with "*" shows values that cannot be changed.
        txtTimeoutCFS.Enabled = g_flgUpdate
        cboCode0.Enabled = g_flgUpdate
        cboCode1.Enabled = g_flgUpdate

        cboCode2.Enabled = g_flgUpdate
        cboCode3.Enabled = g_flgUpdate
        cboCodeOut0.Enabled = g_flgUpdate

        cboCodeOut1.Enabled = g_flgUpdate


        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdRestorePODO.Enabled = g_flgUpdate
        cmdUpdateCFS.Enabled = g_flgUpdate
        cmdUpdatePODO.Enabled = g_flgUpdate
        cmdRestoreCode.Enabled = g_flgUpdate
        cmdUpdateCode.Enabled = g_flgUpdate
        cmdRestoreCodeOutput.Enabled = g_flgUpdate
        cmdUpdateCodeOutput.Enabled = g_flgUpdate


        txtAQ0CFS.Enabled = g_flgUpdate
        txtAQ1CFS.Enabled = g_flgUpdate
        txtAQ0POAO.Enabled = g_flgUpdate
        txtAQ1POAO.Enabled = g_flgUpdate
        ' Walks the whole txtAIOffset array that the first-load branch filled.
        For x = 0 To UBound(txtAIOffset)
            txtAIOffset(x).Enabled = g_flgUpdate
        Next
        cmdRestoreMisc.Enabled = g_flgUpdate
        cmdUpdateMisc.Enabled = g_flgUpdate

        ' The status bar shows the current protocol, the station and the baud rate with the serial
        ' settings.
        frmMainMDI.Status1.Text = g_sProtocol
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        g_flgStopQuerying = False


        Dim strHex1 As String
        Dim strHex2 As String
        Dim strHex3 As String
        Dim strHex4 As String
        Dim strHex5 As String
        Dim strHex6 As String
        Dim strResponse As String

        strResponse = ""
        ' When the key matches, a fixed 24-character string is used and no device query is made.
        ' Otherwise the read goes through the RTU or ASCII Modbus routine that matches
        ' g_sProtocol. Any other protocol value leaves the response empty.
        If g_sGartatiaKey = "GartatiaKey" Then
            strResponse = "000100020003000400050006"
        Else
            If g_sProtocol = "RTU" Then
                strResponse = Modbus03H_RTU(g_iStation, &HD6S, 6, False)
            ElseIf g_sProtocol = "ASCII" Then
                strResponse = Modbus03H_ASCII(g_iStation, &HD6S, 6, False)
            End If
        End If

        ' An empty response clears the label. Otherwise the first 24 characters are split into six
        ' four-character groups joined by hyphens. Example: "000100020003000400050006" becomes
        ' "0001-0002-0003-0004-0005-0006".
        If strResponse = "" Then
            lblSerialNumber.Text = strResponse
        Else
            strHex1 = Mid(strResponse, 1, 4)
            strHex2 = Mid(strResponse, 5, 4)
            strHex3 = Mid(strResponse, 9, 4)
            strHex4 = Mid(strResponse, 13, 4)
            strHex5 = Mid(strResponse, 17, 4)
            strHex6 = Mid(strResponse, 21, 4)
            lblSerialNumber.Text = strHex1 & "-" & strHex2 & "-" & strHex3 & "-" & _
            strHex4 & "-" & strHex5 & "-" & strHex6
        End If

        ' Reads the communication parameters for the selected node's text. g_iPreBaudRate then
        ' keeps the g_iBaudRate value as it stands after this read.
        ReadModuleCommParameters(g_SelectedNode.Text)
        g_iPreBaudRate = g_iBaudRate

        ' The status panel shows "Polling" only when g_strErrMessage is exactly "OK". The ElseIf
        ' is reached only when it is not "OK", so its first condition is true and the DI/DO
        ' display is cleared as "Disconnected" for every other message.
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)

        ElseIf g_strErrMessage <> "OK" OrElse g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ClearDIDOForTimeout("Disconnected")
        End If

        ' Each settings section is read in turn with the argument False. The search timer is
        ' enabled before the second and third grids are read.
        ReadCFS(False)
        ReadPODO(False)
        ReadAIType(False)
        ReadAQType(False)
        ReadMisc(False)
        TimerSearch.Enabled = True
        ReadGridAI2()
        ReadGridAI3()
        grpARModules.Text = " " & g_sCaption & " Modbus "

        ' Ends the redraw lock set at the start of this method. Cursors and the tree's busy flag
        ' are reset only after all reads have returned.
        Call LockWindowUpdate(0&)
        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False
        ' Setting this flag last keeps frm1013_Resize from moving controls while Load is still
        ' building them.
        m_flgLoaded = True

    End Sub

    ''' <summary>
    ''' Makes the container fill the form less an 8-pixel margin and pins the scroll bar to its
    ''' right edge. Example: a form 800 wide gives picModule a width of 792, and a 17-wide bar gets
    ''' Left = 792 − 17 − 3 = 772.
    ''' </summary>
    Private Sub frm1013_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Not (m_flgLoaded) Then Exit Sub
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3

    End Sub

    ''' <summary>
    ''' Moves each section up by the scroll value from the top recorded in Load. Example: a group
    ''' whose stored top is 300 sits at 250 when the bar's value is 50. Controls not listed here do
    ''' not scroll.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        grpDO.Top = iTop3 - VScrollBar1.Value
        grpDI.Top = iTop4 - VScrollBar1.Value
        grpBurnoutSignal.Top = iTop5 - VScrollBar1.Value
        grpAO.Top = iTop6 - VScrollBar1.Value
        SSTabAnalog.Top = iTop7 - VScrollBar1.Value
    End Sub


End Class
