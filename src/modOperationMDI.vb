' Holds the application-wide state that forms share, including the serial port object, option
' flags, the selected tree node and the docked form, plus a few helpers. Open_CommMDI opens
' SerialPort1 on COM g_iCOMPort and reports the result through its return code, g_iErrNumber and
' frmNone's label. It relies on SetSerialPortMDI for the line settings. CheckDBSize rolls an
' Access file over to a date-stamped backup once it grows too large, then reopens g_cnControl on a
' fresh template copy. gs_CloseActiveForm swaps the single MDI child that sits beside the tree.
Option Strict Off
Option Explicit On

Imports System
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Module modOperationMDI
    ''' <summary>
    ''' Must be assigned before Open_CommMDI or SetSerialPortMDI is called. A Nothing port inside
    ''' Open_CommMDI lands in its error handler and returns 2.
    ''' </summary>
    Public SerialPort1 As ClassSerialPort
    Public g_flgChkModbus(1) As Boolean
    Public g_flgRadSettings(5) As Boolean
    Public g_flgChkBaudRate(15) As Boolean

    Public g_flgReloadFrom As Boolean
    Public g_sPreForm As String
    Public g_PreParentNode As TreeNode
    Public g_isUdpOpen As Boolean

    Public g_iCtrlType As Integer

    Public g_iConnectTimeout As Integer
    Public g_flgFromSearch As Boolean

    Public g_iDisconnectedCount As Integer
    Public g_iDisconnectedLimit As Integer

    Public g_sServerIP As String
    Public g_flgExitIP As Boolean

    Public g_sOpenDBForm As String
    Public g_flgFormDBMonitorIsOpen As Boolean
    Public g_flgWriteToDB As Boolean
    Public g_isWritingToDB As Boolean
    Public g_flgFormDBControllerIsOpen As Boolean

    Public g_sModule As String
    Public g_iModInfoIndex As Integer
    Public g_iPreModInfoIndex As Integer

    Public g_SelectedNode As TreeNode
    Public g_flgFromModule As Boolean

    Public g_iPreCOMPort As Integer
    Public g_flgQueryDIDO As Boolean

    Public g_sCaption As String
    Public g_iStation As Integer
    Public g_sModuleType As String
    Public g_sProtocol As String
    Public g_sTheOldProtocol As String
    Public g_iBaudRate As Integer
    Public g_iPreBaudRate As Integer

    Public g_flgUpdate As Boolean
    Public g_flgUpdate3289 As Boolean
    Public g_sSettings As String
    Public g_sCSEnable As String
    Public g_sCSFlag As String
    Public g_iSumDO As Integer

    Public g_iWaitTime As Integer
    Public g_iStation0 As Integer
    Public g_iStation1 As Integer
    Public g_iTxtTimeout As Integer
    Public g_iTxtDelay As Integer

    Public g_sDecimalSeparator As String

    ''' <summary>
    ''' The one child form currently docked right of frmTree. gs_CloseActiveForm disposes it when
    ''' another form replaces it.
    ''' </summary>
    Public g_frmActiveForm As Form


    ''' <summary>
    ''' Returns 0 when opened, 1 when the port was already open and 2 on any error. g_iErrNumber is
    ''' 0 on success and the VB error number on failure. The already-open message box appears even
    ''' when flgAlarm is False.
    ''' </summary>
    Function Open_CommMDI(ByVal iBaudRate As Integer, ByVal sParity As String, ByVal iDataBits As Integer, ByVal iStopBits As Integer, ByVal flgAlarm As Boolean) As Integer
        On Error GoTo ErrHandler

        g_iErrNumber = 0

        If SerialPort1.IsOpen Then
            gs_CloseActiveForm(frmNone)
            frmNone.lblMessage.Text = "COM" & g_iCOMPort & " is already open."
            MsgBox("COM" & g_iCOMPort & " is already open." & Space(6), vbExclamation, "DRADETO")
            Open_CommMDI = 1
            Exit Function
        End If

        SerialPort1.PortName = "COM" & g_iCOMPort
        ' The port is given 9600 baud, no parity, 8 data bits and 1 stop bit before Open. The
        ' caller's settings are applied only after the port is open.
        SetSerialPortMDI(9600, "n", 8, 1)
        If Not SerialPort1.IsOpen Then SerialPort1.Open()
        SetSerialPortMDI(iBaudRate, sParity, iDataBits, iStopBits)
        Open_CommMDI = 0
        Exit Function

ErrHandler:
        g_iErrNumber = Err.Number
        gs_CloseActiveForm(frmNone)
        ' Only errors 5 and 57 set new label text. Any other error leaves the label's earlier
        ' text, and that older text is what the message box shows.
        If g_iErrNumber = 5 Then
            frmNone.lblMessage.Text = "COM" & g_iCOMPort & " is not available."
        ElseIf g_iErrNumber = 57 Then
            frmNone.lblMessage.Text = "COM" & g_iCOMPort & " is disconnected."
        End If
        If flgAlarm Then MsgBox(frmNone.lblMessage.Text & Space(6), vbExclamation, "DRADETO")

        Open_CommMDI = 2
    End Function

    ''' <summary>
    ''' On Error Resume Next makes each assignment independent, so a rejected value is skipped and
    ''' the port keeps its previous setting. A parity letter other than n, e or o leaves parity
    ''' unchanged. With Option Strict Off, a stop-bit count of 1 or 2 converts to the matching
    ''' StopBits member.
    ''' </summary>
    Sub SetSerialPortMDI(ByVal iBaudRate As Integer, ByVal sParity As String, ByVal iDataBits As Integer, ByVal iStopBits As Integer)
        On Error Resume Next
        SerialPort1.BaudRate = iBaudRate
        SerialPort1.DataBits = iDataBits
        SerialPort1.StopBits = iStopBits
        If sParity = "n" Then
            SerialPort1.Parity = IO.Ports.Parity.None
        ElseIf sParity = "e" Then
            SerialPort1.Parity = IO.Ports.Parity.Even
        ElseIf sParity = "o" Then
            SerialPort1.Parity = IO.Ports.Parity.Odd
        End If
    End Sub

    ''' <summary>
    ''' FileLen raises an error if the .mdb does not exist in the startup folder, and this sub has
    ''' no handler. Files of 550000000 bytes or less are left alone.
    ''' </summary>
    Sub CheckDBSize(ByVal sFileName As String)
        Dim sBackupFileName As String
        Dim sDMonth As String
        Dim sDDay As String
        Dim sPath As String = Application.StartupPath & "\" & sFileName & ".mdb"
        Dim iFileSize As Long = FileLen(sPath)

        If iFileSize > 550000000 Then
            Dim sDyear As String = Now.Year
            Dim sTemplate As String
            sDMonth = Now.Month
            ' Month and day are zero-padded so the stamp always has eight digits. For example,
            ' month 3 and day 5 give "ARAnalog" plus the year plus "0305".
            If Len(sDMonth) = 1 Then sDMonth = "0" & sDMonth
            sDDay = Now.Day
            If Len(sDDay) = 1 Then sDDay = "0" & sDDay
            sBackupFileName = sFileName & sDyear & sDMonth & sDDay

            ' Any other file name passes the size check without a rollover.
            Select Case sFileName
                Case "ARAnalog"
                    ' The shared connection is closed first so that Jet no longer has the file
                    ' open when it is renamed.
                    g_cnControl.Close()
                    sTemplate = Application.StartupPath & "\ARAnalogTemplate.mdb"
                    ' Rename raises an error if a backup with today's stamp already exists, for
                    ' example after a second rollover on the same day.
                    Rename(sPath, Application.StartupPath & "\" & sBackupFileName & ".mdb")
                    FileCopy(sTemplate, sPath)

                    Dim sConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & sFileName & ".mdb"
                    ' The new connection opens the same path, which now holds the empty template
                    ' copy.
                    g_cnControl = New OleDb.OleDbConnection(sConnectionString)
                    g_cnControl.Open()

                Case "ARController"
                    g_cnControl.Close()
                    sTemplate = Application.StartupPath & "\ARControllerTemplate.mdb"
                    Rename(sPath, Application.StartupPath & "\" & sBackupFileName & ".mdb")
                    FileCopy(sTemplate, sPath)

                    Dim sConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & sFileName & ".mdb"
                    g_cnControl = New OleDb.OleDbConnection(sConnectionString)
                    g_cnControl.Open()

                Case "ARController_53"
                    g_cnControl.Close()
                    sTemplate = Application.StartupPath & "\ARControllerTemplate_53.mdb"
                    Rename(sPath, Application.StartupPath & "\" & sBackupFileName & ".mdb")
                    FileCopy(sTemplate, sPath)

                    Dim sConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & sFileName & ".mdb"
                    g_cnControl = New OleDb.OleDbConnection(sConnectionString)
                    g_cnControl.Open()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Passing the form that is already active does nothing, so the shown form is never disposed by
    ''' mistake.
    ''' </summary>
    Sub gs_CloseActiveForm(ByRef frmPass As Form)
        If frmPass Is g_frmActiveForm Then Exit Sub

        ' Redraw of the main MDI window is frozen during the swap and released by passing 0 at the
        ' end.
        Call LockWindowUpdate(CLng(frmMainMDI.Handle))
        ' Made an MDI child before it is shown: set only in its Load, the parent change re-creates
        ' the window, and under Mono the old window is still painted after Dispose.
        frmPass.MdiParent = frmMainMDI
        frmPass.Show()
        ' The form is docked at x = g_iFrmTreeWidth, given the tree's height and the remaining
        ' client width less 4 pixels.
        frmPass.Location = New Point(g_iFrmTreeWidth, 0)
        frmPass.Height = frmTree.Height
        frmPass.Width = frmMainMDI.ClientSize.Width - g_iFrmTreeWidth - 4

        ' The old form is disposed only after the new one is shown and sized, so the area beside
        ' the tree is never left empty.
        If Not IsNothing(g_frmActiveForm) Then
            g_frmActiveForm.Dispose()
        End If
        g_frmActiveForm = frmPass
        Call LockWindowUpdate(0)
    End Sub
End Module
