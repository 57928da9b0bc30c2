' Scans one serial port for Modbus slave modules by trying every station number in the range typed
' on frmCOM with every checked baud rate and every checked framing setting. Each combination is
' probed over Modbus RTU, then over Modbus ASCII, for whichever protocols are ticked. Before each
' probe the port is reconfigured through modOperationMDI.SetSerialPortMDI. The first four
' characters of the reply become a type code, and that code decides whether AddNodes records the
' module under the current port's g_arrCOMModule entry. Shared globals in modOperation and
' modOperationMDI carry the current station, baud rate, settings and protocol to the Modbus read
' routines. The scan ends early on a port disconnect or once modOperation.g_isInSearching is
' false.
Imports System.Text
Imports Microsoft.Office.Interop.Owc11


Imports System.Threading
Imports System.Environment
Imports Microsoft.Win32

Partial Public Class frmMainMDI
    Inherits System.Windows.Forms.Form

#Region "Functions"

#Region "Search Modules"


    ''' <summary>
    ''' Runs on the form's thread and calls Application.DoEvents inside every loop so events can be
    ''' handled during the scan. The loops nest as station, then baud rate, then framing setting,
    ''' then protocol, so each station is tried with every checked combination before the next
    ''' station.
    ''' </summary>
    Private Sub SearchModules()

        Dim iPortIndex As Integer
        Dim sdefType As String
        ' Holds the reply of the follow-up reads (controller type or stored framing) and is reused
        ' for both; it starts empty so it has a value before any read.
        Dim sSlaveID As String = ""
        Dim sBits As String
        Dim sParity As String
        Dim sStopBits As String
        ' Reply of the identification read; its first four characters become sdefType.
        Dim sResponse As String


#Region " Initialize Selectddeviceindex "

        ' Looks for the g_arrCOMModule entry whose iComPort equals the port being scanned; the
        ' matching position stays in iPortIndex and is passed to every AddNodes call below.
        For iPortIndex = LBound(modOperation.g_arrCOMModule) To UBound(modOperation.g_arrCOMModule)
            If modOperation.g_iCOMPort = modOperation.g_arrCOMModule(iPortIndex).iComPort Then
                Exit For
            End If
        Next

        With modOperation.g_arrCOMModule(iPortIndex)
            ' Discards modules found by an earlier scan of this port and resets the index to -1
            ' along with it, so the results reflect only this search.
            .arrModuleInfo = Nothing
            .iarrModuleInfoIndex = -1
        End With

