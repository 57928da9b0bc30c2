' Scans for Modbus modules and lists the ones it finds under the selected tree node.
' PreSearchModulesEthernet checks the user's protocol and station-range choices and locks the
' menus and toolbar. It then runs the Ethernet scan, unlocks the controls and reports the result.
' SearchModules probes each station on the current COM port with every checked baud rate and every
' checked settings string, using RTU and/or ASCII requests. Both paths share g_isInSearching as
' the cancel flag and a "COMn is disconnected" text in g_strErrMessage as the disconnect signal,
' and they leave m_iSearchedModules holding the result.
Imports System.Management
Imports System.IO.Ports
Imports System.Threading
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Designer Controls"
#End Region

    ' ***** arrangement of RadioButton's object *****

    ' ***** FormLoad variable's ******************
    '*************** Modules Search ***************************

    

#Region "UDP Communication"

    ''' <summary>
    ''' Returns False without searching if no protocol is checked or the station range is reversed.
    ''' It also returns False when the port is found disconnected after the scan. Otherwise it
    ''' returns True after the user has been told whether the scan finished or was stopped.
    ''' </summary>
    Private Function PreSearchModulesEthernet() As Boolean

        ' A runtime error skips only the failing statement, so the menu, toolbar and screen are
        ' still re-enabled even if the scan itself raises.
        On Error Resume Next

        Dim flg As Boolean = False

        ' flg becomes True when either protocol box is checked; checking both has the same effect
        ' as checking one.
        If chkModbusE0.Checked = True Then flg = True Else If chkModbusE1.Checked = True Then flg = True
        
        If Not (flg) Then

            chkModbusE0.Focus()
            MsgBox(LoadLangString("9027") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Norvik")
            Return False

        End If


        ' Val turns non-numeric text into 0, so an empty end station with a start of 5 compares 5
        ' > 0 and the search is refused.
        If Val(txtStationE0.Text) > Val(txtStationE1.Text) Then

            txtStationE0.Focus()
            MsgBox(LoadLangString("9028") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Norvik")
            Return False

        End If

        ' The screen, menu and toolbar are locked for the whole scan, leaving only the stop
        ' commands usable. This keeps the settings from changing while the scan reads them.
        Call DisableScreenEthernet()

        txtTimeoutEthernet.Enabled = False
        txtDelayEthernet.Enabled = False

        MenuItemFile.Enabled = False
        MenuItemSearch.Enabled = False
        MenuItemSearchStop.Enabled = True
        MenuItemRefresh.Enabled = False
        MenuItemHelp.Enabled = False

        ToolbarSave.Enabled = False
        ToolbarSearch.Enabled = False
        ToolbarSearchStop.Enabled = True
        ToolbarRefresh.Enabled = False
        ToolbarContents.Enabled = False
        ToolbarAbout.Enabled = False

        ' The first search after loading keeps the tree as it is and clears the flag; every later
        ' search first removes the module nodes left under m_SelectedNode by the previous run.
        If (m_flgJustLoaded) Then
            m_flgJustLoaded = False
        Else
            If (Not m_flgJustLoaded) Then
                Call RemoveModuleNodes(m_SelectedNode)
            End If
        End If

        Status4.Text = LoadLangString("0912")

        ' TimerDisplay runs only while the scan is in progress.
        TimerDisplay.Enabled = True

        ' Runs synchronously; control returns here only when the scan ends, whether by completion,
        ' cancel or disconnect.
        Call SearchModulesEthernet()

        Status4.Text = ""

        TimerDisplay.Enabled = False

        txtTimeoutEthernet.Enabled = True
        txtDelayEthernet.Enabled = True

        MenuItemFile.Enabled = True
        MenuItemSearch.Enabled = True
        MenuItemSearchStop.Enabled = False
        MenuItemRefresh.Enabled = True
        MenuItemHelp.Enabled = True

        ToolbarSave.Enabled = True
        ToolbarSearch.Enabled = True
        ToolbarSearchStop.Enabled = False
        ToolbarRefresh.Enabled = True
        ToolbarContents.Enabled = True
        ToolbarAbout.Enabled = True

        Call EnableScreenEthernet()

        ' A disconnect message of exactly this form means the port was lost. Search stays disabled
        ' and the status texts are left as they are so the user still sees them.
        If (g_strErrMessage = ("COM" & g_iCOMPort & " " & g_strIsDisconnected)) Then

            ToolbarSearch.Enabled = False
            MenuItemSearch.Enabled = False
            Return False

        End If

        Status1.Text = ""
        Status2.Text = ""
        Status3.Text = ""
        Status4.Text = ""

        Status4.Image = Image16.Images.Item(1)

        ' When at least one module was found, the module-info array of the entry at g_iModuleIndex
        ' grows by one slot, keeping earlier entries. A child node keyed "COM" plus the port
        ' number is also added, using image indices 9 and 10.
        If (m_iSearchedModules > 0) Then

            g_arrCOMModule(g_iModuleIndex).iarrModuleInfoIndex = g_arrCOMModule(g_iModuleIndex).iarrModuleInfoIndex + 1
            ReDim Preserve g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_arrCOMModule(g_iModuleIndex).iarrModuleInfoIndex)
            m_SelectedNode.Nodes.Add("COM" & g_iCOMPort, LoadLangString("0036"), 9, 10)
        End If

        TreeView1.Focus()

        ' g_isInSearching is still True only if nothing cleared it during the scan, so the first
        ' message is shown for a finished run and the second for one that was stopped.
        If (g_isInSearching = True) Then

            TreeView1.Enabled = True
            MsgBox(LoadLangString("0901") & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Norvik")

        Else

            TreeView1.Enabled = True
            MsgBox(LoadLangString("0902") & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Norvik")

        End If

        TreeView1.Focus()

        ' Clearing the flag here ensures the next scan starts only after a new request sets it
        ' again.
        g_isInSearching = False

        Return True

    End Function
#End Region

#Region "Modbus RTU/ASCII Communication"

    ' *********************************** //// *********************************** //// *********************************** //// *********************************** //// *********************************** //// *********************************** //// *********************************** ////

    Private Sub SearchModules()

        ' Finds this port's entry in g_arrCOMModule, clears its module list and then walks the
        ' nested loops station, baud rate, settings, protocol. Each inner step first checks for
        ' cancel and disconnect. The number of probes is stations × checked baud rates × checked
        ' settings × checked protocols; stations 1 to 3 with two baud rates, one setting and both
        ' protocols gives 12 requests.
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer

        Dim strResponse As String
        Dim strModuleType As String
        Dim strResponse1 As String
        Dim strStationID As String ' when the module has an RTU protocol
        Dim strStopBit As String ' when the module has an RTU protocol
        Dim strNumberOfData As String ' when the module has an RTU protocol
        Dim n As Integer

        ' After Exit For, n holds the index of the entry whose iComPort equals the current port,
        ' and that index is passed to every AddNodes call below.
        For n = LBound(g_arrCOMModule) To UBound(g_arrCOMModule)

            If (g_iCOMPort = g_arrCOMModule(n).iComPort) Then

                Exit For

            End If

        Next n

        ' The port's module list and counter are reset before any probe, so results from an
        ' earlier scan are not kept.
        g_arrCOMModule(n).arrModuleInfo = Nothing
        g_arrCOMModule(n).iarrModuleInfoIndex = -1
        m_iSearchedModules = 0

        ' From here on, failing statements are skipped and Err.Number is checked by hand. A buffer
        ' discard that fails on a lost port is therefore caught as a disconnect instead of ending
        ' the sub.
        On Error Resume Next
        ' Non-numeric station text counts as 0; if the first station is above the last, the loop
        ' body never runs.
        Dim intFirst As Integer = CInt(Val(txtStation0.Text))
        Dim intLast As Integer = CInt(Val(txtStation1.Text))

        For k = intFirst To intLast

            ' DoEvents lets the form handle clicks between steps, so a handler that clears
            ' g_isInSearching stops the scan at the next check.
            Application.DoEvents()

            If SerialPort1.IsOpen Then

                ' Both buffers are cleared before each new station, so leftover bytes from the
                ' previous station's replies are not read as an answer.
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()

            End If

            If (Err.Number > 0) Then

                g_strErrMessage = ("COM" & g_iCOMPort & " " & g_strIsDisconnected)
                Call ComIsDisconnected()
                m_iSearchedModules = 0
                g_isInSearching = False
                Exit Sub

            End If

            If (g_isInSearching = False) Then

                Exit Sub

            End If

            m_iStation = k
            Status2.Text = g_strStation & " " & CStr(k)

            For j = LBound(chkBaudRate) To UBound(chkBaudRate)

                Application.DoEvents()

                If (chkBaudRate(j).Checked = True) Then

                    If SerialPort1.IsOpen Then

                        SerialPort1.DiscardOutBuffer()

                    End If

                    If (Err.Number > 0) Then

                        g_strErrMessage = ("COM" & g_iCOMPort & " " & g_strIsDisconnected)
                        Call ComIsDisconnected()
                        m_iSearchedModules = 0
                        g_isInSearching = False
                        Exit Sub

                    End If

                    If (g_isInSearching = False) Then

                        Exit Sub

                    End If

                    ' The baud rate is read from the checkbox caption, so each caption must be a
                    ' plain number such as 9600.
                    m_iBaudRate = CInt(chkBaudRate(j).Text)

                    For i = LBound(radSettings) To UBound(radSettings)

                        Application.DoEvents()

                        If (radSettings(i).Checked = True) Then

                            If SerialPort1.IsOpen Then

                                SerialPort1.DiscardOutBuffer()

                            End If

                            If (Err.Number > 0) Then

                                g_strErrMessage = ("COM" & g_iCOMPort & " " & g_strIsDisconnected)
                                Call ComIsDisconnected()
                                m_iSearchedModules = 0
                                g_isInSearching = False
                                Exit Sub

                            End If

                            If (g_isInSearching = False) Then

                                Exit Sub

                            End If

                            ' The settings caption is read by position: for "n,8,1", character 1
                            ' is "n", character 3 is 8 and character 5 is 1. These are the three
                            ' values passed to SetSerialPort and later compared with what the
                            ' module reports.
                            m_sSettings = radSettings(i).Text
                            Status3.Text = g_strSettings & " " & CStr(m_iBaudRate) & "," & m_sSettings
                            SetSerialPort(m_iBaudRate, Mid(m_sSettings, 1, 1), CInt(Mid(m_sSettings, 3, 1)), CInt(Mid(m_sSettings, 5, 1)))

                            If (chkModbus0.Checked = True) Then

                                Application.DoEvents()

                                If (g_isInSearching = False) Then

                                    Exit Sub

                                End If

                                Status1.Text = "RTU"
                                m_sProtocol = "RTU"
                                strResponse = ""
                                strModuleType = ""

                                ' The loop runs once; a single request is made, and Exit For only
                                ' skips the remaining checks once a reply arrives.
                                For l = 1 To 1

                                    ' The pause before and after the request depends on the baud
                                    ' rate, giving the line time to settle between frames.
                                    Thread.Sleep(Delay(m_iBaudRate))
                                    ' The first four characters of the reply are taken as the
                                    ' module type code, which decides how the reply is checked
                                    ' below.
                                    strResponse = Modbus03H_RTU(k, &HD2, 4, False)
                                    strModuleType = Mid(strResponse, 1, 4)
                                    Thread.Sleep(Delay(m_iBaudRate))

                                    ' The request routine signals a lost port by putting this
                                    ' exact text in g_strErrMessage; the scan is then abandoned
                                    ' and the found count is zeroed.
                                    If (g_strErrMessage = ("COM" & g_iCOMPort & " " & g_strIsDisconnected)) Then

                                        Call ComIsDisconnected()
                                        m_iSearchedModules = 0
                                        g_isInSearching = False
                                        Exit Sub

                                    End If

                                    If (g_isInSearching = False) Then

                                        Exit Sub

                                    End If

                                    If (strResponse <> "") Then

                                        Exit For

                                    End If

                                Next l


                                If (strResponse <> "") AndAlso IsModuleTypeFounded(strModuleType) Then


                                    ' Station 0 with "n,8,1" is handled apart. The types listed
                                    ' next are added only when the current baud rate is 115200,
                                    ' while any other recognised type is added at every baud rate.
                                    ' Station 0 with other settings fails both this test and the k
                                    ' > 0 tests below, so nothing is added.
                                    If (k = 0) AndAlso (m_sSettings = "n,8,1") Then

                                        If (strModuleType = "5188") OrElse (strModuleType = "5189") OrElse (strModuleType = "5190") OrElse (strModuleType = "5191") OrElse (strModuleType = "5288") OrElse (strModuleType = "5289") OrElse (strModuleType = "5290") OrElse (strModuleType = "5388") OrElse (strModuleType = "5389") OrElse (strModuleType = "5390") OrElse (strModuleType = "6188") OrElse (strModuleType = "6189") Then
                                            ' changing baudrate
                                            If m_iBaudRate = 115200 Then
                                                AddNodes(strResponse, n)
                                                m_SelectedNode.Expand()
                                            End If
                                        Else
                                            AddNodes(strResponse, n)
                                            m_SelectedNode.Expand()
                                        End If


                                    Else

                                        ' must have one more station to be carry out this command
                                        If (k > 0) AndAlso (((strModuleType = "1188") OrElse (strModuleType = "1189")) OrElse ((strModuleType = "2188") OrElse (strModuleType = "2189")) OrElse ((strModuleType = "5188") OrElse (strModuleType = "5189") OrElse (strModuleType = "5190") OrElse (strModuleType = "5191") OrElse (strModuleType = "5288") OrElse (strModuleType = "5289") OrElse (strModuleType = "5290") OrElse (strModuleType = "5388") OrElse (strModuleType = "5389") OrElse (strModuleType = "5390") OrElse (strModuleType = "6188") OrElse (strModuleType = "6189"))) Then
                                            ' *************** check all *.488 modules ********************

                                            AddNodes(strResponse, n)
                                            ' The listed types are accepted for any station above
                                            ' 0 without checking their settings.
                                            m_SelectedNode.Expand()

                                        Else
                                            ' *************** check all *.588 modules ********************

                                            ' must have one more station to be carry out this command
                                            If (k > 0) Then

                                                ' Other types at stations above 0 are read a second
                                                ' time, and they are added only if the values they
                                                ' report match the current settings. Type "4848"
                                                ' reads three words at &HDE, giving three
                                                ' four-character fields; the rest read two words at
                                                ' &H12E with the middle value fixed at "8".
                                                If (strModuleType = "4848") Then

                                                    strResponse1 = Modbus03H_RTU(k, &HDE, 3, False)
                                                    strStopBit = Mid(strResponse1, 5, 4)
                                                    strNumberOfData = Mid(strResponse1, 9, 4)

                                                    ' Each four-character field is mapped to the single
                                                    ' character it is compared with. A value outside the
                                                    ' mapped ones keeps its four characters and can
                                                    ' never match, so the module is skipped.
                                                    If (strStopBit = "0000") Then

                                                        strStopBit = "7"

                                                    Else

                                                        If (strStopBit = "0001") Then

                                                            strStopBit = "8"

                                                        End If

                                                    End If

                                                Else

                                                    strResponse1 = Modbus03H_RTU(k, &H12E, 2, False)
                                                    strStopBit = "8"
                                                    strNumberOfData = Mid(strResponse1, 5, 4)

                                                End If

                                                ' Example: a "4848" reply of "000000010000" maps to
                                                ' "n", "8" and "1" and matches "n,8,1"; another type
                                                ' replying "00020001" maps to "e", "8" and "2" and
                                                ' matches "e,8,2".
                                                strStationID = Mid(strResponse1, 1, 4)
                                                If (strStationID = "0000") Then

                                                    strStationID = "n"

                                                Else

                                                    If (strStationID = "0001") Then

                                                        strStationID = "o"

                                                    Else

                                                        If (strStationID = "0002") Then

                                                            strStationID = "e"

                                                        End If

                                                    End If

                                                End If

                                                If (strNumberOfData = "0000") Then

                                                    strNumberOfData = "1"

                                                Else

                                                    If (strNumberOfData = "0001") Then

                                                        strNumberOfData = "2"

                                                    End If

                                                End If

                                                ' Check with the current settings for compresion
                                                If (strStationID = Mid(m_sSettings, 1, 1)) AndAlso (strStopBit = Mid(m_sSettings, 3, 1)) AndAlso (strNumberOfData = Mid(m_sSettings, 5, 1)) Then

                                                    ' A module is listed only when all three decoded
                                                    ' values equal the current settings.
                                                    AddNodes(strResponse, n)
                                                    m_SelectedNode.Expand()

                                                End If

                                            End If

                                        End If

                                    End If

                                Else

                                    ' With no reply, or an unrecognised type, an extra pause is
                                    ' made before the next probe.
                                    Thread.Sleep(Delay(m_iBaudRate))

                                End If

                            End If

                            ' The ASCII probe runs after the RTU probe on the same station, baud
                            ' rate and settings when both protocols are checked, so one module may
                            ' answer to both.
                            If (chkModbus1.Checked = True) Then

                                Application.DoEvents()

                                If (g_isInSearching = False) Then

                                    Exit Sub

                                End If

                                Status1.Text = "ASCII"
                                m_sProtocol = "ASCII"

                                strResponse = ""
                                strModuleType = ""

                                For l = 1 To 1

                                    Thread.Sleep(Delay(m_iBaudRate))

                                    ' The same request is sent as in RTU, framed as ASCII, and the
                                    ' module type is taken from the first four characters in the
                                    ' same way.
                                    strResponse = Modbus03H_ASCII(k, &HD2, 4, False)
                                    strModuleType = Mid(strResponse, 1, 4)

                                    Thread.Sleep(Delay(m_iBaudRate))

                                    ' The disconnect and cancel checks match the RTU branch.
                                    If (g_strErrMessage = ("COM" & g_iCOMPort & " " & g_strIsDisconnected)) Then

                                        Call ComIsDisconnected()
                                        m_iSearchedModules = 0
                                        g_isInSearching = False
                                        Exit Sub

                                    End If

                                    If (g_isInSearching = False) Then

                                        Exit Sub

                                    End If

                                    If (strResponse <> "") Then

                                        Exit For

                                    End If

                                Next l

                                If (strResponse <> "") AndAlso IsModuleTypeFounded(strModuleType) Then

                                    ' Unlike RTU, the ASCII branch has no station-0 special case.
                                    Thread.Sleep(Delay(m_iBaudRate))

                                    ' must have one more station to be carry out this command
                                    If (k > 0) AndAlso (((strModuleType = "1188") OrElse (strModuleType = "1189")) OrElse ((strModuleType = "2188") OrElse (strModuleType = "2189")) OrElse ((strModuleType = "5188") OrElse (strModuleType = "5189") OrElse (strModuleType = "5190") OrElse (strModuleType = "5191") OrElse (strModuleType = "5288") OrElse (strModuleType = "5289") OrElse (strModuleType = "5290") OrElse (strModuleType = "5388") OrElse (strModuleType = "5389") OrElse (strModuleType = "5390") OrElse (strModuleType = "6188") OrElse (strModuleType = "6189"))) Then

                                        ' *************** check all *.488 modules ********************

                                        AddNodes(strResponse, n)
                                        ' The listed types are added directly for stations above
                                        ' 0, as in RTU.
                                        m_SelectedNode.Expand()

                                    Else

                                        ' *************** check all *.588 modules ********************

                                        If (strModuleType = "4848") Then

                                            ' The settings check here has no station test, so
                                            ' station 0 is also read a second time and verified
                                            ' against the settings.
                                            strResponse1 = Modbus03H_ASCII(k, &HDE, 3, False)
                                            strStopBit = Mid(strResponse1, 5, 4)
                                            strNumberOfData = Mid(strResponse1, 9, 4)

                                            If (strStopBit = "0000") Then

                                                strStopBit = "7"

                                            Else

                                                If (strStopBit = "0001") Then

                                                    strStopBit = "8"

                                                End If

                                            End If

                                        Else

                                            strResponse1 = Modbus03H_ASCII(k, &H12E, 2, False)
                                            strStopBit = "8"
                                            strNumberOfData = Mid(strResponse1, 5, 4)

                                        End If

                                        ' The decoding is the same as in RTU: "0000", "0001" and
                                        ' "0002" become "n", "o" and "e", and the other fields map
                                        ' 0 and 1 as before.
                                        strStationID = Mid(strResponse1, 1, 4)
                                        If (strStationID = "0000") Then

                                            strStationID = "n"

                                        Else

                                            If (strStationID = "0001") Then

                                                strStationID = "o"

                                            Else

                                                If (strStationID = "0002") Then

                                                    strStationID = "e"

                                                End If

                                            End If

                                        End If

                                        If (strNumberOfData = "0000") Then

                                            strNumberOfData = "1"

                                        Else

                                            If (strNumberOfData = "0001") Then

                                                strNumberOfData = "2"

                                            End If

                                        End If

                                        ' Check with the current settings for compresion
                                        If (strStationID = Mid(m_sSettings, 1, 1)) AndAlso (strStopBit = Mid(m_sSettings, 3, 1)) AndAlso (strNumberOfData = Mid(m_sSettings, 5, 1)) Then

                                            ' A module is added only when all three decoded values
                                            ' match m_sSettings.
                                            AddNodes(strResponse, n)
                                            m_SelectedNode.Expand()

                                        End If

                                    End If

                                Else

                                    ' The extra pause after an empty or unrecognised ASCII reply
                                    ' matches the one in the RTU branch.
                                    Thread.Sleep(Delay(m_iBaudRate))

                                End If

                            End If

                        End If

                    Next i

                End If

            Next j

        Next k

    End Sub

#End Region

End Class
