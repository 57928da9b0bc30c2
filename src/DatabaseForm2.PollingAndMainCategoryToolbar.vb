Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

#Region "Form Control"
    ''' <summary>
    ''' Two cases are handled here. A position change with WParam 0 restores this form if it is
    ''' minimized. A minimize command minimizes the MDI parent instead, so the child is never
    ''' left minimized by itself. The message still goes on to the base handler in both cases.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_WINDOWPOSCHANGING And m.WParam = 0 Then
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
            End If
        ElseIf m.Msg = WM_SYSCOMMAND And m.WParam = SC_MINIMIZE Then
            frmMainMDI.WindowState = FormWindowState.Minimized
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Loads the main categories for m_sSNum, ordered by MainID. The array is Nothing when there
    ''' are no rows.
    ''' </summary>
    Private Sub InitialMainStruct()
        Dim iIndex As Integer
        Dim Sql As String = "Select MainID, MDesc From CategoryPrimary Where SNum=? Order By MainID"
        Dim command As New OleDbCommand(Sql, g_cnControl)
        command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        Dim datareader As OleDbDataReader = command.ExecuteReader

        If datareader.HasRows Then
            Do While datareader.Read
                ReDim Preserve m_arrCateMain(iIndex)
                m_arrCateMain(iIndex).sMainID = datareader("MainID").ToString
                m_arrCateMain(iIndex).sMDesc = datareader("MDesc").ToString
                iIndex += 1
            Loop
        Else
            m_arrCateMain = Nothing
        End If
        datareader.Close()
    End Sub

    ''' <summary>
    ''' Loads the sub categories like InitialMainStruct, ordered by MainID and then SubID.
    ''' </summary>
    Private Sub InitialSubStruct()
        Dim iIndex As Integer
        Dim Sql As String = "Select MainID, SubID, SDesc From CategorySecondary Where SNum=? Order By MainID, SubID"
        Dim command As New OleDbCommand(Sql, g_cnControl)
        command.Parameters.AddWithValue("@SNum", If(m_sSNum, ""))
        Dim datareader As OleDbDataReader = command.ExecuteReader

        If datareader.HasRows Then
            Do While datareader.Read
                ReDim Preserve m_arrCateSub(iIndex)
                m_arrCateSub(iIndex).sMainID = datareader("MainID").ToString
                m_arrCateSub(iIndex).sSubID = datareader("SubID").ToString
                m_arrCateSub(iIndex).sDesc = datareader("SDesc").ToString
                iIndex += 1
            Loop
        Else
            m_arrCateSub = Nothing
        End If
        datareader.Close()
    End Sub

    ''' <summary>
    ''' Loads main categories for the serial number in cboDBSNum into m_arrDBCateMain.
    ''' </summary>
    Private Sub InitialDBMainStruct()
        Dim iIndex As Integer
        Dim Sql As String = "Select MainID, MDesc From CategoryPrimary Where SNum=? Order By MainID"
        Dim command As New OleDbCommand(Sql, g_cnControl)
        command.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
        Dim datareader As OleDbDataReader = command.ExecuteReader

        If datareader.HasRows Then
            Do While datareader.Read
                ReDim Preserve m_arrDBCateMain(iIndex)
                m_arrDBCateMain(iIndex).sMainID = datareader("MainID").ToString
                m_arrDBCateMain(iIndex).sMDesc = datareader("MDesc").ToString
                iIndex += 1
            Loop
        Else
            m_arrDBCateMain = Nothing
        End If
        datareader.Close()
    End Sub

    ''' <summary>
    ''' The cboDBSNum counterpart of InitialSubStruct, filling m_arrDBCateSub.
    ''' </summary>
    Private Sub InitialDBSubStruct()
        Dim iIndex As Integer
        Dim Sql As String = "Select MainID, SubID, SDesc From CategorySecondary Where SNum=? Order By MainID, SubID"
        Dim command As New OleDbCommand(Sql, g_cnControl)
        command.Parameters.AddWithValue("@SNum", cboDBSNum.Text)
        Dim datareader As OleDbDataReader = command.ExecuteReader

        If datareader.HasRows Then
            Do While datareader.Read
                ReDim Preserve m_arrDBCateSub(iIndex)
                m_arrDBCateSub(iIndex).sMainID = datareader("MainID").ToString
                m_arrDBCateSub(iIndex).sSubID = datareader("SubID").ToString
                m_arrDBCateSub(iIndex).sDesc = datareader("SDesc").ToString
                iIndex += 1
            Loop
        Else
            m_arrDBCateSub = Nothing
        End If
        datareader.Close()
    End Sub

    ''' <summary>
    ''' Stops periodic work and then removes every serial number and firmware version that no
    ''' Main row refers to, before closing the form.
    ''' </summary>
    Private Sub ForceToLeave()
        Dim Sql, arrData(0) As String
        Dim iCT As Integer = -1
        Dim Command As OleDbCommand
        Dim DataReader As OleDbDataReader
        TimerDisplay.Enabled = False
        TimerMonitor.Enabled = False
        g_flgSignalFromController = False

        Sql = "Select * From SerialNumber"
        Command = New OleDbCommand(Sql, g_cnControl)
        DataReader = Command.ExecuteReader
        While DataReader.Read
            iCT = iCT + 1
            ReDim Preserve arrData(iCT)
            arrData(iCT) = DataReader.Item("SNum").ToString
        End While
        DataReader.Close()

        If iCT > -1 Then
            For I As Integer = 0 To UBound(arrData)
                Sql = "Select SNum From Main Where SNum=?"
                Dim cmd As New OleDbCommand(Sql, g_cnControl)
                cmd.Parameters.AddWithValue("@SNum", arrData(I))
                Dim dar As OleDbDataReader = cmd.ExecuteReader

                If Not dar.HasRows Then
                    m_sSql = "Delete From SerialNumber Where SNum=?"
                    m_Command = New OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("@SNum", arrData(I))
                    Try
                        _rowsAffected = m_Command.ExecuteNonQuery
                    Catch ex As Exception
                    End Try
                End If
                dar.Close()
            Next
        End If

        ReDim arrData(0)
        iCT = -1
        Sql = "Select * From Firmware"
        Command = New OleDbCommand(Sql, g_cnControl)
        DataReader = Command.ExecuteReader
        While DataReader.Read
            iCT = iCT + 1
            ReDim Preserve arrData(iCT)
            arrData(iCT) = DataReader.Item("Version").ToString
        End While
        DataReader.Close()

        If iCT > -1 Then
            For I As Integer = 0 To UBound(arrData)
                Sql = "Select Firmware From Main Where Firmware=?"
                Dim cmd As New OleDbCommand(Sql, g_cnControl)
                cmd.Parameters.AddWithValue("@Firmware", arrData(I))
                Dim dar As OleDbDataReader = cmd.ExecuteReader

                If Not dar.HasRows Then
                    m_sSql = "Delete From Firmware Where Version=?"
                    m_Command = New OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("@Version", arrData(I))
                    Try
                        _rowsAffected = m_Command.ExecuteNonQuery
                    Catch ex As Exception
                    End Try
                End If
                dar.Close()
            Next
        End If

        ExitForm()
        Me.Dispose()
    End Sub
#End Region

    ''' <summary>
    ''' Reads the controller's status, clock, scan flag and WiFi settings into the labels, then
    ''' inserts a Main row (mType '2') and its joint rows when logging is due. Does nothing unless
    ''' DB writing is on or m_iSystemOption is nonzero.
    ''' </summary>
    Private Sub PollingController(ByVal sDate As String, ByVal sTime As String)
        Dim s6x1 As String
        Dim s5x1 As String
        Dim s4x1 As String
        Dim s2x1 As String
        Dim s1x1 As String
        Dim s8x1 As String

        If m_flgWriteToDB = True Or m_iSystemOption <> 0 Then
        Else
            Exit Sub
        End If

        Dim strDBValue As String
        Dim sWiFi As String
        Dim sHex As String
        Dim iLoop As Integer

        Dim lngTime As Long
        Dim ex As Exception

        strDBValue = ""

        System.Threading.Thread.Sleep(Delay(f_iBaudRate) * 2)

        If m_flgPollingErr = True Then GoTo L0

        ' 42 registers from 220 come back as 168 hex characters, four per register.
        If f_sProtocol = "RTU" Then
            _polledData = Modbus03H_RTU(f_iStation, 220, 42, False)
        ElseIf f_sProtocol = "ASCII" Then
            _polledData = Modbus03H_ASCII(f_iStation, 220, 42, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If
        If g_strErrMessage <> "OK" Or _polledData = "" Then
L0:
            m_flgPollingErr = True
            m_sConnect = "Disconnected"
            m_iInterTemp = 0
            m_iStatus1 = 0
            m_iStatus2 = 0
            m_iHistMinTemp = 0
            m_iHistMaxTemp = 0
            m_iLCMCtrol = 0
            m_iControllerFault = 0
            m_iScanCycleTime = 0
            m_iUScanTime = 0
            m_iPowerOnHour = 0
            m_iPowerOnCount = 0
            m_iDownloadNum = 0
            m_flgReadSerialNum = True
            GoTo L1
        End If

        m_iRow = -1

        If m_flgReadSerialNum = True Then
            If f_sProtocol = "RTU" Then
                strDBValue = Modbus03H_RTU(f_iStation, 214, 6, False)
            ElseIf f_sProtocol = "ASCII" Then
                strDBValue = Modbus03H_ASCII(f_iStation, 214, 6, False)
            End If
            s6x1 = Mid(strDBValue, 1, 4)
            s5x1 = Mid(strDBValue, 5, 4)
            s4x1 = Mid(strDBValue, 9, 4)
            s2x1 = Mid(strDBValue, 13, 4)
            s1x1 = Mid(strDBValue, 17, 4)
            s8x1 = Mid(strDBValue, 21, 4)
            m_sSNum = s6x1 & s5x1 & s4x1 & s2x1 & s1x1 & s8x1
            lblSerialNumber.Text = m_sSNum
            m_flgReadSerialNum = False
        End If

        HighBits = Mid(_polledData, 13, 4)
        lblLCMCtrol.Text = Val("&H" & HighBits)
        m_iLCMCtrol = Val("&H" & HighBits)

        ' Internal temperature: sign and 16-bit value.
        HighBits = Mid(_polledData, 17, 4)
        lblInterTemp.Text = CStr(GetSignedNumber(HighBits)) & " °C"
        m_iInterTemp = GetSignedNumber(HighBits)

        HighBits = Mid(_polledData, 21, 4)
        lblControllerFault.Text = Val("&H" & HighBits)
        m_iControllerFault = Val("&H" & HighBits)

        HighBits = Mid(_polledData, 25, 4)
        lblStatus1.Text = Val("&H" & HighBits)
        m_iStatus1 = Val("&H" & HighBits)

        LowBits = Mid(_polledData, 29, 4)
        lblStatus2.Text = Val("&H" & LowBits)
        m_iStatus2 = Val("&H" & LowBits)

        HighBits = Mid(_polledData, 33, 4)
        lblScanCycleTime.Text = Val("&H" & HighBits)
        m_iScanCycleTime = Val("&H" & HighBits)

        HighBits = Mid(_polledData, 41, 4)
        lblPowerOnHour.Text = Val("&H" & HighBits)
        m_iPowerOnHour = Val("&H" & HighBits)

        HighBits = Mid(_polledData, 109, 4)
        lblDownloadNum.Text = Val("&H" & HighBits)
        m_iDownloadNum = Val("&H" & HighBits)

        ' History of temperature: sign and 16-bit value.
        HighBits = Mid(_polledData, 113, 4)
        lblHistMinTemp.Text = CStr(GetSignedNumber(HighBits)) & " °C"
        m_iHistMinTemp = GetSignedNumber(HighBits)

        HighBits = Mid(_polledData, 117, 4)
        lblHistMaxTemp.Text = CStr(GetSignedNumber(HighBits)) & " °C"
        m_iHistMaxTemp = GetSignedNumber(HighBits)

        ' Power-on count: the word at 133 is the upper 16 bits.
        HighBits = Mid(_polledData, 129, 4)
        LowBits = Mid(_polledData, 133, 4)
        lblPowerOnCount.Text = Val("&H" & LowBits & HighBits)
        m_iPowerOnCount = Val("&H" & LowBits & HighBits)

        HighBits = Mid(_polledData, 141, 4)
        Select Case HighBits
            Case "0000"
                m_sWeekday = "Sun"
            Case "0001"
                m_sWeekday = "Mon"
            Case "0002"
                m_sWeekday = "Tue"
            Case "0003"
                m_sWeekday = "Wed"
            Case "0004"
                m_sWeekday = "Thu"
            Case "0005"
                m_sWeekday = "Fri"
            Case "0006"
                m_sWeekday = "Sat"
        End Select
        m_sYear = Val("&H" & Mid(_polledData, 145, 4))
        m_sMonth = Val("&H" & Mid(_polledData, 149, 4))
        m_sDay = Val("&H" & Mid(_polledData, 153, 4))

        HighBits = Mid(_polledData, 159, 2)
        HighBits = Val("&H" & HighBits)
        m_sHour = IIf(Len(HighBits) = 2, HighBits, "0" & HighBits)

        HighBits = Mid(_polledData, 163, 2)
        HighBits = Val("&H" & HighBits)
        m_sMin = IIf(Len(HighBits) = 2, HighBits, "0" & HighBits)

        HighBits = Mid(_polledData, 167, 2)
        HighBits = Val("&H" & HighBits)
        m_sSec = IIf(Len(HighBits) = 2, HighBits, "0" & HighBits)

        lblDate.Text = m_sYear & "/" & m_sMonth & "/" & m_sDay & "  " & m_sWeekday
        lblTime.Text = m_sHour & ":" & m_sMin & ":" & m_sSec

        m_iDigitalAddr = 912
        m_iDigitalCount = 4
        System.Threading.Thread.Sleep(Delay(f_iBaudRate) * 2)
        If f_sProtocol = "RTU" Then
            _polledData = Modbus01H_RTU(f_iStation, m_iDigitalAddr, m_iDigitalCount, False)
        ElseIf f_sProtocol = "ASCII" Then
            _polledData = Modbus01H_ASCII(f_iStation, m_iDigitalAddr, m_iDigitalCount, False)
        End If

        If g_strErrMessage <> "OK" Or _polledData = "" Then
            m_sConnect = "Disconnected"
            m_iInterTemp = 0
            m_iStatus1 = 0
            m_iStatus2 = 0
            m_iHistMinTemp = 0
            m_iHistMaxTemp = 0
            m_iLCMCtrol = 0
            m_iControllerFault = 0
            m_iScanCycleTime = 0
            m_iUScanTime = 0
            m_iPowerOnHour = 0
            m_iPowerOnCount = 0
            m_iDownloadNum = 0
            GoTo L1
        End If

        _polledData = HexToBin(_polledData)
        _polledData = Reverse(_polledData)

        lblScanTimeFlag.Text = Mid(_polledData, 1, 1)
        m_iUScanTime = Val(Mid(_polledData, 1, 1))

        If Mid(_polledData, 1, 1) = 0 Then
            lblScanTimeFlag.ForeColor = Color.Blue
        Else
            lblScanTimeFlag.ForeColor = Color.Red
        End If

        ' WiFi settings: 119 registers from 9160, four hex characters each, so register 9160+n
        ' sits at character 4n+1 (the layout frmWiFi reads).
        If f_sProtocol = "RTU" Then
            sWiFi = Modbus03H_RTU(f_iStation, 9160, 119, False)
        Else
            sWiFi = Modbus03H_ASCII(f_iStation, 9160, 119, False)
        End If
        If g_strErrMessage <> "OK" Or sWiFi = "" Then
            GoTo L1
        End If

        Select Case Mid(sWiFi, 1, 4)
            Case "0000"
                m_sWiFiMode = "Server"
            Case "0001"
                m_sWiFiMode = "Station"
            Case "0002"
                m_sWiFiMode = "Groups"
            Case "0003"
                m_sWiFiMode = "Remote"
            Case "0004"
                m_sWiFiMode = "Slave"
        End Select
        lblMode.Text = m_sWiFiMode

        If Mid(sWiFi, 5, 4) = "0001" Then
            m_sWiFiEncryption = "Enable"
        Else
            m_sWiFiEncryption = "Disable"
        End If
        lblEncryption.Text = m_sWiFiEncryption

        ' One character code per register; a 0000 register ends the text.
        m_sWiFiSSID = ""
        For iLoop = 0 To 31
            sHex = Mid(sWiFi, 9 + iLoop * 4, 4)
            If sHex = "0000" Or sHex = "" Then Exit For
            m_sWiFiSSID = m_sWiFiSSID & Chr(Val("&H" & sHex))
        Next iLoop
        lblSSID.Text = m_sWiFiSSID

        lblPassword.Text = ""
        For iLoop = 0 To 63
            sHex = Mid(sWiFi, 137 + iLoop * 4, 4)
            If sHex = "0000" Or sHex = "" Then Exit For
            lblPassword.Text = lblPassword.Text & Chr(Val("&H" & sHex))
        Next iLoop

        m_sWiFiChannel = Mid(sWiFi, 393, 4)
        If m_sWiFiChannel = "0000" Then
            m_sWiFiChannel = "Auto"
        Else
            m_sWiFiChannel = CStr(Val("&H" & m_sWiFiChannel))
        End If
        lblChannel.Text = m_sWiFiChannel

        ' IP and mask: one octet per register.
        m_sWiFiIP = Val("&H" & Mid(sWiFi, 397, 4)) & "." & Val("&H" & Mid(sWiFi, 401, 4)) & "." & _
                    Val("&H" & Mid(sWiFi, 405, 4)) & "." & Val("&H" & Mid(sWiFi, 409, 4))
        lblIP.Text = m_sWiFiIP
        lblMask.Text = Val("&H" & Mid(sWiFi, 413, 4)) & "." & Val("&H" & Mid(sWiFi, 417, 4)) & "." & _
                       Val("&H" & Mid(sWiFi, 421, 4)) & "." & Val("&H" & Mid(sWiFi, 425, 4))

        ' In Server mode the ID register is not used, and 0 is shown.
        If m_sWiFiMode = "Server" Then
            m_sWiFiID = "0"
        Else
            m_sWiFiID = CStr(Val("&H" & Mid(sWiFi, 429, 4)))
        End If
        lblID.Text = m_sWiFiID

        m_sWiFiLPort = CStr(GetHexValue(Mid(sWiFi, 433, 4)))
        lblLPort.Text = m_sWiFiLPort
        m_sWiFiRPort = CStr(GetHexValue(Mid(sWiFi, 437, 4)))
        lblRPort.Text = m_sWiFiRPort

        If Mid(sWiFi, 441, 4) = "0001" Then
            lblDHCP.Text = "Fixed IP"
        Else
            lblDHCP.Text = "DHCP"
        End If

        lblHide.Text = CStr(Val("&H" & Mid(sWiFi, 445, 4)))

        If Mid(sWiFi, 449, 4) = "0000" Then
            lblPower.Text = "Auto"
        Else
            lblPower.Text = CStr(Val("&H" & Mid(sWiFi, 449, 4)))
        End If

        ' Each MAC register holds two character codes that make one displayed byte.
        m_sWiFiMAC = ""
        For iLoop = 0 To 5
            sHex = Mid(sWiFi, 453 + iLoop * 4, 4)
            If iLoop > 0 Then m_sWiFiMAC = m_sWiFiMAC & "-"
            m_sWiFiMAC = m_sWiFiMAC & Chr(Val("&H" & Mid(sHex, 1, 2))) & Chr(Val("&H" & Mid(sHex, 3, 2)))
        Next iLoop
        lblMAC.Text = m_sWiFiMAC

L1:
        If Not m_flgWriteToDB Then Exit Sub
        If Not m_flgResetWriting Then
            lngTime = Now.Ticks / 10000
            lngTime = lngTime / 1000
            If (lngTime - m_lngLastWrite) < m_iIntervalSecond Then Exit Sub
        End If

        ' 38 columns, bound by position: Date..Protocol, Connect, Mode, IP, InterTemp,
        ' Redundancy x3 ('--'), Status1/2, HistMin/MaxTemp, ProtectHigh/Low ('--'), LCMCtrol,
        ' Fault, ScanCycle, ScanTimeFlag, PowerOnHour/Count, DownloadNum, WiFi x8, mType.
        m_sSql = "Insert Into Main Values (?,?,?,?,?,?,?,?,?,?,?,?,?,'--','--','--',?,?,?,?,'--','--'," & _
                 "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'2')"
        m_Command = New System.Data.OleDb.OleDbCommand(m_sSql, g_cnControl)
        For Each oValue As Object In New Object() {sDate, sTime, f_sCOMPortWrite, m_sFirmware, m_sSNum, _
                                    CStr(f_iStation), m_sConnect, f_sSettings, f_sProtocolWrite, _
                                    IIf(g_isEthernetConnected, Strings.Left(g_strClientType, 3), "--"), _
                                    If(m_sWiFiMode, "--"), _
                                    IIf(g_isEthernetConnected, f_sServerIPEthernet, "--"), _
                                    m_iInterTemp, m_iStatus1, m_iStatus2, m_iHistMinTemp, m_iHistMaxTemp, _
                                    m_iLCMCtrol, m_iControllerFault, m_iScanCycleTime, m_iUScanTime, _
                                    m_iPowerOnHour, m_iPowerOnCount, m_iDownloadNum, _
                                    If(m_sWiFiChannel, "--"), If(m_sWiFiEncryption, "--"), If(m_sWiFiSSID, "--"), _
                                    If(m_sWiFiIP, "--"), If(m_sWiFiID, "--"), If(m_sWiFiLPort, "--"), _
                                    If(m_sWiFiRPort, "--"), If(m_sWiFiMAC, "--")}
            m_Command.Parameters.AddWithValue("?", If(oValue, ""))
        Next
        Try
            m_lngLastWrite = Now.Ticks / 10000
            m_lngLastWrite = m_lngLastWrite / 1000
            m_flgResetWriting = False
            m_flgWriting = True
            _rowsAffected = m_Command.ExecuteNonQuery()

            m_sSql = "Insert Into Digital_Joint Values (?,?,?)"
            m_Command = New System.Data.OleDb.OleDbCommand(m_sSql, g_cnControl)
            m_Command.Parameters.AddWithValue("?", If(sDate, ""))
            m_Command.Parameters.AddWithValue("?", If(sTime, ""))
            m_Command.Parameters.AddWithValue("?", If(m_sSNum, ""))
            _rowsAffected = m_Command.ExecuteNonQuery()

            m_sSql = "Insert Into Analog_Joint Values (?,?,?)"
            m_Command = New System.Data.OleDb.OleDbCommand(m_sSql, g_cnControl)
            m_Command.Parameters.AddWithValue("?", If(sDate, ""))
            m_Command.Parameters.AddWithValue("?", If(sTime, ""))
            m_Command.Parameters.AddWithValue("?", If(m_sSNum, ""))
            _rowsAffected = m_Command.ExecuteNonQuery()

        Catch ex
            Status2.Text = "DB - SystemInfo"
        End Try
    End Sub

#Region "Main category toolbar"
    Private Sub btnQuery1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery1.Click
        gs_SetActionLayout(grpMainClass, lblMainStatus, m_objMainKey, btnCommit1, btnRollBack1, m_sMainAction, "Query", m_sMainStatus, "Query", GridCategoryMain)
        grpSubClass.Enabled = False
        m_iGridSelected = 1
    End Sub

    Private Sub btnAdd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd1.Click
        Dim strSQL As String
        Dim cmdTemp As OleDbCommand
        Dim drMain As OleDbDataReader
        Dim strMainID As String = ""
        Dim iExpectedID As Integer = 1
        Dim flgNoGap As Boolean = True

        gs_SetActionLayout(grpMainClass, lblMainStatus, m_objMainKey, btnCommit1, btnRollBack1, m_sMainAction, "Add", m_sMainStatus, "Add", GridCategoryMain)
        grpSubClass.Enabled = False
        m_iGridSelected = 1

        'Find the first free # of main class and assign it as default value
        strSQL = "Select MainID From " & m_sMainTableName & " Where SNum=? Order By MainID"
        cmdTemp = New OleDbCommand(strSQL, g_cnControl)
        cmdTemp.Parameters.AddWithValue("SNum", If(m_sSNum, ""))
        drMain = cmdTemp.ExecuteReader
        If drMain.HasRows Then
            Do While drMain.Read
                strMainID = drMain("MainID").ToString
                If Val(strMainID) > iExpectedID Then
                    strMainID = CStr(Val(strMainID) - 1)
                    flgNoGap = False
                    Exit Do
                End If
                iExpectedID = iExpectedID + 1
            Loop
            If flgNoGap Then strMainID = CStr(Val(strMainID) + 1)
        Else
            strMainID = CStr(1)
        End If
        drMain.Close()
        MainID.Text = Strings.Right("000" & strMainID, 4)

        MainID.ReadOnly = True
        MDesc.Focus()
    End Sub

    Private Sub btnUpdate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate1.Click
        If GridCategoryMain.RowCount = 0 Then
            MsgBox(LoadLangString("0311") & Space(6), MsgBoxStyle.Information, "ATC")
            Exit Sub
        End If
        If m_objMainKey.Text = "" Then
            Exit Sub
        End If
        gs_SetActionLayout(grpMainClass, lblMainStatus, m_objMainUpdateFocus, btnCommit1, btnRollBack1, m_sMainAction, "Update", m_sMainStatus, "Update", GridCategoryMain)
        m_objMainKey.ReadOnly = True
        grpSubClass.Enabled = False
        m_iGridSelected = 1
        MDesc.Focus()
    End Sub
#End Region

    ''' <summary>
    ''' Captions and fonts of the Tag Configuration tab (categories and tags).
    ''' </summary>
    Private Sub SetLayoutTagConfiguration()
        SSTabTagName.Font = g_fFontT9
        grpMainClass.Text = " " & LoadLangString("0211") & " "
        grpMainClass.Font = g_fFontA9
        grpSubClass.Text = " " & LoadLangString("0217") & " "
        grpSubClass.Font = g_fFontA9
        lblMainID.Text = LoadLangString("0213")
        lblSubID.Text = LoadLangString("0218")
        lblNotes.Text = LoadLangString("0214")
        lblNotes1.Text = "1. " & LoadLangString("0111")
        lblNotes2.Text = "2. " & LoadLangString("0101")
        lblNotes3.Text = "3. " & LoadLangString("0102")

        lblMCateTag.Text = LoadLangString("0211")
        lblMCateTag.Font = g_fFontA9
        lblSCateTag.Text = LoadLangString("0217")
        lblSCateTag.Font = g_fFontA9
        lblCategory.Text = LoadLangString("0210")
        lblCategory.Font = g_fFontA9
        lblTag.Text = LoadLangString("0220")
        lblTag.Font = g_fFontA9
        lblAlias.Text = LoadLangString("0221")
        lblAlias.Font = g_fFontA9

        ToolTip1.SetToolTip(btnFirst, LoadLangString("0223"))
        ToolTip1.SetToolTip(btnPrevious, LoadLangString("0224"))
        ToolTip1.SetToolTip(btnNext, LoadLangString("0225"))
        ToolTip1.SetToolTip(btnLast, LoadLangString("0226"))
    End Sub

    ''' <summary>
    ''' Thread-pool entry for the Excel export (cmdExcel); ExportToExcel clears
    ''' m_flgExportingToExcel itself when it ends.
    ''' </summary>
    Private Sub HandleExportToExcel(ByVal state As Object)
        ExportToExcel()
    End Sub

End Class