#End Region 'clear prior infomrations

        ' Counter is reset to zero at the start of each search.
        m_iSearchedModules = 0

        ' From here on, run-time errors do not throw. Err is cleared before each buffer operation
        ' and Err.Number is tested afterwards, and that test is how a lost port is detected.
        On Error Resume Next

        Dim iStationLoopIndex As Integer
        ' Val converts the station text boxes to numbers, and non-numeric text gives 0. If the
        ' start is above the end, the loop body never runs. Example: "1" and "3" scan stations 1,
        ' 2 and 3.
        For iStationLoopIndex = Val(frmCOM.txtStation0.Text) To Val(frmCOM.txtStation1.Text)

            Application.DoEvents()

            '清空接收缓冲区（串口缓冲区里的数据）
            Err.Clear()
            If modOperationMDI.SerialPort1.IsOpen Then
                ' Discarding both buffers before each station keeps a late reply from the previous
                ' station's probe from being read as this station's answer.
                modOperationMDI.SerialPort1.DiscardInBuffer()
                modOperationMDI.SerialPort1.DiscardOutBuffer()
            End If

            ' Any error from the buffer calls is treated as loss of the port. The text "COM<port>
            ' <disconnected text>" is stored, ComIsDisconnected is called and the whole search
            ' ends; the same check is repeated at the baud-rate and setting levels.
            If Err.Number > 0 Then  'COM odd?
                modOperation.g_strErrMessage = "COM" & modOperation.g_iCOMPort & " " & _
                                                        modOperation.g_strIsDisconnected
                Call ComIsDisconnected()
                Exit Sub
            End If
            ' Checked after every step that may have let events run, so the search returns as soon
            ' as the flag is false.
            If Not modOperation.g_isInSearching Then
                Exit Sub
            End If

            ' Published globally so the Modbus read routines see which station is being probed.
            modOperationMDI.g_iStation = iStationLoopIndex
            Status2.Text = modOperation.g_strStation & " " & iStationLoopIndex    '显示站号
            Dim iBaudRateIndex_chkBaudRate As Integer
            ' Walks the baud-rate check box array by index; only ticked boxes are tried.
            For iBaudRateIndex_chkBaudRate = LBound(frmCOM.chkBaudRate) To UBound(frmCOM.chkBaudRate)

                Application.DoEvents()

                If frmCOM.chkBaudRate(iBaudRateIndex_chkBaudRate).Checked Then

                    '清空接收缓冲区（串口缓冲区里的数据）
                    Err.Clear()
                    If modOperationMDI.SerialPort1.IsOpen Then
                        modOperationMDI.SerialPort1.DiscardOutBuffer()
                    End If

                    If Err.Number > 0 Then  'COM odd?
                        modOperation.g_strErrMessage = "COM" & modOperation.g_iCOMPort & " " & _
                                                                modOperation.g_strIsDisconnected
                        Call ComIsDisconnected()
                        Exit Sub
                    End If
                    If Not modOperation.g_isInSearching Then
                        Exit Sub
                    End If

                    ' A label containing "*" is taken as 9600 instead of being parsed. Any other
                    ' label is converted with CInt; under On Error Resume Next, a failed
                    ' conversion leaves g_iBaudRate at its previous value.
                    If InStr(frmCOM.chkBaudRate(iBaudRateIndex_chkBaudRate).Text, "*") > 0 Then
                        modOperationMDI.g_iBaudRate = 9600
                    Else
                        modOperationMDI.g_iBaudRate = CInt(frmCOM.chkBaudRate(iBaudRateIndex_chkBaudRate).Text)
                    End If
                    Dim iSettingsIndex_radSettings As Integer
                    ' Walks the framing option array; only checked options are tried for the
                    ' current baud rate.
                    For iSettingsIndex_radSettings = LBound(frmCOM.radSettings) To UBound(frmCOM.radSettings)
                        Application.DoEvents()
                        If frmCOM.radSettings(iSettingsIndex_radSettings).Checked Then
                            '清空接收缓冲区（串口缓冲区里的数据）
                            Err.Clear()
                            If modOperationMDI.SerialPort1.IsOpen Then
                                modOperationMDI.SerialPort1.DiscardOutBuffer()
                            End If

                            If Err.Number > 0 Then  'COM odd?
                                modOperation.g_strErrMessage = "COM" & modOperation.g_iCOMPort & " " & _
                                                                        modOperation.g_strIsDisconnected
                                Call ComIsDisconnected()
                                Exit Sub
                            End If
                            If Not modOperation.g_isInSearching Then
                                Exit Sub
                            End If

                            ' The setting text is read by position: character 1 is the parity
                            ' letter, character 3 the data bits and character 5 the stop bits.
                            ' Example: "n,8,1" configures parity n, 8 data bits and 1 stop bit.
                            ' The device-framing comparisons below use these same three positions.
                            modOperationMDI.g_sSettings = frmCOM.radSettings(iSettingsIndex_radSettings).Text
                            ' Shows baud rate and setting together, for example "9600,n,8,1" after
                            ' the label text.
                            Status3.Text = modOperation.g_strSettings & " " & modOperationMDI.g_iBaudRate & _
                                          "," & modOperationMDI.g_sSettings
                            '----------------------------------------
                            modOperationMDI.SetSerialPortMDI(modOperationMDI.g_iBaudRate, _
                                               Mid(modOperationMDI.g_sSettings, 1, 1), _
                                               CInt(Mid(modOperationMDI.g_sSettings, 3, 1)), _
                                               CInt(Mid(modOperationMDI.g_sSettings, 5, 1)))
                            '----------------------------------------

