' Holds the program's shared state and the helpers that act on it: image indexes for the port
' tree, serial and network objects, the per-port table of found modules, fonts, database
' connections, UI flags and language strings. Open_Comm and SetSerialPort configure
' frmMain.SerialPort1 for g_iCOMPort. RemoveModuleNodes and ComIsDisconnected clear a port's
' module nodes using the g_arrCOMModule entry at g_iModuleIndex. CommandButtonPreHandle starts a
' command by stopping the caller's timer and raising g_flgCmdPressing, and the three Setting
' routines undo this. HexToBin and BinToHex feed GetSignedNumber, while Ceil and Delay round up by
' splitting a formatted quotient on g_sDecimalSeparator.
Option Explicit On

Module modOperation

    Public Const g_strVersion As String = "5.7.52"
    Public Const g_strCompanyName As String = "Nexora"
    Public Const g_strAboutMe As String = ""
    Public Const g_strTitle As String = "Utility"

    'Tree View
    Public Const g_iTreeIndexPC As Integer = 0
    Public Const g_iTreeIndexCOM As Integer = 1
    Public Const g_iTreeIndexCOM_Selected As Integer = 2
    Public Const g_iTreeIndexRTU As Integer = 3
    Public Const g_iTreeIndexRTU_Selected As Integer = 4
    Public Const g_iTreeIndexASCII As Integer = 5
    Public Const g_iTreeIndexASCII_Selected As Integer = 6
    Public Const g_iTreeIndexAR As Integer = 7
    Public Const g_iTreeIndexAR_Selected As Integer = 8
    Public Const g_iTreeIndexALL As Integer = 9
    Public Const g_iTreeIndexALL_Selected As Integer = 10
    Public Const g_iTreeIndexTSRTU As Integer = 11
    Public Const g_iTreeIndexTSRTU_Selected As Integer = 12
    Public Const g_iTreeIndexTSASC As Integer = 13
    Public Const g_iTreeIndexTSASC_Selected As Integer = 14
    Public Const g_iTreeIndexDongle As Integer = 15
    Public Const g_iTreeIndexDongle_Selected As Integer = 16

    Public g_flgYcTest As Boolean
    Public g_flgARControllerFound As Boolean
    Public g_flgARAnalogFound As Boolean

    Public g_iFrmTreeWidth As Integer

    'Communications
    Public g_TcpClient As System.Net.Sockets.TcpClient
    Public g_UdpSendClient As System.Net.Sockets.UdpClient
    Public g_UdpReceClient As System.Net.Sockets.UdpClient
    Public g_ReceEndPoint As System.Net.IPEndPoint

    Public g_flgEthernetEnabled, g_isEthernetConnected As Boolean
    ''' <summary>
    ''' One entry per serial port or network connection. arrModuleInfo holds the modules found on
    ''' it. RemoveModuleNodes removes one tree child per arrModuleInfo element while
    ''' iarrModuleInfoIndex is above -1, then sets it to -1.
    ''' </summary>
    Public Structure COMModuleStruct
        Dim iComPort As Integer
        Dim arrModuleInfo() As ModuleInfoStruct
        Dim iarrModuleInfoIndex As Integer
        Dim isEthernet As Boolean
        Dim sConnection As String
        Dim sIP As String
        Dim sServerIP As String
        Dim iPortTx As Integer
        Dim iPortRx As Integer
    End Structure
    Public Structure ModuleInfoStruct
        Dim iNodeNo As Integer
        Dim sModuleFullName As String
        Dim sModuleType As String
        Dim iStation As Integer
        Dim sStationDec As String
        Dim sStationHex As String
        Dim sProtocol As String
        Dim iBaudRate As Integer
        Dim sSettings As String
        Dim sVer As String
        Dim iWaitTime As Integer
        Dim sServerIP As String
        Dim sPortTx As String
        Dim sPortRx As String
        Dim iDICh As Integer
        Dim iDOCh As Integer
        Dim iAICh As Integer
        Dim iAOCh As Integer
        Dim sHexPODO As String
        Dim sHexCFS As String
        Dim isPODOScanned As Boolean
        Dim isCFSScanned As Boolean
        Dim sCSEnable As String
        Dim sCSFlag As String
        Dim isARModule As Boolean
        Dim isDBChecked As Boolean
        Dim sPassword As String
        Dim isPwdSet As Boolean
        Dim sVerified As String
        Dim isVerified As Boolean
        Dim sTabFName As String
        Dim isFileStar As Boolean
        Dim iRowCount As Integer 'Virtual counting for all files
        Dim arrFiles() As String
        Dim arrSection(,) As String
        Dim sSection As String
    End Structure

    ''' <summary>
    ''' The routines in this module touch only the entry at g_iModuleIndex.
    ''' </summary>
    Public g_arrCOMModule() As COMModuleStruct
    Public g_iModuleIndex As Integer

    'COM Module
    Public g_iCOMPort As Integer
    Public g_sIP As String
    ''' <summary>
    ''' Open_Comm sets this to 0 on entry and to Err.Number when opening fails.
    ''' </summary>
    Public g_iErrNumber As Integer
    Public g_flgEnd As Boolean
    Public g_flgRemoveModuleNodes As Boolean

    Public g_strClientType, g_strConnectType As String

    Public g_iLimitPolling As Integer
    Public g_iLimit, g_iLogNumber, g_iLogCount As Integer
    Public g_flgWriteToLog As Boolean
    Public g_sLog As String
    Public g_sJasonKey As String
    Public g_sGartatiaKey As String

    'Font
    Public g_fFontA6, g_fFontA625, g_fFontA675, g_fFontA75, g_fFontA8, g_fFontA825, g_fFontA9, _
        g_fFontC6, g_fFontC75, g_fFontC8, g_fFontC9, g_fFontT675, g_fFontT9 As Drawing.Font

    'Database
    Public g_cnMonitorALL As OleDb.OleDbConnection
    Public g_cnAnalog As OleDb.OleDbConnection
    Public g_cnControl As OleDb.OleDbConnection
    Public g_cnSettings As OleDb.OleDbConnection



    Public g_strForSettings As String
    ''' <summary>
    ''' Get error message and set g_strErrMessage in frmMain
    ''' </summary>
    Public g_strErrMessage As String
    Public g_flgCmdPressing As Boolean
    ''' <summary>
    ''' CommandButtonPreHandle sets this to 2 (the value of eSignalFrom.eSave) while a command runs,
    ''' and each Setting routine puts it back to 1.
    ''' </summary>
    Public g_iSignalFrom As Integer
    Public g_iTimeout As Integer
    Public g_iDelay As Integer
    ''' <summary>
    ''' Mirrors the last result Ceil computed from a quotient with no more than one separator.
    ''' </summary>
    Public g_iCeil As Integer

    Public Enum eSignalFrom
        eSave = 2
        eSearchCancel = 3
    End Enum
    Public Enum eLimitPolling
        eInit = 0
        eEXIT = 3
    End Enum


    Public g_isInSearching As Boolean
    Public g_flgPollingAll As Boolean
    Public g_isPollingAllProcessing As Boolean
    Public g_isTreeProcessing As Boolean
    Public g_flgStopQuerying As Boolean
    Public g_flgForcedLeave As Boolean
    Public g_flgRedo As Boolean
    Public g_flgSignalFromController As Boolean
    Public g_strTabFileName As String
    Public g_iTBarVolumeValue As Integer
    Public g_flgSettingsMDB As Boolean = False
    Public g_iMaxRowConunt As Integer


    Public Structure Language
        Dim sIndex As String
        Dim sLang As String
    End Structure
    ''' <summary>
    ''' Searched front to back by LoadLangString, so when an sIndex appears twice, the first entry
    ''' wins.
    ''' </summary>
    Public g_arrLang() As Language

    Public g_strCmdRestore, g_strCmdUpdate, g_strCmdOK, g_strCmdCancel, g_strCmdWrite, g_strCmdExit, _
        g_strCmdSync, g_strToopTipMoreInfo, g_str0921, g_str0070, g_str0511, g_strIsDisconnected, _
        g_strDBDesc, g_strDBSearch, g_strDBStopInsert, g_strDBInsertData, g_strUpdateSuccess, g_strTimeout As String

    'frmSettings
    Public g_strStation, g_strSettings As String


    ''' <summary>
    ''' SelectedNode is ByRef. A module node is replaced by its parent COM or IP node, and the
    ''' caller sees that change.
    ''' </summary>
    Public Sub RemoveModuleNodes(ByRef SelectedNode As TreeNode)
        ' A failing statement, such as Nodes(0) on a node with fewer children than expected, is
        ' skipped, so the flag and index below are still reset.
        On Error Resume Next
        ' Only frmMain passes a node of its own tree: the main tree's port loses its module nodes too.
        If SelectedNode IsNot g_SelectedNode Then
            ' The recursive call ends by setting iarrModuleInfoIndex to -1. It is saved and
            ' restored so that this call still removes the nodes from the caller's own tree.
            Dim iIndex As Integer = g_arrCOMModule(g_iModuleIndex).iarrModuleInfoIndex
            RemoveModuleNodes(g_SelectedNode)
            g_arrCOMModule(g_iModuleIndex).iarrModuleInfoIndex = iIndex
        End If
        ' Stays True only while this routine is removing nodes.
        g_flgRemoveModuleNodes = True

        ' A port node is recognised by a "." in its text (an IP address) on Ethernet, or by a
        ' leading "COM" on serial. Any other node climbs exactly one level, so a module under
        ' "COM3" becomes "COM3".
        If g_isEthernetConnected Then
            If InStr(SelectedNode.Text, ".") = 0 Then SelectedNode = SelectedNode.Parent
        Else
            If Left(SelectedNode.Text, 3) <> "COM" Then SelectedNode = SelectedNode.Parent
        End If
        ' Always removes the first child, once per element. Bounds 0 to 2 remove the first three
        ' module nodes.
        If g_arrCOMModule(g_iModuleIndex).iarrModuleInfoIndex > -1 Then
            Dim iLBound, iUBound, i As Integer
            iLBound = LBound(g_arrCOMModule(g_iModuleIndex).arrModuleInfo)
            iUBound = UBound(g_arrCOMModule(g_iModuleIndex).arrModuleInfo)
            For i = iLBound To iUBound
                SelectedNode.Nodes(0).Remove()
            Next
        End If
        g_flgRemoveModuleNodes = False
        ' With the index at -1, a second call removes nothing.
        g_arrCOMModule(g_iModuleIndex).iarrModuleInfoIndex = -1
        g_frmActiveForm.Cursor = Cursors.Default
    End Sub

    ''' <param name="iBaudRate">9600</param>
    ''' <param name="sParity">"n"</param>
    ''' <param name="iDataBits">8</param>
    ''' <param name="iStopBits">1</param>
    ''' <param name="picPass">picPass</param>
    ''' <param name="flgAlarm">True</param>
    ''' <returns>
    ''' 0: Succeed to open port.
    ''' 1: Port is already open.
    ''' 2: Port does not be found in the system.
    ''' </returns>
    Public Function Open_Comm(ByVal iBaudRate As Integer, _
                              ByVal sParity As String, _
                              ByVal iDataBits As Integer, _
                              ByVal iStopBits As Integer, _
                              ByRef picPass As Panel, _
                              ByVal flgAlarm As Boolean) As Integer
        ' Any exception jumps to L0, which reports it and returns 2.
        On Error GoTo L0
        g_iErrNumber = 0
        ' This branch shows its message box whatever flgAlarm is. flgAlarm is used only on the
        ' error path.
        If frmMain.SerialPort1.IsOpen Then
            picPass.Visible = False
            frmMain.picNone.Visible = True
            frmMain.lblMessage.Text = "COM" & g_iCOMPort & " is already open."
            MsgBox("COM" & g_iCOMPort & " is already open." & Space(6), MsgBoxStyle.Exclamation, g_strCompanyName)
            Return 1
        Else
            ' The port is opened with 9600, "n", 8, 1, and the caller's settings are applied only
            ' after Open succeeds.
            frmMain.SerialPort1.PortName = "COM" & g_iCOMPort
            SetSerialPort(9600, "n", 8, 1)
            If frmMain.SerialPort1.IsOpen = False Then frmMain.SerialPort1.Open()
            SetSerialPort(iBaudRate, sParity, iDataBits, iStopBits)
            Return 0
        End If
