' Fills the form's filter combo boxes from the control database, switches grid values between hex
' and decimal, copies the serial number, opens the Ethernet TCP link and scales raw readings for
' display. All queries share the fields m_Command and m_Reader, and each reader is closed before
' the next query opens, so only one reader is open on g_cnControl at a time. m_flgInitializing is
' True while the boxes are refilled. ConnectTcpClient must store m_iConnectTimeout before it
' starts the CheckConnect thread, because that thread sleeps for that time and then closes
' g_TcpClient if it has not connected.
Imports System.Data.OleDb
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A tag of "Database" fills only the cboDB boxes and returns at the Exit Sub below. Any other
    ''' tag fills only cboCOM, cboID, cboSNum and cboFirmware.
    ''' </summary>
    Private Sub InitComboBox(ByVal sTag As String)
        Dim sSQL As String
        Dim i As Integer
        Dim iTemp As Integer
        Dim iStartPoint As Integer
        Dim iEndPoint As Integer
        Dim iStartPoint_DB As Integer
        Dim iEndPoint_DB As Integer
        Dim flg As Boolean
        ' True only when the open file is the local database in the startup folder. This flag
        ' decides how the serial number box is preselected.
        flg = IIf(f_sDatabaseFile = Application.StartupPath + "\ARController_53.mdb", True, False)

        ' Cleared again both before the early return and at the end, but not if a query throws.
        m_flgInitializing = True
        If sTag = "Database" Then
            cboDBCOM.Items.Clear()
            cboDBID.Items.Clear()
            cboDBSNum.Items.Clear()
            cboDBFirmware.Items.Clear()
            If g_isEthernetConnected Then
                sSQL = "Select Distinct COM From (Select Distinct COM From Main Where mType='2') Order By COM"
            Else
                ' Without Ethernet, the current g_iCOMPort is added to the list even if no row
                ' uses it. With stored ports 1 and 5 and port 3, the box shows *, 1, 3, 5. Union
                ' drops duplicates. Because the constant is selected From Main, an empty Main
                ' table adds no port.
                sSQL = "Select Distinct COM From (Select Distinct COM From Main Where mType='2' Union Select " & g_iCOMPort & " From Main) Order By COM"
            End If
            m_Command = New OleDbCommand(sSQL, g_cnControl)
            m_Reader = m_Command.ExecuteReader()
            cboDBCOM.Items.Add("*")
            While m_Reader.Read
                cboDBCOM.Items.Add(m_Reader("COM"))
            End While
            m_Reader.Close()
            cboDBCOM.Text = "*"

            sSQL = "Select Distinct ID From Main Order By ID"
            m_Command = New OleDbCommand(sSQL, g_cnControl)
            m_Reader = m_Command.ExecuteReader()
            cboDBID.Items.Add("*")
            While m_Reader.Read
                cboDBID.Items.Add(m_Reader("ID"))
            End While
            m_Reader.Close()
            cboDBID.Text = "*"

            sSQL = "Select sNum From SerialNumber Where mType='2' Order By sNum"
            m_Command = New OleDbCommand(sSQL, g_cnControl)
            m_Reader = m_Command.ExecuteReader()
            cboDBSNum.Text = ""
            While m_Reader.Read
                cboDBSNum.Items.Add(m_Reader("sNum"))
            End While
            m_Reader.Close()
            ' For the local file, the box shows m_sSNum and selects its index if the list holds
            ' it. If it is missing, the text stays without a selection.
            If flg = True Then 'Local database
                cboDBSNum.Text = m_sSNum
                iStartPoint_DB = 0
                iEndPoint_DB = cboDBSNum.Items.Count - 1
                For iTemp = iStartPoint_DB To iEndPoint_DB
                    If m_sSNum = cboDBSNum.Items.Item(iTemp).ToString = True Then
                        cboDBSNum.SelectedIndex = iTemp
                        Exit For
                    End If
                Next iTemp
            Else            'Sever database 
                ' For a server database, the first serial is shown. The search always stops at
                ' index 0, since that item matches itself. An empty list leaves the text blank.
                If cboDBSNum.Items.Count > 0 Then
                    cboDBSNum.Text = cboDBSNum.Items.Item(0)
                    iStartPoint_DB = 0
                    iEndPoint_DB = cboDBSNum.Items.Count - 1
                    For iTemp = iStartPoint_DB To iEndPoint_DB
                        If cboDBSNum.Text = cboDBSNum.Items.Item(iTemp).ToString = True Then
                            cboDBSNum.SelectedIndex = iTemp
                            Exit For
                        End If
                    Next iTemp
                End If
            End If

            ' This group lists only mType '2' firmware. The second group at the query below lists
            ' every version.
            sSQL = "Select Version From Firmware Where mType='2' Order By Version"
            m_Command = New OleDbCommand(sSQL, g_cnControl)
            m_Reader = m_Command.ExecuteReader()
            cboDBFirmware.Items.Add("*")
            While m_Reader.Read
                cboDBFirmware.Items.Add(m_Reader("Version"))
            End While
            m_Reader.Close()
            cboDBFirmware.Text = "*"
            m_flgInitializing = False
            If sTag <> "Both" Then Exit Sub
        End If

        cboCOM.Items.Clear()
        cboID.Items.Clear()
        cboSNum.Items.Clear()
        cboFirmware.Items.Clear()

        If g_isEthernetConnected Then
            sSQL = "Select Distinct COM From (Select Distinct COM From Main Where mType='2') Order By COM"
        Else
            sSQL = "Select Distinct COM From (Select Distinct COM From Main Where mType='2' Union Select " & g_iCOMPort & " From Main) Order By COM"
        End If
        m_Command = New OleDbCommand(sSQL, g_cnControl)
        m_Reader = m_Command.ExecuteReader()
        cboCOM.Items.Add("*")
        While m_Reader.Read
            cboCOM.Items.Add(m_Reader("COM"))
        End While
        m_Reader.Close()
        cboCOM.Text = "*"

        sSQL = "Select Distinct ID From Main Order By ID"
        m_Command = New OleDbCommand(sSQL, g_cnControl)
        m_Reader = m_Command.ExecuteReader()
        cboID.Items.Add("*")
        While m_Reader.Read
            cboID.Items.Add(m_Reader("ID"))
        End While
        m_Reader.Close()
        cboID.Text = "*"

        sSQL = "Select sNum From SerialNumber Where mType='2' Order By sNum"
        m_Command = New OleDbCommand(sSQL, g_cnControl)
        m_Reader = m_Command.ExecuteReader()
        cboSNum.Text = ""
        While m_Reader.Read
            cboSNum.Items.Add(m_Reader("sNum"))
        End While
        m_Reader.Close()
        If flg = True Then 'Local database
            cboSNum.Text = m_sSNum
            iStartPoint = 0
            iEndPoint = cboSNum.Items.Count - 1
            For iTemp = iStartPoint To iEndPoint
                If m_sSNum = cboSNum.Items.Item(iTemp).ToString = True Then
                    cboSNum.SelectedIndex = iTemp
                    Exit For
                End If
            Next iTemp
        Else            'Sever database 
            If cboSNum.Items.Count > 0 Then
                cboSNum.Text = cboSNum.Items.Item(0)
                iStartPoint = 0
                iEndPoint = cboSNum.Items.Count - 1
                For iTemp = iStartPoint To iEndPoint
                    If cboSNum.Text = cboSNum.Items.Item(iTemp).ToString = True Then
                        cboSNum.SelectedIndex = iTemp
                        Exit For
                    End If
                Next iTemp
            End If
        End If

        sSQL = "Select Version From Firmware Order By Version"
        m_Command = New OleDbCommand(sSQL, g_cnControl)
        m_Reader = m_Command.ExecuteReader()
        cboFirmware.Items.Add("*")
        While m_Reader.Read
            cboFirmware.Items.Add(m_Reader("Version"))
        End While
        m_Reader.Close()
        cboFirmware.Text = "*"

        m_flgInitializing = False
    End Sub

    ''' <summary>
    ''' Converts only columns from index 9 to the last one, in every row. Any format text other than
    ''' "Hex" or "Dec" leaves the cells untouched.
    ''' </summary>
    Private Sub ConvertHexDec()
        Dim iCol As Integer
        Dim iRow As Integer
        Dim sData As String

        With GridDatabase
            For iCol = 9 To .ColumnCount - 1
                For iRow = 0 To .RowCount - 1
                    sData = .Rows.Item(iRow).Cells.Item(iCol).Value
                    If cboFormatDB.Text = "Hex" Then
                        sData = Hex(sData)
                        ' Pads to four digits: 26 becomes "1A", then "0001A", then "001A", and the
                        ' cell shows "0x001A".
                        sData = Microsoft.VisualBasic.Right("000" & sData, 4)
                        .Rows.Item(iRow).Cells.Item(iCol).Value = "0x" & sData
                    ElseIf cboFormatDB.Text = "Dec" Then
                        sData = Replace(sData, "0x", "")
                        sData = Trim(sData)
                        ' The prefix and spaces are removed before GetHexValue gets the digits.
                        sData = GetHexValue(sData)
                        .Rows.Item(iRow).Cells.Item(iCol).Value = sData
                    End If
                Next iRow
            Next iCol
        End With
    End Sub

    ''' <summary>
    ''' Copies the label's serial number without its dashes, so "12-34-56" goes to the clipboard as
    ''' "123456". On Error Resume Next means a clipboard failure is silently ignored.
    ''' </summary>
    Private Sub lblSerialNumber_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        Dim sTempText As String
        Dim sSNum As String
        Dim i As Integer

        sTempText = ""
        On Error Resume Next
        sSNum = Trim(lblSerialNumber.Text)
        For i = 1 To Len(sSNum)
            If Mid(sSNum, i, 1) <> "-" Then sTempText = sTempText & Mid(sSNum, i, 1)
        Next i
        Clipboard.SetText(sTempText)
    End Sub

    ''' <summary>
    ''' Returns "OK" once Connect succeeds and "Error" on any exception, including bad port, IP or
    ''' timeout text.
    ''' </summary>
    Private Function ConnectTcpClient() As String
        Dim iPort As Integer
        Dim ipEnd As System.Net.IPEndPoint
        Dim th As System.Threading.Thread

        Try
            iPort = Integer.Parse(frmEthernet.txtPortTx.Text)
            ' Port 0 binds the client to the Ethernet address and lets the system pick the local
            ' port.
            ipEnd = New System.Net.IPEndPoint(System.Net.IPAddress.Parse(f_sIPEthernet), 0)
            ' The timeout must be set before the watchdog thread starts, because that thread reads
            ' it once. It is parsed before the client is bound, so a non-numeric box leaves no
            ' bound client behind.
            m_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            g_TcpClient = New System.Net.Sockets.TcpClient(ipEnd)
            ' The watchdog runs while Connect blocks. If the timeout passes first, it closes the
            ' client, and whatever Connect then throws is caught below as "Error".
            th = New Threading.Thread(AddressOf CheckConnect)
            th.Start()
            g_TcpClient.Connect(f_sServerIPEthernet, iPort)
            ' False keeps Nagle buffering on, so small writes may be combined.
            g_TcpClient.NoDelay = False
        Catch eA As Threading.ThreadAbortException
            Return "Error"
        Catch eB As ArgumentOutOfRangeException
            Return "Error"
        Catch eC As Net.Sockets.SocketException
            Return "Error"
        Catch eD As Exception
            Return "Error"
        Finally
        End Try

        Return "OK"
    End Function

    Private Sub CheckConnect()
        ' The client is captured when the thread starts, so a later reassignment of g_TcpClient
        ' does not change which client is checked. The sleep is in milliseconds.
        Dim client As System.Net.Sockets.TcpClient = g_TcpClient
        Threading.Thread.Sleep(m_iConnectTimeout)
        ' Errors from checking or closing an already closed client are ignored. A client that is
        ' connected is left open.
        On Error Resume Next
        If client.Connected = False Then
            client.Close()
        End If
    End Sub

    ''' <summary>
    ''' sngPass is read as thousandths of full scale. Type 1 maps it to 0–20, type 2 to -50–200, and
    ''' any other type to 4–20. iUnit picks which unit box can switch the value to °F. For example,
    ''' 500 with type 2 gives 0.5*250-50 = 75, or 167 in °F.
    ''' </summary>
    Private Function GetConversion(ByVal sngPass As Single, ByVal iType As Integer, ByVal iUnit As Integer) As String
        Dim sngTemp As Single

        If iType = 1 Then
            sngTemp = (sngPass / 1000) * 20
        ElseIf iType = 2 Then
            sngTemp = ((sngPass / 1000) * 250) - 50
        Else
            sngTemp = ((sngPass / 1000) * 16) + 4
        End If
        If iUnit = 1 AndAlso cboUnit1.Text = "°F" Then
            sngTemp = (1.8 * sngTemp) + 32
        ElseIf iUnit = 2 AndAlso cboUnit2.Text = "°F" Then
            sngTemp = (1.8 * sngTemp) + 32
        End If
        ' Format rounds to two decimals. The trip back through Single and CStr then drops trailing
        ' zeros, so 167 comes out as "167", not "167.00".
        GetConversion = Format(sngTemp, "###.00")
        sngTemp = GetConversion
        GetConversion = CStr(sngTemp)
    End Function

    ''' <summary>
    ''' Each typed character becomes a null character, so the unit can be changed only by picking
    ''' from the list.
    ''' </summary>
    Private Sub cboUnit1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboUnit1.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
    Private Sub cboUnit2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboUnit2.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

End Class