#Region " Modbus - RTU "

                            ' RTU probing for this combination runs when chkModbus0 is ticked; the
                            ' ASCII section below runs on its own check box for the same
                            ' combination.
                            If frmCOM.chkModbus0.Checked Then

                                Application.DoEvents()
                                If Not modOperation.g_isInSearching Then
                                    Exit Sub
                                End If

                                Status1.Text = "RTU" 'Modbus RTU
                                ' Shared protocol marker, set before any RTU read of this
                                ' combination.
                                modOperationMDI.g_sProtocol = "RTU"

                                ' Both values are reset so a reply from the previous combination
                                ' cannot carry into this one's checks.
                                sResponse = ""
                                sdefType = ""

                                Dim iLoop_Modbus_RTU As Integer

                                'if does not search out by warming up then stop
                                For iLoop_Modbus_RTU = 1 To 3

                                    ' Identification read with arguments 210 and 3. Up to three
                                    ' attempts are made, and the first non-empty reply ends the
                                    ' retries.
                                    sResponse = modModbusRTU.Modbus03H_RTU(iStationLoopIndex, 210, 3, False)
                                    ' An empty reply gives an empty type code.
                                    sdefType = Mid(sResponse, 1, 4)

                                    ' The port counts as lost when the shared error message equals
                                    ' the disconnect text, built in the same form as above. In
                                    ' that case the search ends.
                                    If modOperation.g_strErrMessage = "COM" & modOperation.g_iCOMPort & " " & _
                                                                            modOperation.g_strIsDisconnected Then
                                        Call ComIsDisconnected()
                                        Exit Sub
                                    End If

                                    If Not modOperation.g_isInSearching Then
                                        Exit Sub
                                    End If

                                    If sResponse <> "" Then 'Dosenot search Modbus RTU ?

#Region " Control type of the controller families "

                                        ' For these type codes (exact matches, or a match on the
                                        ' first two digits), a second read fetches the controller
                                        ' type before the reply is used further.
                                        If sdefType = "1012" Or _
                                            sdefType = "1013" Or _
                                            sdefType = "1019" Or _
                                            sdefType = "1020" Or _
                                            Mid(sdefType, 1, 2) = "51" Or _
                                            Mid(sdefType, 1, 2) = "52" Or _
                                            Mid(sdefType, 1, 2) = "53" Or _
                                            Mid(sdefType, 1, 2) = "12" Or _
                                            Mid(sdefType, 1, 2) = "17" Or _
                                            Mid(sdefType, 1, 2) = "18" Or _
                                            Mid(sdefType, 1, 2) = "19" Then

                                            'In order to make sure the controller is correct to get before connect controller then get Control Type Number 

                                            Dim iLoop_Control_Type_Number As Integer

                                            '提取控制器类型
                                            For iLoop_Control_Type_Number = 1 To 5
                                                ' Second read with arguments 223 and 1, repeated up
                                                ' to five times.
                                                sSlaveID = modModbusRTU.Modbus03H_RTU(iStationLoopIndex, 223, 1, False)
                                                ' Only "0000" or "0001" is accepted and ends the
                                                ' loop. Any other reply, including an empty one, is
                                                ' replaced by "0001" before a 10 ms pause and the
                                                ' next try. Example: five empty replies leave
                                                ' sSlaveID = "0001", so g_iCtrlType becomes 1.
                                                If sSlaveID <> "0000" And sSlaveID <> "0001" Then
                                                Else
                                                    Exit For
                                                End If
                                                sSlaveID = "0001"
                                                Thread.Sleep(10)
                                            Next
                                            ' Val followed by CInt turns "0000" or "0001" into 0
                                            ' or 1.
                                            modOperationMDI.g_iCtrlType = CInt(Val(sSlaveID))

                                        End If
#End Region

                                        ' Leaves the retry loop on the first non-empty reply;
                                        ' sResponse and sdefType keep that reply for the checks
                                        ' below.
                                        Exit For
                                    End If
                                Next iLoop_Modbus_RTU


                                'If we get the RTU value feasible then add the infomation of module to Node
                                If sResponse <> "" AndAlso IsModuleTypeFounded(sdefType) Then

                                    ' Reached only when a reply came back and IsModuleTypeFounded
                                    ' accepts its code. Station 0 and stations above 0 use
                                    ' different acceptance rules.
                                    If iStationLoopIndex = 0 Then