' Only Err.Number 5 and 57 rewrite lblMessage. Any other error shows whatever text the label
' already held.
L0:
        g_iErrNumber = Err.Number
        picPass.Visible = False
        frmMain.picNone.Visible = True
        If g_iErrNumber = 5 Then
            frmMain.lblMessage.Text = "COM" & g_iCOMPort & " is not available."
        ElseIf g_iErrNumber = 57 Then
            frmMain.lblMessage.Text = "COM" & g_iCOMPort & " is disconnected."
        End If
        If flgAlarm Then MsgBox(frmMain.lblMessage.Text & Space(6), MsgBoxStyle.Exclamation, g_strCompanyName)
        Return 2
    End Function

    ''' <param name="iBaudRate">9600</param>
    ''' <param name="sParity">"n"</param>
    ''' <param name="iDataBits">8</param>
    ''' <param name="iStopBits">1</param>
    Public Sub SetSerialPort(ByVal iBaudRate As Integer, _
                             ByVal sParity As String, _
                             ByVal iDataBits As Integer, _
                             ByVal iStopBits As Integer)
        ' Any property that rejects its value is skipped, and the remaining settings are still
        ' applied.
        On Error Resume Next
        frmMain.SerialPort1.BaudRate = iBaudRate
        frmMain.SerialPort1.DataBits = iDataBits
        ' The integer is converted to the StopBits enum, so 1 selects StopBits.One.
        frmMain.SerialPort1.StopBits = iStopBits
        ' Only lowercase "n", "e" and "o" are matched. Any other string leaves the port's parity
        ' as it was.
        If sParity = "n" Then
            frmMain.SerialPort1.Parity = IO.Ports.Parity.None
        ElseIf sParity = "e" Then
            frmMain.SerialPort1.Parity = IO.Ports.Parity.Even
        ElseIf sParity = "o" Then
            frmMain.SerialPort1.Parity = IO.Ports.Parity.Odd
        End If
    End Sub

    ''' <param name="iNum">16</param>
    ''' <param name="iDividend">8</param>
    ''' <returns>iResult</returns>
    Public Function Ceil(ByVal iNum As Integer, ByVal iDividend As Long) As Integer
        Dim sTemp As String
        Dim arrResult() As String
        ' Rounds up by text: with no separator the quotient is whole, and with one separator the
        ' integer part plus one is taken. For example, 16/8 gives "2" and returns 2, while 17/8
        ' gives "2.125" and returns 3.
        sTemp = CStr(iNum / iDividend)
        arrResult = Split(sTemp, g_sDecimalSeparator)
        Dim iResult As Integer
        If UBound(arrResult) = 0 Then
            g_iCeil = Val(arrResult(0))
            iResult = Val(arrResult(0))
        ElseIf UBound(arrResult) = 1 Then
            g_iCeil = Val(arrResult(0)) + 1
            iResult = Val(arrResult(0)) + 1
        Else
            ' Text with more than one separator returns 0 and leaves g_iCeil unchanged.
            Exit Function
        End If
        Return iResult
    End Function


    ''' <summary>
    ''' Transform 24hr format to 12hr format
    ''' </summary>
    ''' <param name="sTime">14</param>
    ''' <returns>02 PM</returns>
    Public Function To12hrFormat(ByVal sTime As String) As String
        Dim sHr, sMin, sAMPM As String
        ' Expects "HH:mm": the hour is read from characters 1–2 and the minutes from 4–5.
        sHr = Mid(sTime, 1, 2)
        sMin = Mid(sTime, 4, 2)
        If sHr = "00" Then
            sAMPM = " AM"
        ElseIf Val(sHr) > 12 Then
            ' Because & binds after -, 14 becomes "0" & 2, giving "02". Hours 22 and 23 already
            ' have two digits, giving "10" and "11".
            If Val(sHr) < 22 Then sHr = "0" & Val(sHr) - 12 Else sHr = Val(sHr) - 12
            sAMPM = " PM"
        ElseIf Val(sHr) = 12 Then
            ' Noon is written "00 PM". To24hrFormat turns this back into "12", so the two
            ' functions round-trip.
            sHr = "00"
            sAMPM = " PM"
        Else
            sAMPM = " AM"
        End If
        Return sHr & ":" & sMin & sAMPM
    End Function

    ''' <summary>
    ''' Transform 12hr format to 24hr format
    ''' </summary>
    ''' <param name="sTime">02:45 PM</param>
    ''' <returns>14:45</returns>
    Public Function To24hrFormat(ByVal sTime As String) As String
        Dim sHr, sMin, sAMPM As String
        ' Expects "hh:mm AM" or "hh:mm PM", with the suffix at characters 7–8.
        sHr = Mid(sTime, 1, 2)
        sMin = Mid(sTime, 4, 2)
        sAMPM = Mid(sTime, 7, 2)
        If sHr = "00" And sAMPM = "AM" Then
            sHr = "00"
        ElseIf sHr = "00" And sAMPM = "PM" Then
            sHr = "12"
        ElseIf sAMPM = "PM" And Val(sHr) < 12 Then
            ' Adds 12 to a PM hour below 12, so "02:45 PM" becomes "14:45". An AM hour other than
            ' "00" passes through unchanged.
            sHr = Val(sHr) + 12
        End If
        Return sHr & ":" & sMin
    End Function

    ''' <summary>
    ''' ERROR 4 must be 0001
    ''' </summary>
    ''' <param name="strHex">Hex string</param>
    ''' <returns>Bin string</returns>
    Public Function HexToBin(ByVal strHex As String) As String
        Dim i As Integer
        Dim strCurrentHex As String
        Dim strResult As String = ""

        ' Each digit expands to four bits, so "1F" gives "00011111". Only uppercase 0–9 and A–F
        ' are matched, and any other character adds nothing, so the result is shorter.
        For i = 1 To Len(strHex)
            strCurrentHex = Mid(strHex, i, 1)
            Select Case strCurrentHex
                Case "0"
                    strResult &= "0000"
                Case "1"
                    strResult &= "0001"
                Case "2"
                    strResult &= "0010"
                Case "3"
                    strResult &= "0011"
                Case "4"
                    strResult &= "0100"
                Case "5"
                    strResult &= "0101"
                Case "6"
                    strResult &= "0110"
                Case "7"
                    strResult &= "0111"
                Case "8"
                    strResult &= "1000"
                Case "9"
                    strResult &= "1001"
                Case "A"
                    strResult &= "1010"
                Case "B"
                    strResult &= "1011"
                Case "C"
                    strResult &= "1100"
                Case "D"
                    strResult &= "1101"
                Case "E"
                    strResult &= "1110"
                Case "F"
                    strResult &= "1111"
            End Select
        Next

        Return strResult
    End Function
    ''' <summary>
    ''' 0001 must be ERROR 4
    ''' </summary>
    ''' <param name="strBin">Bin string</param>
    ''' <returns>Hex string</returns>
    Public Function BinToHex(ByVal strBin As String) As String
        Dim strResult As String = ""
        ' Only an exact four-character group of 0s and 1s converts. Anything else, including "" or
        ' a shorter group, returns "".
        Select Case strBin
            Case "0000"
                strResult = "0"
            Case "0001"
                strResult = "1"
            Case "0010"
                strResult = "2"
            Case "0011"
                strResult = "3"
            Case "0100"
                strResult = "4"
            Case "0101"
                strResult = "5"
            Case "0110"
                strResult = "6"
            Case "0111"
                strResult = "7"
            Case "1000"
                strResult = "8"
            Case "1001"
                strResult = "9"
            Case "1010"
                strResult = "A"
            Case "1011"
                strResult = "B"
            Case "1100"
                strResult = "C"
            Case "1101"
                strResult = "D"
            Case "1110"
                strResult = "E"
            Case "1111"
                strResult = "F"
        End Select
        Return strResult
    End Function

    ''' <summary>
    ''' This function to change X into P than add up to the final result.
    ''' </summary>
    ''' <param name="strParam">This parameter strings from left to right and should be capital letter.</param>
    ''' <returns>Zoom table HEX means the result of X table HEX (values from all tables add up)</returns>
    Public Function GetHexValue(ByVal strParam As String) As ULong
        Dim i As Integer
        Dim sDigit As String
        Dim ulDigitValue As ULong
        If strParam = "" Then Return 0
        ' Each digit is weighted by 16 raised to its distance from the right, and the total builds
        ' up in the function's own return variable, which starts at 0. For example, "1A" gives
        ' 1*16 + 10*1 = 26.
        For i = 1 To Len(strParam)
            sDigit = Mid(strParam, i, 1)
            Select Case sDigit
                Case "A"
                    ulDigitValue = CULng(10UL * Pow(16, Len(strParam) - i))
                Case "B"
                    ulDigitValue = CULng(11UL * Pow(16, Len(strParam) - i))
                Case "C"
                    ulDigitValue = CULng(12UL * Pow(16, Len(strParam) - i))
                Case "D"
                    ulDigitValue = CULng(13UL * Pow(16, Len(strParam) - i))
                Case "E"
                    ulDigitValue = CULng(14UL * Pow(16, Len(strParam) - i))
                Case "F"
                    ulDigitValue = CULng(15UL * Pow(16, Len(strParam) - i))
                Case Else
                    ' Any other character is converted as a number, so lowercase letters or
                    ' non-digits raise a conversion error.
                    ulDigitValue = Mid(strParam, i, 1) * Pow(16, Len(strParam) - i)
            End Select
            GetHexValue = GetHexValue + ulDigitValue
        Next
    End Function

    Public Function GetSignedNumber(ByVal sHex As String) As Integer
        Dim sBin, sByte3, sByte2, sByte1, sByte0, sSign, sTemp As String
        Dim iTemp As Integer
        ' Reads the input as 16 bits: the top bit is the sign and the other 15 are the magnitude.
        ' Only the first four hex digits count.
        sBin = HexToBin(sHex)

        sSign = Mid(sBin, 1, 1)
        ' The sign bit is replaced by 0 so that the four nibbles read back as the 15-bit
        ' magnitude.
        sBin = Mid(sBin, 2, Len(sBin) - 1)
        sBin = "0" & sBin

        sByte3 = BinToHex(Mid(sBin, 1, 4))
        sByte2 = BinToHex(Mid(sBin, 5, 4))
        sByte1 = BinToHex(Mid(sBin, 9, 4))
        sByte0 = BinToHex(Mid(sBin, 13, 4))

        iTemp = Val("&H" & sByte3 & sByte2 & sByte1 & sByte0)

        ' Subtracting 32768 gives the two's-complement value. For example, "FFFF" gives 32767 -
        ' 32768 = -1, "8000" gives -32768, and "7FFF" stays 32767.
        If sSign = "1" Then Return iTemp - 32768 Else Return iTemp
    End Function

    ''' <param name="strParam">String to reverse</param>
    Public Function Reverse(ByVal strParam As String)
        Dim strCurrent As String
        Dim i, iLen As Integer
        Dim strResult As String = ""
        iLen = Len(strParam)

        ' Appends characters from last to first, so "abc" gives "cba" and "" gives "".
        For i = Len(strParam) To 1 Step -1
            strCurrent = Mid(strParam, i, 1)
            strResult = strResult & strCurrent
        Next
        Return strResult
    End Function

    ''' <param name="a">2</param>
    ''' <param name="b">3</param>
    ''' <returns>8</returns>
    Public Function Pow(ByVal a As Long, ByVal b As Long) As Long
        Dim iResult, i, j As Long
        ' The result is built by b-1 repeated multiplications. For example, 2 and 3 give 2*2*2 =
        ' 8. When b is below 0 the loop does not run, and a is returned unchanged.
        If b = 0 Then Return 1
        If b = 1 Then Return a
        iResult = a
        For i = 1 To b - 1
            iResult = iResult * a
        Next
        Return iResult
    End Function

    ''' <summary>
    ''' Calculate chip timing.
    ''' </summary>
    ''' <param name="lngBaudRate">9600</param>
    Public Function Delay(ByVal lngBaudRate As Long) As Integer
        Dim arrResult() As String
        Dim sTemp As String
        ' The milliseconds are rounded up the same way Ceil does it. For example, 9600 gives
        ' 175/9600*1000 = 18.229…, which returns 19.
        sTemp = CStr(175 / lngBaudRate * 1000)
        arrResult = Split(sTemp, g_sDecimalSeparator)
        If UBound(arrResult) = 0 Then
            Return Val(arrResult(0))
        ElseIf UBound(arrResult) = 1 Then
            Return Val(arrResult(0)) + 1
        End If
    End Function

    ''' <summary>
    ''' Waiting for something
    ''' </summary>
    ''' <param name="iInterval">The interval of waiting time</param>
    Public Sub Wait(ByVal iInterval As Integer)
        Dim objStopWatch As Stopwatch = New Stopwatch()
        objStopWatch.Start()
        ' Pumps the message queue while it waits, so other UI events and timers can run during the
        ' wait. It returns once more than iInterval ms have passed.
        Do While objStopWatch.ElapsedMilliseconds <= iInterval
            Application.DoEvents()
        Loop
        objStopWatch.Stop()
    End Sub

    Public Sub ComIsDisconnected()
        ' Nothing is done while the "Ports" root node is selected.
        If g_SelectedNode.Text = "Ports" Then Exit Sub
        ' The module nodes are cleared before the active form is swapped to frmNone. The display
        ' timer is stopped, the status bar is blanked, and g_strErrMessage is shown to the user.
        RemoveModuleNodes(g_SelectedNode)
        gs_CloseActiveForm(frmNone)
        frmNone.Cursor = Cursors.Default
        g_flgWriteToDB = False
        frmMainMDI.TimerDisplay.Enabled = False
        frmNone.lblMessage.Text = g_strErrMessage & "."
        frmMainMDI.Status1.Text = ""
        frmMainMDI.Status2.Text = ""
        frmMainMDI.Status3.Text = ""
        frmMainMDI.Status4.Text = ""
        frmMainMDI.Status5.Text = ""
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(1)
        MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, g_strCompanyName)
    End Sub

    Public Function CommandButtonPreHandle(ByRef TimerPass As Timer) As Boolean
        ' Refuses to start while the tree is busy. No state is changed, and the timer keeps
        ' running.
        If g_isTreeProcessing Then Return False
        ' Any error text other than "OK" blocks the command. The timeout message is skipped while
        ' Status4 reads "Polling", and the timer is off only while the message is shown.
        If g_strErrMessage <> "OK" Then
            g_frmActiveForm.Cursor = Cursors.WaitCursor
            g_isTreeProcessing = False
            TimerPass.Enabled = False
            Threading.Thread.Sleep(10)
            If frmMainMDI.Status4.Text <> "Polling" Then MsgBox(g_strTimeout & Space(6), MsgBoxStyle.Exclamation, g_strCompanyName)
            TimerPass.Enabled = True
            g_frmActiveForm.Cursor = Cursors.Default
            Return False
        Else
            ' On success the caller's timer stays disabled and g_flgCmdPressing stays True.
            ' SettingForUpdateOK, SettingParams and SettingForTimeout are the routines here that
            ' undo this.
            g_frmActiveForm.Cursor = Cursors.WaitCursor
            g_flgCmdPressing = True
            g_iSignalFrom = 2
            TimerPass.Enabled = False
            Return True
        End If
    End Function

    Public Sub SettingForUpdateOK( _
        ByVal sMessage As String, _
        ByVal stylePass As MsgBoxStyle, _
        ByRef TimerPass As Timer, _
        Optional ByVal flgMsgBox As Boolean = True)
        g_frmActiveForm.Cursor = Cursors.Default
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        ' The timer is re-enabled before the optional message box, so polling resumes while the
        ' message is still open.
        TimerPass.Enabled = True
        If flgMsgBox Then MsgBox(sMessage & Space(6), stylePass, g_strCompanyName)
    End Sub

    Public Sub SettingParams(ByRef TimerPass As Timer)
        g_frmActiveForm.Cursor = Cursors.Default
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        TimerPass.Enabled = True
    End Sub

    Public Sub SettingForTimeout( _
        ByVal sMessage As String, _
        ByVal stylePass As MsgBoxStyle, _
        ByRef TimerPass As Timer, _
        Optional ByVal flgAlarm As Boolean = True)
        ' Unlike SettingForUpdateOK, this shows the message box before the flags and timer are
        ' reset, so the timer stays off until the user closes it.
        g_frmActiveForm.Cursor = Cursors.Default
        If flgAlarm Then MsgBox(sMessage & Space(6), stylePass, g_strCompanyName)
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        TimerPass.Enabled = True
    End Sub

    ''' <summary>
    ''' Hide a tabpage in a tabcontrol
    ''' </summary>
    ''' <param name="tc">TabControl</param>
    ''' <param name="tp">TabPage</param>
    ''' <returns>Boolean</returns>
    Public Function HideTabPage(ByVal tc As TabControl, ByVal tp As TabPage) As Boolean
        ' Returns False, and changes nothing, when the page is not in the control.
        If tc.TabPages.Contains(tp) Then
            ' The next page is selected first: Mono keeps the index of a removed selected page
            ' and leaves the page that moves into it undrawn.
            tc.DeselectTab(tp)
            tc.TabPages.Remove(tp)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Show a tabpage in a tabcontrol
    ''' </summary>
    ''' <param name="tc">Tab Control</param>
    ''' <param name="tp">Tab Page</param>
    ''' <param name="Index">Show at index -1 means to default from last</param>
    ''' <returns>Boolean</returns>
    Public Function ShowTabPage(ByVal tc As TabControl, ByVal tp As TabPage, _
                                Optional ByVal Index As Integer = -1) As Boolean
        ' A page already in the control falls through, and the function's default return of False
        ' is used.
        If Not tc.TabPages.Contains(tp) Then
            If Index > -1 Then
                ' Inserted in place (at the end when Index is past the last page). Taking the later
                ' pages out and adding them back made Mono select pages while they were out (index
                ' -1). Mono's Insert leaves the selected index as it was, so the page selected
                ' before is selected again.
                Dim tpSelected As TabPage = tc.SelectedTab
                tc.TabPages.Insert(Math.Min(Index, tc.TabCount), tp)
                If tpSelected IsNot Nothing Then tc.SelectedTab = tpSelected
                Return True
            Else
                ' An Index of -1 or below appends the page after the last tab.
                tc.TabPages.Add(tp)
                Return True
            End If
        End If
    End Function

    Public Function LoadLangString(ByVal sIndex As String) As String
        Dim i As Integer
        ' Compares sIndex exactly and returns "" when no entry matches.
        For i = 0 To UBound(g_arrLang)
            If g_arrLang(i).sIndex = sIndex Then Return g_arrLang(i).sLang
        Next
        Return ""
    End Function

End Module
