' Runs a search for modules over Ethernet between two station numbers, using the Modbus RTU and/or
' ASCII framings chosen on frmEthernet. PreSearchModulesEthernet checks the input and locks the
' menus and toolbar. It then calls SearchModulesEthernet, restores the UI and reports the outcome
' in the tree and a message box. The two methods share global state: g_isInSearching is the stop
' flag, and g_arrCOMModule, g_SelectedNode and m_iSearchedModules receive the results.
Imports Microsoft.Office.Interop.Owc11
Imports System.Resources
Partial Public Class frmMainMDI
    Inherits System.Windows.Forms.Form


#Region "Variables"
#End Region

#Region "Functions & Subs"
    ''' <summary>
    ''' Returns False without searching if neither protocol box is checked or the station range is
    ''' reversed. It also returns False after a search that ends with the port-disconnected error.
    ''' Otherwise it returns True.
    ''' </summary>
    Private Function PreSearchModulesEthernet() As Boolean
        ' From here on, a statement that raises an error is skipped and execution continues with
        ' the next line.
        On Error Resume Next

        Dim flgCheck As Boolean = False

        If frmEthernet.chkModbusE0.Checked Then
            flgCheck = True
        Else
            If frmEthernet.chkModbusE1.Checked Then
                flgCheck = True
            End If
        End If
        If flgCheck = False Then
            frmEthernet.chkModbusE0.Focus()
            MsgBox(LoadLangString("9027") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Return False
        End If

        ' Val turns each text into a number, and empty text gives 0. For example, start "5" and
        ' end "3" gives 5 > 3, so the search is refused. Equal values search a single station.
        If Val(frmEthernet.txtStationE0.Text) > Val(frmEthernet.txtStationE1.Text) Then
            frmEthernet.txtStationE0.Focus()
            MsgBox(LoadLangString("9028") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Return False
        End If

        DisableScreenEthernet()

        frmEthernet.txtTimeoutEthernet.Enabled = False
        MenuItemFile.Enabled = False
        MenuItemSearch.Enabled = False
        MenuItemSearchStop.Enabled = True
        MenuItemRefresh.Enabled = False
        MenuItemLanguage.Enabled = False
        MenuItemHelp.Enabled = False
        ToolbarSave.Enabled = False
        ToolbarSearch.Enabled = False
        ToolbarSearchStop.Enabled = True
        ToolbarRefresh.Enabled = False
        ToolbarContents.Enabled = False
        ToolbarAbout.Enabled = False

        ' On the first search after loading, only the flag is cleared. On every later search, the
        ' module nodes under g_SelectedNode are removed first, so results do not pile up.
        If m_flgJustLoaded = True Then
            m_flgJustLoaded = False
        Else
            If m_flgJustLoaded = False Then
                RemoveModuleNodes(g_SelectedNode)
            End If
        End If

        Status4.Text = LoadLangString("0912")
        TimerDisplay.Enabled = True

        ' Blocks until the station loop ends, is stopped, or finds a module. The UI stays
        ' responsive only through the DoEvents calls inside that loop.
        SearchModulesEthernet()

        Status4.Text = System.String.Empty
        TimerDisplay.Enabled = False

        frmEthernet.txtTimeoutEthernet.Enabled = True
        MenuItemFile.Enabled = True
        MenuItemSearch.Enabled = True
        MenuItemSearchStop.Enabled = False
        MenuItemRefresh.Enabled = True
        MenuItemLanguage.Enabled = True
        MenuItemHelp.Enabled = True
        ToolbarSave.Enabled = True
        ToolbarSearch.Enabled = True
        ToolbarSearchStop.Enabled = False
        ToolbarRefresh.Enabled = True
        ToolbarContents.Enabled = True
        ToolbarAbout.Enabled = True
        EnableScreenEthernet()

        ' On the disconnected error, search stays disabled and the status texts are not cleared.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ToolbarSearch.Enabled = False
            MenuItemSearch.Enabled = False
            Return False
        End If

        Status1.Text = System.String.Empty
        Status2.Text = System.String.Empty
        Status3.Text = System.String.Empty
        Status4.Text = System.String.Empty
        Status4.Image = Image16.Images(1)

        ' Grows arrModuleInfo by one slot, keeping the existing entries, and adds a tree node
        ' under the selected node.
        If m_iSearchedModules > 0 Then

            With g_arrCOMModule(g_iModuleIndex)
                .iarrModuleInfoIndex += 1
                ReDim Preserve .arrModuleInfo(.iarrModuleInfoIndex)
            End With

            g_SelectedNode.Nodes.Add("COM" & g_iCOMPort, LoadLangString("0036"), 9, 10)

        End If

        frmTree.TreeView1.Focus()
        ' The message shown depends on whether g_isInSearching is still set. The flag is cleared
        ' afterwards in either case.
        If g_isInSearching = True Then
            frmTree.TreeView1.Enabled = True
            MsgBox(LoadLangString("0901") & Space(6), MsgBoxStyle.Information, "ATC")    '唳腯
        Else
            frmTree.TreeView1.Enabled = True
            MsgBox(LoadLangString("0902") & Space(6), MsgBoxStyle.Information, "ATC")    '磅秤
        End If
        frmTree.TreeView1.Focus()

        g_isInSearching = False

        Return True
    End Function

    Private Sub SearchModulesEthernet()
        Dim i As Integer

        ' Finds the module entry whose sIP matches g_sIP. The index i is later passed to AddNodes.
        For i = LBound(g_arrCOMModule) To UBound(g_arrCOMModule)
            If g_sIP = g_arrCOMModule(i).sIP Then
                Exit For
            End If
        Next i

        ' Clears the previous results. Setting the index to -1 means the first ReDim Preserve at
        ' index + 1 creates element 0.
        With g_arrCOMModule(i)
            .arrModuleInfo = Nothing
            .iarrModuleInfoIndex = -1
        End With
        m_iSearchedModules = 0
        Status1.Text = g_strConnectType

        On Error Resume Next

        Dim iStationEthernet0 As Integer = Val(frmEthernet.txtStationE0.Text)
        Dim iStationEthernet1 As Integer = Val(frmEthernet.txtStationE1.Text)

        Dim iStation As Integer

        Dim sRxDataSearch As String = ""

        Dim strRxDataMID As String = ""
        Dim strRxData As String = ""

        Dim iTimes As Integer

        ' Tries each station in turn. It leaves the sub as soon as one module is recognised, so at
        ' most one module is added per search.
        For iStation = iStationEthernet0 To iStationEthernet1

            ' Lets pending UI events run, so a stop command can clear g_isInSearching before the
            ' next request.
            Application.DoEvents()

            If g_isInSearching = False Then
                Exit Sub
            End If

            g_iStation = iStation
            Status2.Text = g_strStation & " " & iStation

            '********************************
            '*       哿 Modbus RTU 蹿玜
            '********************************
            If frmEthernet.chkModbusE0.Checked Then

                Application.DoEvents()
                If g_isInSearching = False Then
                    Exit Sub
                End If

                g_sProtocol = "RTU"

                strRxDataMID = ""
                strRxData = ""


                ' Reads 3 registers from &HD2 with the framing that matches the client type. Any
                ' other client type leaves strRxData empty, so nothing is recognised.
                Select Case g_strClientType
                    Case "TCP", "UDP"
                        strRxData = Modbus03H_TCP(iStation, &HD2, 3, False)
                    Case "TCP_RTU", "UDP_RTU"
                        strRxData = Modbus03H_RTU(iStation, &HD2, 3, False)
                End Select

                ' The first four characters of the reply are the model code used in the checks
                ' below.
                strRxDataMID = Mid(strRxData, 1, 4)

                If strRxData <> System.String.Empty Then

                    ' For these codes, or codes starting with these two-digit prefixes, register
                    ' &HDF is also read to get the control type.
                    If strRxDataMID = "1012" Or strRxDataMID = "1013" _
                        Or strRxDataMID = "1026" Or strRxDataMID = "1036" _
                        Or strRxDataMID = "1038" Or strRxDataMID = "1019" _
                        Or strRxDataMID = "1020" Or Mid(strRxDataMID, 1, 2) = "51" _
                        Or Mid(strRxDataMID, 1, 2) = "52" Or Mid(strRxDataMID, 1, 2) = "53" _
                        Or Mid(strRxDataMID, 1, 2) = "12" Or Mid(strRxDataMID, 1, 2) = "17" _
                        Or Mid(strRxDataMID, 1, 2) = "18" Or Mid(strRxDataMID, 1, 2) = "19" Then

                        ' Retries up to 5 times until the reply is "0000" or "0001". Each failed
                        ' try is overwritten with "0001" and followed by a 10 ms pause, so five
                        ' failures leave the value at "0001".
                        For iTimes = 1 To 5
                            Select Case g_strClientType
                                Case "TCP", "UDP"
                                    sRxDataSearch = Modbus03H_TCP(iStation, &HDF, 1, False)
                                Case "TCP_RTU", "UDP_RTU"
                                    sRxDataSearch = Modbus03H_RTU(iStation, &HDF, 1, False)
                            End Select
                            If sRxDataSearch = "0000" Or sRxDataSearch = "0001" Then
                                Exit For
                            End If

                            sRxDataSearch = "0001"
                            System.Threading.Thread.Sleep(10)
                        Next iTimes
                        ' Val("0000") gives 0 and Val("0001") gives 1.
                        g_iCtrlType = Val(sRxDataSearch)
                    End If

                End If

                ' A recognised code is added to the tree for module entry i, and the search ends.
                If IsModuleTypeFounded(strRxDataMID) Then
                    Call AddNodes(strRxData, i)
                    g_SelectedNode.Expand()
                    Exit Sub
                End If
            End If

            '********************************
            '*       哿 Modbus ASCII 蹿玜
            '********************************
            If frmEthernet.chkModbusE1.Checked Then

                Application.DoEvents()
                If g_isInSearching = False Then
                    Exit Sub
                End If

                ' Unlike the RTU branch, this branch replaces the connection type in Status1 with
                ' "ASCII".
                Status1.Text = "ASCII"
                g_sProtocol = "ASCII"

                strRxDataMID = ""
                strRxData = ""

                strRxData = Modbus03H_ASCII(iStation, &HD2, 3, False)
                strRxDataMID = Mid(strRxData, 1, 4)

                ' A disconnected port stops the search after ComIsDisconnected runs. The caller
                ' then sees the same error text and keeps search disabled.
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    Call ComIsDisconnected()
                    Exit Sub
                End If

                If Not g_isInSearching Then
                    Exit Sub
                End If

                ' Same as the RTU branch: the first recognised module is added and the search
                ' ends.
                If IsModuleTypeFounded(strRxDataMID) Then
                    Call AddNodes(strRxData, i)
                    g_SelectedNode.Expand()
                    Exit Sub
                End If



            End If

        Next iStation

    End Sub

#End Region

#Region "Control Arrays & Events"


#End Region


End Class