#Region "if we get the value is from Controller"
                                        'At last part "Address value ,Port Number, Station number and so on" and controller iatself type was selected by user are added to Node

                                        If sdefType = "1012" Or _
                                            sdefType = "1013" Or _
                                            sdefType = "1019" Or _
                                            sdefType = "1020" Or _
                                            sdefType = "1212" Or _
                                            sdefType = "1213" Or _
                                            sdefType = "1219" Or _
                                            sdefType = "1251" Or _
                                            sdefType = "1255" Or _
                                            sdefType = "1260" Or _
                                            sdefType = "1269" Or _
                                            sdefType = "1712" Or _
                                            sdefType = "1719" Or _
                                            sdefType = "1751" Or _
                                            sdefType = "1755" Or _
                                            sdefType = "1760" Or _
                                            sdefType = "1769" Or _
                                            sdefType = "1812" Or _
                                            sdefType = "1819" Or _
                                            sdefType = "1851" Or _
                                            sdefType = "1855" Or _
                                            sdefType = "1860" Or _
                                            sdefType = "1869" Or _
                                            sdefType = "1951" Or _
                                            sdefType = "1955" Or _
                                            sdefType = "1960" Or _
                                            sdefType = "5188" Or _
                                            sdefType = "5189" Or _
                                            sdefType = "5190" Or _
                                            sdefType = "5191" Or _
                                            sdefType = "5288" Or _
                                            sdefType = "5289" Or _
                                            sdefType = "5290" Or _
                                            sdefType = "5388" Or _
                                            sdefType = "5389" Or _
                                            sdefType = "5390" Or _
                                            sdefType = "6188" Or _
                                            sdefType = "6189" Then

                                            ' At station 0, both branches of this test add and
                                            ' expand the node. Any accepted type found there is
                                            ' therefore recorded, whether or not its code is in
                                            ' this list.
                                            AddNodes(sResponse, iPortIndex)

                                            ' Expands g_SelectedNode right after the module is
                                            ' added; the same pair of calls follows every AddNodes
                                            ' below.
                                            modOperationMDI.g_SelectedNode.Expand()

                                        Else

                                            AddNodes(sResponse, iPortIndex)

                                            modOperationMDI.g_SelectedNode.Expand()

                                        End If
#End Region

                                    ElseIf iStationLoopIndex > 0 Then
#Region "if we dosen't run controller"
                                        'this part is the same like above statement only needs to except to get controller
                                        'Moreover, we should consider the extension  module and control module AUB5400SXX red panel

                                        If sdefType = "1188" Or _
                                            sdefType = "1189" Or _
                                            sdefType = "2188" Or _
                                            sdefType = "2189" Or _
                                            sdefType = "5188" Or _
                                            sdefType = "5189" Or _
                                            sdefType = "5190" Or _
                                            sdefType = "5191" Or _
                                            sdefType = "5288" Or _
                                            sdefType = "5289" Or _
                                            sdefType = "5290" Or _
                                            sdefType = "5388" Or _
                                            sdefType = "5389" Or _
                                            sdefType = "5390" Or _
                                            sdefType = "6188" Or _
                                            sdefType = "6189" Then

                                            ' At stations above 0, these listed codes are added at
                                            ' once, without checking the framing stored in the
                                            ' device.
                                            AddNodes(sResponse, iPortIndex)
                                            modOperationMDI.g_SelectedNode.Expand()

                                        ElseIf iStationLoopIndex > 0 Then
