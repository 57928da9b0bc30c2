' Part of DatabaseForm2 that fills the filter combo boxes from the OleDb database, switches grid
' columns between hex and decimal text, copies the serial number to the clipboard, opens the
' Ethernet TCP connection and converts raw readings into display units. InitComboBox runs one
' query per list and reuses the shared command and reader, closing each reader before the next
' query. ConnectTcpClient starts CheckConnect on a second thread as a watchdog. The two share
' g_TcpClient and m_iConnectTimeout, so the timeout and client must be set before that thread
' starts.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Threading
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Net.Sockets
Imports System.Net


Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Local address the TCP client binds to before connecting.
    ''' </summary>
    Public f_sIPEthernet As String
    ''' <summary>
    ''' Remote server address used by ConnectTcpClient; when Ethernet is connected it is also added
    ''' to both IP filter lists.
    ''' </summary>
    Public f_sServerIPEthernet As String

    ''' <summary>
    ''' Connect timeout in milliseconds, written by ConnectTcpClient and read by the watchdog thread
    ''' after it sleeps.
    ''' </summary>
    Private m_iConnectTimeout As Integer

    ''' <summary>
    ''' Shared reader reused for every query in InitComboBox; each one must be closed before the
    ''' next ExecuteReader on the same connection.
    ''' </summary>
    Private m_Reader As OleDbDataReader

    ''' <summary>
    ''' Unit selectors read by GetConversion; a text of "°F" switches the matching reading to
    ''' Fahrenheit.
    ''' </summary>
    Friend WithEvents cboUnit2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboUnit1 As System.Windows.Forms.ComboBox

    Private Sub InitComboBox(ByVal sTag As String)
        Dim flgLoadDatabase As Boolean
        Dim SQL As String
        Dim iIndexDB As Integer
        Dim iIndex As Integer

#Disable Warning BC42016 ' Conversion from 'String' to 'Boolean' is not allowed. Use 'CBool' if 'Option Strict' is 'Off', or use 'Val' and compare to zero if 'Option Strict' is 'On'.
        ' True only when the open database path equals the ARController.mdb file in the startup
        ' folder as a string; it decides whether the serial list preselects m_sSNum or simply
        ' takes its first entry.
        flgLoadDatabase = IIf(f_sDatabaseFile = Application.StartupPath & "\ARController.mdb", True, False)
#Enable Warning BC42016 ' Conversion from 'String' to 'Boolean' is not allowed. Use 'CBool' if 'Option Strict' is 'Off', or use 'Val' and compare to zero if 'Option Strict' is 'On'.

        ' Held True while the lists are rebuilt and reset before each normal return.
        m_flgInitializing = True

        ' A tag of "Database" fills only the cboDB lists and returns at the end of this block; any
        ' other tag skips straight to the cboCOM set below.
        If sTag = "Database" Then
            cboDBCOM.Items.Clear()
            cboDBID.Items.Clear()
            cboDBSNum.Items.Clear()
            cboDBFirmware.Items.Clear()
            cboDBIP.Items.Clear()

            If g_isEthernetConnected = True Then
                SQL = "Select Distinct COM From (Select Distinct COM From Main Where mType='2') Order By COM"
            Else
                ' Without Ethernet the current COM port is unioned in, so it is listed even with
                ' no stored records on it, as long as Main has at least one row. Example: stored
                ' ports 3 and 5 with g_iCOMPort 7 give *, 3, 5, 7; Union removes a duplicate if 7
                ' is already stored.
                SQL = "Select Distinct COM From (Select Distinct COM From Main Where mType='2' Union Select " & g_iCOMPort & " From Main) Order By COM"
            End If

            m_Command = New OleDbCommand(SQL, g_cnControl)
            m_Reader = m_Command.ExecuteReader

            ' "*" is always the first entry and the initial text of each filter list except the
            ' serial number list.
            cboDBCOM.Items.Add("*")

            While m_Reader.Read
                cboDBCOM.Items.Add(m_Reader("COM"))
            End While

            m_Reader.Close()

            cboDBCOM.Text = "*"

            SQL = "Select Distinct ID From Main Order By ID"
            m_Command = New OleDbCommand(SQL, g_cnControl)
            m_Reader = m_Command.ExecuteReader

            cboDBID.Items.Add("*")

            While m_Reader.Read
                cboDBID.Items.Add(m_Reader("ID"))
            End While

            m_Reader.Close()

            cboDBID.Text = "*"

            SQL = "Select sNum From SerialNumber Where mType='2' Order By sNum"
            m_Command = New OleDbCommand(SQL, g_cnControl)
            m_Reader = m_Command.ExecuteReader

            ' The serial number list gets no "*" entry and starts blank.
            cboDBSNum.Text = ""

            While m_Reader.Read
                cboDBSNum.Items.Add(m_Reader("sNum"))
            End While

            m_Reader.Close()

            If flgLoadDatabase = True Then
                ' If m_sSNum is not in the list, the text still shows it but no item is selected.
                cboDBSNum.Text = m_sSNum
                For iIndexDB = 0 To cboDBSNum.Items.Count - 1
                    If m_sSNum = cboDBSNum.Items(iIndexDB).ToString Then
                        cboDBSNum.SelectedIndex = iIndexDB
                        Exit For
                    End If
                Next
            Else
                If cboDBSNum.Items.Count > 0 Then
                    ' Outside the default database the first serial number is shown; the loop then
                    ' finds it at index 0 and selects it.
                    cboDBSNum.Text = cboDBSNum.Items(0)
                    For iIndexDB = 0 To cboDBSNum.Items.Count - 1
                        If cboDBSNum.Text = cboDBSNum.Items(iIndexDB).ToString Then
                            cboDBSNum.SelectedIndex = iIndexDB
                            Exit For
                        End If
                    Next
                End If
            End If

            ' This firmware list is limited to mType '2', unlike the cboFirmware query further
            ' down, which lists every version.
            SQL = "Select Version From Firmware Where mType='2' Order By Version"
            m_Command = New OleDbCommand(SQL, g_cnControl)
            m_Reader = m_Command.ExecuteReader

            cboDBFirmware.Items.Add("*")

            While m_Reader.Read
                cboDBFirmware.Items.Add(m_Reader("Version"))
            End While

            m_Reader.Close()

            cboDBFirmware.Text = "*"

            If g_isEthernetConnected = True Then
                ' The server address is embedded as a SQL string literal, so single quotes are
                ' doubled; the Union keeps it listed even before any stored record uses it.
                SQL = "Select Distinct IP From (Select Distinct IP From Main Where mType='2' Union Select '" & Replace(f_sServerIPEthernet, "'", "''") & "' From Main) Order By IP"
            Else
                SQL = "Select Distinct IP From (Select Distinct IP From Main Where mType='2') Order By IP"
            End If

            m_Command = New OleDbCommand(SQL, g_cnControl)
            m_Reader = m_Command.ExecuteReader

            cboDBIP.Items.Add("*")

            While m_Reader.Read
                ' Rows whose IP is "--" are left out of the list.
                If m_Reader("IP") <> "--" Then
                    cboDBIP.Items.Add(m_Reader("IP"))
                End If
            End While

            m_Reader.Close()

            cboDBIP.Text = "*"
            m_flgInitializing = False
            If sTag <> "Both" Then Exit Sub
        End If

        cboCOM.Items.Clear()
        cboID.Items.Clear()
        cboSNum.Items.Clear()
        cboFirmware.Items.Clear()
        cboIP.Items.Clear()

        If g_isEthernetConnected = True Then
            SQL = "Select Distinct COM From (Select Distinct COM From Main Where mType='2') Order By COM"
        Else
            SQL = "Select Distinct COM From (Select Distinct COM From Main Where mType='2' Union Select " & g_iCOMPort & " From Main) Order By COM"
        End If

        m_Command = New OleDbCommand(SQL, g_cnControl)
        m_Reader = m_Command.ExecuteReader

        cboCOM.Items.Add("*")

        While m_Reader.Read
            cboCOM.Items.Add(m_Reader("COM"))
        End While

        m_Reader.Close()

        cboCOM.Text = "*"

        SQL = "Select Distinct ID From Main Order By ID"
        m_Command = New OleDbCommand(SQL, g_cnControl)
        m_Reader = m_Command.ExecuteReader

        cboID.Items.Add("*")

        While m_Reader.Read
            cboID.Items.Add(m_Reader("ID"))
        End While

        m_Reader.Close()

        cboID.Text = "*"

        SQL = "Select sNum From SerialNumber Where mType='2' Order By sNum"
        m_Command = New OleDbCommand(SQL, g_cnControl)
        m_Reader = m_Command.ExecuteReader

        cboSNum.Text = ""

        While m_Reader.Read
            cboSNum.Items.Add(m_Reader("sNum"))
        End While

        m_Reader.Close()

        If flgLoadDatabase = True Then
            cboSNum.Text = m_sSNum
            For iIndex = 0 To cboSNum.Items.Count - 1
                If m_sSNum = cboSNum.Items(iIndex).ToString Then
                    cboSNum.SelectedIndex = iIndex
                    Exit For
                End If
            Next
        Else
            If cboSNum.Items.Count > 0 Then
                cboSNum.Text = cboSNum.Items(0)
                For iIndex = 0 To cboSNum.Items.Count - 1
                    If cboSNum.Text = cboSNum.Items(iIndex).ToString Then
                        cboSNum.SelectedIndex = iIndex
                        Exit For
                    End If
                Next
            End If
        End If

        ' No mType filter here, so firmware versions of every type are listed.
        SQL = "Select Version From Firmware Order By Version"
        m_Command = New OleDbCommand(SQL, g_cnControl)
        m_Reader = m_Command.ExecuteReader

        cboFirmware.Items.Add("*")

        While m_Reader.Read
            cboFirmware.Items.Add(m_Reader("Version"))
        End While

        m_Reader.Close()

        cboFirmware.Text = "*"

        If g_isEthernetConnected = True Then
            SQL = "Select Distinct IP From (Select Distinct IP From Main Where mType='2' Union Select '" & Replace(f_sServerIPEthernet, "'", "''") & "' From Main) Order By IP"
        Else
            SQL = "Select Distinct IP From (Select Distinct IP From Main Where mType='2') Order By IP"
        End If

        m_Command = New OleDbCommand(SQL, g_cnControl)
        m_Reader = m_Command.ExecuteReader

        cboIP.Items.Add("*")

        While m_Reader.Read
            If m_Reader("IP") <> "--" Then
                cboIP.Items.Add(m_Reader("IP"))
            End If
        End While

        m_Reader.Close()

        cboIP.Text = "*"

        m_flgInitializing = False
    End Sub

    Private Sub ConvertHexDec()
        Dim i As Integer
        Dim j As Integer
        Dim sTemp As String

        With GridDatabase
            ' Only columns from index 12 onward are converted; earlier columns stay as they are.
            For i = 12 To .ColumnCount - 1

                For j = 0 To .RowCount - 1
                    sTemp = .Rows.Item(j).Cells(i).Value

                    If cboFormatDB.Text = "Hex" Then
                        ' With Option Strict Off the cell text is converted to a number for Hex.
                        ' Example: 255 gives "FF", padded to "000FF", cut to "00FF" and stored as
                        ' "0x00FF". Values above 65535 keep only the low four digits: 70000 is
                        ' 11170 in hex and is shown as "0x1170".
                        sTemp = Hex(sTemp)
                        sTemp = VB.Right("000" & sTemp, 4)
                        .Rows.Item(j).Cells(i).Value = "0x" & sTemp
                    ElseIf cboFormatDB.Text = "Dec" Then
                        ' The "0x" prefix and spaces are removed before the digits go to
                        ' GetHexValue; any format other than "Hex" or "Dec" leaves cells
                        ' unchanged.
                        sTemp = Replace(sTemp, "0x", "")
                        sTemp = Trim(sTemp)
                        sTemp = GetHexValue(sTemp)
                        .Rows.Item(j).Cells(i).Value = sTemp
                    End If

                Next
            Next
        End With
    End Sub

    Private Sub lblSerialNumber_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        Dim i As Integer
        Dim sTemp As String
        Dim sSNum As String

        ' Any error, including SetText rejecting an empty string when the label is blank or holds
        ' only dashes, jumps to the end with nothing copied.
        On Error GoTo EndSub

        sSNum = Trim(lblSerialNumber.Text)

        sTemp = ""
        ' Dashes are stripped before copying, so "12-34-56" reaches the clipboard as "123456".
        For i = 1 To Len(sSNum)
            If Mid(sSNum, i, 1) <> "-" Then
                sTemp = sTemp & Mid(sSNum, i, 1)
            End If
        Next

        Clipboard.SetText(sTemp)

EndSub:
    End Sub

    Private Function ConnectTcpClient() As String
        Dim iServerPort As Integer
        Dim pEndPoint As IPEndPoint
        Dim oThread As Thread

        ' The port and local address are parsed outside the Try, so bad text here raises to the
        ' caller instead of returning "Error".
        iServerPort = Integer.Parse(frmEthernet.txtPortTx.Text)
        ' Port 0 lets the operating system pick the local port while fixing the local interface.
        pEndPoint = New IPEndPoint(IPAddress.Parse(f_sIPEthernet), 0)

        Try
            ' The timeout must be stored before the watchdog starts, because CheckConnect
            ' reads it after sleeping. It is parsed before the client is bound, so a
            ' non-numeric box leaves no bound client behind.
            m_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            g_TcpClient = New TcpClient(pEndPoint)
            ' The watchdog runs while Connect blocks; if it closes the client after the timeout,
            ' Connect fails and the Catch blocks return "Error".
            oThread = New Thread(AddressOf CheckConnect)
            oThread.Start()
            g_TcpClient.Connect(f_sServerIPEthernet, iServerPort)
            g_TcpClient.NoDelay = False
        Catch exThreadAbort As System.Threading.ThreadAbortException
            Return "Error"
        Catch exSocket As System.ArgumentOutOfRangeException
            Return "Error"
        Catch exSocket As System.Net.Sockets.SocketException
            Return "Error"
        Catch exSocket As Exception
            Return "Error"
        Finally
        End Try

        ' Reached only when Connect succeeded within the timeout.
        Return "OK"
    End Function

    Private Sub CheckConnect()
        ' The client is captured when the thread starts, so a later replacement of g_TcpClient is
        ' not the one closed.
        Dim oClient As TcpClient = g_TcpClient
        ' The thread always sleeps the full timeout, even after a fast connection, and only then
        ' checks the state.
        Thread.Sleep(m_iConnectTimeout)

        ' Errors from Close after the sleep are ignored.
        On Error Resume Next

        If oClient.Connected = False Then
            oClient.Close()
            Exit Sub
        End If
    End Sub

    Private Function GetConversion(ByVal sngPass As Single, ByVal iType As Integer, ByVal iUnit As Integer) As String
        Dim sngTemp As Single
        Dim sTemp As String

        If iType = 1 Then
            'Pressure
            sngTemp = sngPass / 1000 * 20
        ElseIf iType = 2 Then
            'Temperature
            sngTemp = sngPass / 1000 * 250 - 50
        Else
            'Current
            sngTemp = sngPass / 1000 * 16 + 4
        End If

        ' The Fahrenheit step depends only on iUnit and its combo text, not on iType; 75 becomes
        ' 1.8*75 + 32 = 167. Any iUnit other than 1 or 2 is never converted.
        If iUnit = 1 AndAlso cboUnit1.Text = "°F" Then
            sngTemp = 1.8 * sngTemp + 32
        ElseIf iUnit = 2 AndAlso cboUnit2.Text = "°F" Then
            sngTemp = 1.8 * sngTemp + 32
        End If

        ' Rounding to two decimals and going back through Single drops trailing zeros: 167.00
        ' returns "167", 75.50 returns "75.5", and ".50" returns "0.5".
        sTemp = Format(sngTemp, "###.00")
        sngTemp = CSng(sTemp)
        sTemp = sngTemp
        GetConversion = sTemp
    End Function

    Private Sub cboUnit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboUnit1.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboUnit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboUnit2.KeyPress
        e.KeyChar = ""
    End Sub

End Class
