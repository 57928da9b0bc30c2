Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Common Parameters"
    'Parameters of database

    'Parameters of the communication
    'Parameters of the I/O channels of the module

    'Parameters of topology
#End Region

#Region "Topology-scanning Methods"
    Private Sub ReadModuleCommParametersTS(ByVal sWholeModuleType As String)
        'Read the common communication parameters of the TS-4848 time switch module, and display them in its group box (grpTimeSwitch)
        'Input:
        '   sWholeModuleType: module type with Station ID, [ModuleType]
        'Local variables
        Dim sReturn As String = ""
        Dim sRegValue As String
        Dim sRegValueinHex As String
        Dim iStation As Integer
        'Parse the string to get the data
        Dim iPosition As Integer
        iPosition = InStr(sWholeModuleType, ")")
        m_sCaption = Microsoft.VisualBasic.Strings.Right(sWholeModuleType, Len(sWholeModuleType) - iPosition)    'Module caption
        ' The argument must look like "(ID)Caption": for "(12)XYZ", ")" is at position 4, so the
        ' caption is "XYZ" and Mid(s, 2, 2) gives station 12.
        m_iStation = CInt(Val(Mid(sWholeModuleType, 2, iPosition - 2)))  'Station ID

        'First time read the communication parameters
        If m_iPreBaudRate > 0 Then
            ' Waits Delay of the previous baud rate before the request, or 1 ms when none is
            ' recorded (zero or less).
            System.Threading.Thread.Sleep(Delay(m_iPreBaudRate))
        Else
            System.Threading.Thread.Sleep(1)
        End If
        If m_sProtocol = "RTU" Then
            ' Function 03H reads 7 registers from 219. Each register comes back as 4 hex
            ' characters, so register n starts at character 4*(n-1)+1.
            sReturn = Modbus03H_RTU(m_iStation, 219, 7, False)
        ElseIf m_sProtocol = "ASCII" Then
            sReturn = Modbus03H_ASCII(m_iStation, 219, 7, False)
        End If
        ' A read counts as good only if the status is "OK" and the reply is non-empty. Otherwise
        ' each field below falls back to the configured settings.
        If g_strErrMessage = "OK" AndAlso sReturn <> "" Then
            'Delay to send message
            System.Threading.Thread.Sleep(Delay(m_iBaudRate))
            'Get the module name of the module
            sRegValue = Mid(sReturn, 1, 4)
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then 'Detect the communication failure
            ' This matches the exact text "COM<port> " plus the disconnect message. Any other
            ' error goes on to the fallback values.
            Call ComIsDisconnected()
            Exit Sub
        End If

        'Get the parameters of communication and assign to corresponding objects.
        'Stop the updating of the topology
        If g_flgStopQuerying Then Exit Sub
        'Protocol-2bytes, ID-2bytes, BaudRate-2bytes, Parity-2bytes, Data-2bytes, Stop-2bytes, Write-in protection-2bytes, DataFormat-16bytes
        If g_strErrMessage = "OK" AndAlso sReturn <> "" Then
            'Get the protocol name of the module
            sRegValue = Mid(sReturn, 1, 4) 'sRegValue = 0000/0001, protocol = RTU/ASCII
            If sRegValue = "0000" Then 'RTU
                txtProtocolTS.Text = "Modbus-RTU"
            ElseIf sRegValue = "0001" Then 'ASCII
                txtProtocolTS.Text = "Modbus-ASCII"
            End If
        Else
            If m_sProtocol = "RTU" Then
                txtProtocolTS.Text = "Modbus-RTU"
            ElseIf m_sProtocol = "ASCII" Then
                txtProtocolTS.Text = "Modbus-ASCII"
            End If
        End If

        'Get the station ID of the module
        If g_strErrMessage = "OK" AndAlso sReturn <> "" Then
            sRegValue = Mid(sReturn, 5, 4)
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then 'Detect the communication failure
            Call ComIsDisconnected()
            Exit Sub
        Else
            sRegValue = Hex(m_iStation)
        End If
        'Convert HEX to DEC
        iStation = CInt(Val("&H" & sRegValue))
        sRegValueinHex = Hex(iStation) 'Hex

        ' Pads to two hex digits: 10 shows as "0A", and 255 stays "FF".
        txtHexTS.Text = IIf(Len(sRegValueinHex) = 1, "0" & sRegValueinHex, sRegValueinHex)
        txtDecTS.Text = CStr(iStation)

        'Get the baudrate of the module
        If g_strErrMessage = "OK" AndAlso sReturn <> "" Then
            ' Codes 0000 to 000F select 1200 through 4500000 baud in order.
            sRegValue = Mid(sReturn, 9, 4)
            If sRegValue = "0000" Then
                txtBaudRateTS.Text = "1200"
            ElseIf sRegValue = "0001" Then
                txtBaudRateTS.Text = "2400"
            ElseIf sRegValue = "0002" Then
                txtBaudRateTS.Text = "4800"
            ElseIf sRegValue = "0003" Then
                txtBaudRateTS.Text = "9600"
            ElseIf sRegValue = "0004" Then
                txtBaudRateTS.Text = "14400"
            ElseIf sRegValue = "0005" Then
                txtBaudRateTS.Text = "19200"
            ElseIf sRegValue = "0006" Then
                txtBaudRateTS.Text = "28800"
            ElseIf sRegValue = "0007" Then
                txtBaudRateTS.Text = "38400"
            ElseIf sRegValue = "0008" Then
                txtBaudRateTS.Text = "57600"
            ElseIf sRegValue = "0009" Then
                txtBaudRateTS.Text = "115200"
            ElseIf sRegValue = "000A" Then
                txtBaudRateTS.Text = "230400"
            ElseIf sRegValue = "000B" Then
                txtBaudRateTS.Text = "460800"
            ElseIf sRegValue = "000C" Then
                txtBaudRateTS.Text = "921600"
            ElseIf sRegValue = "000D" Then
                txtBaudRateTS.Text = "1843200"
            ElseIf sRegValue = "000E" Then
                txtBaudRateTS.Text = "3686400"
            ElseIf sRegValue = "000F" Then
                txtBaudRateTS.Text = "4500000"
            End If
        Else
            txtBaudRateTS.Text = CStr(m_iBaudRate)
        End If

        'Get the parity of the module
        If g_strErrMessage = "OK" AndAlso sReturn <> "" Then
            sRegValue = Mid(sReturn, 13, 4)
        Else
            ' The fallback takes parity, data bits and stop bits from characters 1, 3 and 5 of
            ' m_sSettings. Only lowercase parity letters are matched.
            sRegValue = Mid(m_sSettings, 1, 1)
            If sRegValue = "n" Then
                sRegValue = "0000"
            ElseIf sRegValue = "o" Then
                sRegValue = "0001"
            ElseIf sRegValue = "e" Then
                sRegValue = "0002"
            End If
        End If
        ' A code not listed here leaves the box unchanged, so it can still show the previous
        ' module's value. The same is true for baud rate, data bits, stop bits and write
        ' protection.
        If sRegValue = "0000" Then
            txtParityTS.Text = "None"
        ElseIf sRegValue = "0001" Then
            txtParityTS.Text = "Odd"
        ElseIf sRegValue = "0002" Then
            txtParityTS.Text = "Even"
        End If

        'Get the data bit of the module
        If g_strErrMessage = "OK" AndAlso sReturn <> "" Then
            sRegValue = Mid(sReturn, 17, 4)
        Else
            sRegValue = Mid(m_sSettings, 3, 1)
            If sRegValue = "7" Then
                sRegValue = "0000"
            ElseIf sRegValue = "8" Then
                sRegValue = "0001"
            End If
        End If
        If sRegValue = "0000" Then
            txtDataTS.Text = "7"
        ElseIf sRegValue = "0001" Then
            txtDataTS.Text = "8"
        End If

        'Get the stop bit of the module
        If g_strErrMessage = "OK" AndAlso sReturn <> "" Then
            sRegValue = Mid(sReturn, 21, 4)
        Else
            sRegValue = Mid(m_sSettings, 5, 1)
            If sRegValue = "1" Then
                sRegValue = "0000"
            ElseIf sRegValue = "2" Then
                sRegValue = "0001"
            End If
        End If
        If sRegValue = "0000" Then
            txtStopTS.Text = "1"
        ElseIf sRegValue = "0001" Then
            txtStopTS.Text = "2"
        End If

        'Get the firmware version of the module
        Call ReadVersion(txtVerTS)

        'Get the parameters of the write-in protection
        If g_strErrMessage = "OK" AndAlso sReturn <> "" Then
            sRegValue = Mid(sReturn, 25, 4)
        Else
            ' With no reply, write protection is shown as Off.
            sRegValue = "0000"
        End If
        If sRegValue = "0000" Then
            txtWriteIn.Text = "Off"
        ElseIf sRegValue = "0001" Then
            txtWriteIn.Text = "On"
        End If
    End Sub

    Private Function IsModuleTypeFounded(ByVal sModulePass As String) As Boolean
        'Check if the scaned module has already in the database
        'Input:
        '   module type
        'Output:
        '   True  - The module has already existed in the database
        '   False - The module is not in the database
        'Local variables
        Dim strSQL As String
        'Check the model number in the database,
        'because the DAQ modules of the module is variable
        Select Case sModulePass
            ' These models skip the database, always count as found and get zero channel counts.
            Case "1188", "1189", _
                "2188", "2189", _
                "5188", "5189", "5190", "5191", "5288", "5289", "5290", "5388", "5389", "5390", "6188", "6189", _
                "2401", "2401U", "3030", "3450", _
                "4848"
                'Allow scanning a specific DAQ module whose DAQ modules is defined by the user
                m_iDI = 0
                m_iDO = 0
                m_iAI = 0
                m_iAO = 0
            Case Else

                ' OleDb binds "?" by position, so the parameter name has no effect; only the order
                ' of parameters matters.
                strSQL = "Select * From Main Where sModule = ?"
                m_Command = New OleDbCommand(strSQL, f_Connection)
                m_Command.Parameters.AddWithValue("@sModule", sModulePass)
                m_Reader = m_Command.ExecuteReader
                If Not m_Reader.HasRows Then
                    ' The reader is closed on both return paths, while f_Connection is left open
                    ' for later commands.
                    m_Reader.Close()
                    Return False
                End If

                ' Only the first matching row is used, and any duplicates are ignored.
                m_Reader.Read()
                'Save the module information(total DIDO, total AIAO) as the global variables
                m_iDI = CInt(Convert.ToString(m_Reader("DI")))
                m_iDO = CInt(Convert.ToString(m_Reader("DO")))
                m_iAI = CInt(Convert.ToString(m_Reader("AI")))
                m_iAO = CInt(Convert.ToString(m_Reader("AO")))
                m_Reader.Close()
        End Select
        Return True
    End Function
#End Region

End Class