#Region "modbus187 RED  0601"
                                            ' Any other accepted code at a station above 0 is
                                            ' added only when the framing stored in the device
                                            ' equals the framing now in use. The module is
                                            ' therefore recorded under that one setting.
                                            If sdefType = "4848" Then

                                                ' Code 4848 has its own layout: a read with
                                                ' arguments 222 and 3 returns three four-character
                                                ' fields. Parity is in characters 1–4, data bits in
                                                ' 5–8 and stop bits in 9–12.
                                                sSlaveID = modModbusRTU.Modbus03H_RTU(iStationLoopIndex, 222, 3, False)
                                                sBits = Mid(sSlaveID, 5, 4)    '8:刚好用完所有的字节(7+4)
                                                sStopBits = Mid(sSlaveID, 9, 4)
                                                ' Data-bit codes map "0000" to 7 and "0001" to 8.
                                                ' Any other code is left unchanged and then fails
                                                ' the comparison.
                                                If sBits = "0000" Then
                                                    sBits = "7"
                                                ElseIf sBits = "0001" Then
                                                    sBits = "8"

                                                End If
                                            Else
                                                ' Other codes use a read with arguments 302 and 2.
                                                ' Parity is in characters 1–4 and stop bits in 5–8,
                                                ' and data bits are fixed at 8.
                                                sSlaveID = modModbusRTU.Modbus03H_RTU(iStationLoopIndex, 302, 2, False)
                                                sBits = "8"
                                                sStopBits = Mid(sSlaveID, 5, 4)
                                            End If
                                            ' Parity codes map "0000" to n, "0001" to o and "0002"
                                            ' to e, in lower case to match the letters of the
                                            ' setting text.
                                            sParity = Mid(sSlaveID, 1, 4)
                                            If sParity = "0000" Then
                                                sParity = "n"
                                            ElseIf sParity = "0001" Then
                                                sParity = "o"
                                            ElseIf sParity = "0002" Then
                                                sParity = "e"
                                            End If
                                            ' Stop-bit codes map "0000" to 1 and "0001" to 2.
                                            If sStopBits = "0000" Then
                                                sStopBits = "1"
                                            ElseIf sStopBits = "0001" Then
                                                sStopBits = "2"
                                            End If

                                            ' Each decoded field is compared with the same
                                            ' position of g_sSettings. Example: for 4848, the
                                            ' reply "000100000000" decodes to o, 7, 1 and is added
                                            ' only while the setting "o,7,1" is being tried. An
                                            ' empty reply leaves empty fields, so nothing is
                                            ' added.
                                            If sParity = Mid(modOperationMDI.g_sSettings, 1, 1) And _
                                                sBits = Mid(modOperationMDI.g_sSettings, 3, 1) And _
                                                sStopBits = Mid(modOperationMDI.g_sSettings, 5, 1) Then

                                                AddNodes(sResponse, iPortIndex)

                                                modOperationMDI.g_SelectedNode.Expand()
                                            End If
                                        End If
#End Region
#End Region

                                    End If

                                End If

                            End If

#End Region

#Region " Modbus - ASCII "

                            'this part you can distinguish from above statement which get "RTU", in this part we get "ASCII'
                            If frmCOM.chkModbus1.Checked Then

                                ' ASCII probing for the same station, baud rate and setting, when
                                ' chkModbus1 is ticked.
                                Application.DoEvents()
                                If Not modOperation.g_isInSearching Then
                                    Exit Sub
                                End If

                                Status1.Text = "ASCII" 'Modbus ASCII
                                ' Shared protocol marker, switched before any ASCII read of this
                                ' combination.
                                modOperationMDI.g_sProtocol = "ASCII"

                                sResponse = ""
                                sdefType = ""
                                Dim iLoop_Modbus_ASCII As Integer
                                ' The ASCII identification read is attempted once, unlike the
                                ' three RTU attempts.
                                For iLoop_Modbus_ASCII = 1 To 1

                                    '-----------------------------------------------
                                    sResponse = modModbusASCII.Modbus03H_ASCII(iStationLoopIndex, 210, 3, False)
                                    '-----------------------------------------------

                                    sdefType = Mid(sResponse, 1, 4)

                                    ' Same disconnect test as in the RTU path; a match ends the
                                    ' whole search.
                                    If modOperation.g_strErrMessage = "COM" & modOperation.g_iCOMPort & " " & _
                                                                            modOperation.g_strIsDisconnected Then
                                        Call ComIsDisconnected()
                                        Exit Sub
                                    End If

                                    If Not modOperation.g_isInSearching Then
                                        Exit Sub
                                    End If

                                    If sResponse <> "" Then

#Region " Control type of the controller families "
                                        'follow this statement the same like in above statement about 3 basic elements(station, baudRate, Parities)
                                        If sdefType = "1012" Or sdefType = "1013" Or _
                                        sdefType = "1026" Or sdefType = "1036" Or sdefType = "1038" Or _
                                        sdefType = "1019" Or sdefType = "1020" Or _
                                        Mid(sdefType, 1, 2) = "51" Or _
                                        Mid(sdefType, 1, 2) = "52" Or _
                                        Mid(sdefType, 1, 2) = "53" Or _
                                        Mid(sdefType, 1, 2) = "12" Or _
                                        Mid(sdefType, 1, 2) = "17" Or _
                                        Mid(sdefType, 1, 2) = "18" Or _
                                        Mid(sdefType, 1, 2) = "19" Then

                                            ' The ASCII list also includes 1026, 1036 and 1038,
                                            ' which the RTU list lacks. For listed codes, the
                                            ' controller type is read as in the RTU path, with up
                                            ' to five attempts.
                                            Dim iLoop_Control_type_Number As Integer
                                            '提取控制器类型
                                            For iLoop_Control_type_Number = 1 To 5
                                                sSlaveID = modModbusASCII.Modbus03H_ASCII(iStationLoopIndex, 223, 1, False)
                                                ' Same acceptance rule: only "0000" or "0001" stops
                                                ' the retries; otherwise "0001" is assumed after a
                                                ' 10 ms pause.
                                                If sSlaveID <> "0000" And sSlaveID <> "0001" Then
                                                Else
                                                    Exit For
                                                End If
                                                sSlaveID = "0001"
                                                Thread.Sleep(10)
                                            Next
                                            ' The result becomes 0 or 1, the same as in the RTU
                                            ' path.
                                            modOperationMDI.g_iCtrlType = CInt(Val(sSlaveID))

                                        End If
#End Region

                                        ' The first non-empty reply ends the single pass and is
                                        ' kept for the checks below.
                                        Exit For
                                    End If

                                Next iLoop_Modbus_ASCII

                                ' Unlike RTU, there is no separate station-0 branch. Station 0
                                ' always goes to the framing check below, as does any accepted
                                ' code outside the list at other stations.
                                If sResponse <> "" AndAlso IsModuleTypeFounded(sdefType) Then

                                    'below part, if we dosen't run the controller and get the number are equal to 1188, 1189 ,2188 ,2189..............so we will add the infomation to Nodes and expand it
                                    If iStationLoopIndex > 0 And _
                                        (sdefType = "1188" Or sdefType = "1189" Or _
                                        sdefType = "2188" Or sdefType = "2189" Or _
                                        sdefType = "5188" Or sdefType = "5189" Or _
                                        sdefType = "5190" Or sdefType = "5191" Or _
                                        sdefType = "5288" Or sdefType = "5289" Or _
                                        sdefType = "5290" Or sdefType = "5388" Or _
                                        sdefType = "5389" Or sdefType = "5390" Or _
                                        sdefType = "6188" Or sdefType = "6189") Then

                                        AddNodes(sResponse, iPortIndex)
                                        modOperationMDI.g_SelectedNode.Expand()

                                    Else
                                        ' Decoding matches the RTU path but reads through the
                                        ' ASCII routine. 4848 uses arguments 222 and 3 with three
                                        ' fields; other codes use 302 and 2, with data bits fixed
                                        ' at 8.
                                        If sdefType = "4848" Then
                                            sSlaveID = modModbusASCII.Modbus03H_ASCII(iStationLoopIndex, 222, 3, False)
                                            sBits = Mid(sSlaveID, 5, 4)
                                            sStopBits = Mid(sSlaveID, 9, 4)
                                            If sBits = "0000" Then
                                                sBits = "7"
                                            ElseIf sBits = "0001" Then
                                                sBits = "8"
                                            End If
                                        Else
                                            sSlaveID = modModbusASCII.Modbus03H_ASCII(iStationLoopIndex, 302, 2, False)
                                            sBits = "8"
                                            sStopBits = Mid(sSlaveID, 5, 4)
                                        End If
                                        ' Parity codes map "0000" to n, "0001" to o and "0002" to
                                        ' e; unknown codes stay as they are and so fail the
                                        ' comparison.
                                        sParity = Mid(sSlaveID, 1, 4)
                                        If sParity = "0000" Then
                                            sParity = "n"
                                        ElseIf sParity = "0001" Then
                                            sParity = "o"
                                        ElseIf sParity = "0002" Then
                                            sParity = "e"
                                        End If
                                        If sStopBits = "0000" Then
                                            sStopBits = "1"
                                        ElseIf sStopBits = "0001" Then
                                            sStopBits = "2"
                                        End If

                                        ' The module is added only when parity, data bits and stop
                                        ' bits from the device all equal characters 1, 3 and 5 of
                                        ' the setting being tried.
                                        If sParity = Mid(modOperationMDI.g_sSettings, 1, 1) And _
                                            sBits = Mid(modOperationMDI.g_sSettings, 3, 1) And _
                                            sStopBits = Mid(modOperationMDI.g_sSettings, 5, 1) Then

                                            AddNodes(sResponse, iPortIndex)
                                            modOperationMDI.g_SelectedNode.Expand()
                                        End If
                                    End If


                                End If
                            End If

#End Region

                        End If
                    Next
                End If
            Next
        Next

    End Sub

#End Region

#End Region

End Class
