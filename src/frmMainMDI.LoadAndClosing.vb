' Startup and shutdown handlers of the main MDI window. On load, the form caches localized strings
' in g_ fields and requires the COM class OWC11.Chartspace; when that class is missing, it
' launches its installer and ends the program. It verifies each Jet database in the startup folder
' by opening it, keeps a backup copy, and restores that copy when an open fails. It then sizes
' itself, builds DPI-adjusted fonts, rewrites ErrMsg.log with environment details, labels menus
' and toolbar buttons, and finally shows and lays out the tree and info child forms. On closing,
' the user must confirm, after which the polling flags are cleared and the database connections
' and sockets are closed.
Imports System.Globalization
Imports System.Threading

Partial Public Class frmMainMDI
    Inherits System.Windows.Forms.Form

    Private Sub frmMainMDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' HandleLanguage is called first, ahead of every LoadLangString lookup in this handler.
        HandleLanguage()
        ' flgDeBug is fixed to False here, so each If flgDeBug test takes its Else path or none,
        ' and the GoTo LabelContinueLoad jumps are never taken.
        Dim flgDeBug As Boolean = False
        Dim iDefaultLCID As Integer
        Dim lTimeMS, lTimeMS_end As Long
        Dim flgOWCExist As Boolean
        Dim strCnt As String
        Dim iDpiX, iScreenHeight, iScreenWidth As Integer
        Dim g As System.Drawing.Graphics
        Dim strEnv, strMsg, strErrLogPath As String
        Dim ErrMsgLen As Long
        Dim fontSize_A6, fontSize_A625, fontSize_A675, fontSize_A75 As Single
        Dim fontSize_A8 As Single
        Dim fontSize_A825, fontSize_A9 As Single
        Dim stArr() As String

        '???????????????????????????
        '?     Change Font,Label etc.
        '???????????????????????????
        If flgDeBug Then
            frmTree.TreeView1.ImageList = frmTree.Image21_New
        Else
            frmTree.TreeView1.ImageList = frmTree.Image21
        End If

        ' Localized captions are fetched once here and kept in g_ fields for the rest of the
        ' session.
        g_flgWriteToLog = True
        g_strCmdRestore = LoadLangString("0500")
        g_strCmdUpdate = LoadLangString("0501")
        g_strCmdOK = LoadLangString("0502")
        g_strCmdCancel = LoadLangString("0503")
        g_strCmdWrite = LoadLangString("0504")
        g_strCmdExit = LoadLangString("0505")
        g_strCmdSync = LoadLangString("0506")
        g_strToopTipMoreInfo = LoadLangString("0510")
        g_strIsDisconnected = LoadLangString("0920")
        g_str0921 = LoadLangString("0921")

        g_strDBDesc = LoadLangString("1070")
        g_strDBSearch = LoadLangString("1071")
        g_strDBStopInsert = LoadLangString("1072")
        g_strDBInsertData = LoadLangString("1073")
        g_strUpdateSuccess = LoadLangString("9000")
        g_strTimeout = LoadLangString("9001")
        g_strStation = LoadLangString("0910")
        g_strSettings = LoadLangString("0911")
        flgOWCExist = False

        'Start From Here...
        '------------------
        If flgDeBug Then
        Else
            ' Probes for the COM class by creating an instance; only whether CreateObject succeeds
            ' matters, and the object itself is discarded.
            Try
                CreateObject("OWC11.Chartspace")
                flgOWCExist = True
            Catch ex As System.Exception
            End Try

            ' When the probe failed, the user sees a three-part message and owc11.exe from the
            ' startup folder is launched. The End in Finally then terminates the program whether
            ' or not the launch worked, so loading never continues without the component.
            If Not flgOWCExist Then
                Try
                    stArr = New String(5) {}
                    stArr(0) = LoadLangString("9003")
                    stArr(1) = Space(6)
                    stArr(2) = vbCrLf & vbCrLf
                    stArr(3) = LoadLangString("9004")
                    stArr(4) = vbCrLf & vbCrLf
                    stArr(5) = LoadLangString("9005")
                    MsgBox(stArr(0) & stArr(1) & stArr(2) & stArr(3) & stArr(4) & stArr(5), vbInformation + vbOKOnly, "DRADETO")
                    System.Diagnostics.Process.Start((Application.StartupPath) & "\owc11.exe")
                Catch ex As Exception
                    ' Reached when Process.Start throws, for example when owc11.exe is absent from
                    ' the startup folder; the Finally still ends the program.
                    MsgBox(LoadLangString("9006") & Space(6), vbInformation + vbOKOnly, "DRADETO")
                Finally
                    End
                End Try
            End If
        End If

        ' Default communication settings: a station range of 0 to 10, a timeout of 250, a delay of
        ' 10, and two baud-rate slots (indexes 3 and 9) pre-checked.
        SerialPort1 = New ClassSerialPort("SerialPort1")
        g_flgChkModbus(0) = True
        g_iStation0 = 0
        g_iStation1 = 10
        g_flgRadSettings(0) = True
        g_iTxtTimeout = 250
        g_iTxtDelay = 10
        g_flgChkBaudRate(3) = True
        g_flgChkBaudRate(9) = True

        '????????????????????????????????
        'Check ARAnalog.MDB, ARController.MDB
        '????????????????????????????????
        If flgDeBug Then
        Else
            If flgDeBug Then GoTo LabelContinueLoad

            If flgDeBug Then GoTo LabelContinueLoad

            Try
                ' Each database goes through the same cycle: it is opened to prove it is readable,
                ' closed, and only then copied over its backup. The backup is therefore refreshed
                ' only from a file that opened successfully.
                strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & "ARAnalog.mdb"
                g_cnAnalog = New OleDb.OleDbConnection(strCnt)
                g_cnAnalog.Open()
                g_flgARAnalogFound = True
                g_cnAnalog.Close()
                FileCopy(Application.StartupPath & "\" & "ARAnalog.mdb", Application.StartupPath & "\" & "ARAnalogBackup.mdb")
            Catch ex As Exception
                MsgBox(ex.Message & Space(6), MsgBoxStyle.Critical, "DRADETO")
                g_flgARAnalogFound = False
            End Try

            ' On a failed open, the backup is copied back over the main file and the open is
            ' retried. If that also fails, only a message is shown and loading continues with the
            ' flag still False.
            If Not g_flgARAnalogFound Then
                Try
                    FileCopy(Application.StartupPath & "\" & "ARAnalogBackup.mdb", Application.StartupPath & "\" & "ARAnalog.mdb")
                    strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & "ARAnalog.mdb"
                    g_cnAnalog = New OleDb.OleDbConnection(strCnt)
                    g_cnAnalog.Open()
                    g_flgARAnalogFound = True
                    g_cnAnalog.Close()
                Catch ex As Exception
                    MsgBox(ex.Message & Space(6) & Space(6), MsgBoxStyle.Critical, "DRADETO")
                End Try
            End If

            Try
                strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & "ARController.mdb"
                g_cnControl = New OleDb.OleDbConnection(strCnt)
                g_cnControl.Open()
                g_flgARControllerFound = True
                g_cnControl.Close()
                FileCopy(Application.StartupPath & "\" & "ARController.mdb", Application.StartupPath & "\" & "ARControllerBackup.mdb")
            Catch ex As Exception
                MsgBox(ex.Message & Space(6) & Space(6), MsgBoxStyle.Critical, "DRADETO")
                g_flgARControllerFound = False
            End Try

            If Not g_flgARControllerFound Then
                Try
                    FileCopy(Application.StartupPath & "\" & "ARControllerBackup.mdb", Application.StartupPath & "\" & "ARController.mdb")
                    strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & "ARController.mdb"
                    g_cnControl = New OleDb.OleDbConnection(strCnt)
                    g_cnControl.Open()
                    g_flgARControllerFound = True
                    g_cnControl.Close()
                Catch ex As Exception
                    MsgBox(ex.Message & Space(6) & Space(6), MsgBoxStyle.Critical, "DRADETO")
                End Try
            End If

            ' This block reuses g_cnControl and g_flgARControllerFound. Afterwards, the connection
            ' points at ARController_53.mdb and the flag reflects that file, not ARController.mdb.
            Try
                strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & "ARController_53.mdb"
                g_cnControl = New OleDb.OleDbConnection(strCnt)
                g_cnControl.Open()
                g_flgARControllerFound = True
                g_cnControl.Close()
                FileCopy(Application.StartupPath & "\" & "ARController_53.mdb", Application.StartupPath & "\" & "ARControllerBackup_53.mdb")
            Catch ex As Exception
                MsgBox(ex.Message & Space(6) & Space(6), MsgBoxStyle.Critical, "DRADETO")
                g_flgARControllerFound = False
            End Try

            If Not g_flgARControllerFound Then
                Try
                    FileCopy(Application.StartupPath & "\" & "ARControllerBackup_53.mdb", Application.StartupPath & "\" & "ARController_53.mdb")
                    strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & "ARController_53.mdb"
                    g_cnControl = New OleDb.OleDbConnection(strCnt)
                    g_cnControl.Open()
                    g_flgARControllerFound = True
                    g_cnControl.Close()
                Catch ex As Exception
                    MsgBox(ex.Message & Space(6) & Space(6), MsgBoxStyle.Critical, "DRADETO")
                End Try
            End If
        End If

        '????????????????????????????????
        'Check Template.MDB
        '????????????????????????????????
LabelCheckMDB:
        If flgDeBug Then
        Else
            Try
                ' Template databases are only test-opened and closed. A failure shows the full
                ' expected path but does not stop loading, and no backup is restored.
                strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & "ARAnalogTemplate.mdb"
                m_cnAnalogTemplate = New OleDb.OleDbConnection(strCnt)
                m_cnAnalogTemplate.Open()
                m_cnAnalogTemplate.Close()
            Catch ex As Exception
                stArr = New String(4) {}
                stArr(0) = LoadLangString("9002")
                stArr(1) = " "
                stArr(2) = Application.StartupPath
                stArr(3) = "\ARAnalogTemplate.mdb"
                stArr(4) = Space(6)
                MsgBox(stArr(0) & stArr(1) & stArr(2) & stArr(3) & stArr(4), MsgBoxStyle.Critical, "DRADETO")
            End Try

            Try
                strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & "ARControllerTemplate.mdb"
                m_cnControllerTemplate = New OleDb.OleDbConnection(strCnt)
                m_cnControllerTemplate.Open()
                m_cnControllerTemplate.Close()
            Catch ex As Exception
                stArr = New String(4) {}
                stArr(0) = LoadLangString("9002")
                stArr(1) = " "
                stArr(2) = Application.StartupPath
                stArr(3) = "\ARControllerTemplate.mdb"
                stArr(4) = Space(6)
                MsgBox(stArr(0) & stArr(1) & stArr(2) & stArr(3) & stArr(4), MsgBoxStyle.Critical, "DRADETO")
            End Try

            Try
                ' m_cnControllerTemplate is replaced here, so the connection it keeps is the one
                ' for ARControllerTemplate_53.mdb.
                strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & "ARControllerTemplate_53.mdb"
                m_cnControllerTemplate = New OleDb.OleDbConnection(strCnt)
                m_cnControllerTemplate.Open()
                m_cnControllerTemplate.Close()
            Catch ex As Exception
                stArr = New String(4) {}
                stArr(0) = LoadLangString("9002")
                stArr(1) = " "
                stArr(2) = Application.StartupPath
                stArr(3) = "\ARControllerTemplate_53.mdb"
                stArr(4) = Space(6)
                MsgBox(stArr(0) & stArr(1) & stArr(2) & stArr(3) & stArr(4), MsgBoxStyle.Critical, "DRADETO")
            End Try
        End If

LabelCheckSettingMDB:
        If flgDeBug Then
        Else
            ' Runs only after all three databases have been checked and, where needed, restored
            ' from backup.
            CheckDBSize("ARAnalog")
            CheckDBSize("ARController")
            CheckDBSize("ARController_53")
        End If

' Target of the GoTo jumps above; everything from here on runs whether or not the database checks
' were made.
LabelContinueLoad:
        iScreenWidth = Screen.PrimaryScreen.Bounds.Width
        iScreenHeight = Screen.PrimaryScreen.Bounds.Height

        Me.Height = 780
        Me.Width = 1000
ReCalSize:
        ' On a 1920 x 1080 screen, Left = (1920 - 1000) / 2 = 460 and Top = (1080 - 780) / 2 - 18
        ' = 132, so the window is centred and raised by 18 pixels. The division yields a Double,
        ' which is rounded when stored in the Integer property.
        Me.Left = (iScreenWidth - Me.Width) / 2
        Me.Top = (iScreenHeight - Me.Height) / 2 - 18

        Me.Text = "Utility"

        m_flgJustLoaded = True
        g_isInSearching = False
        m_flgExitSub = False
        g_flgEthernetEnabled = True
        g_strClientType = "TCP_RTU"
        RefreshTreeView()

        ToolbarSearch.Enabled = False
        ToolbarSearchStop.Enabled = False
        MenuItemSearch.Enabled = False
        MenuItemSearchStop.Enabled = False
        g_strTabFileName = ""

        g_iTBarVolumeValue = -2000
        g_iMaxRowConunt = 80
        Status4.Image = Image16.Images(1)
        Status4.Text = ""
        g_flgCmdPressing = False
        g_iSignalFrom = 5

        m_iCounter = 0

        ' g_flgYcTest is set False, so Settings.mdb is opened only if this line changes. Unlike
        ' the checks above, that connection is left open, and FormClosing closes it under the same
        ' flag.
        g_flgYcTest = False
        If g_flgYcTest Then
            Try
                strCnt = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\" & "Settings.mdb"
                g_cnSettings = New OleDb.OleDbConnection(strCnt)
                g_cnSettings.Open()
                g_flgSettingsMDB = True
            Catch ex As Exception
                g_flgSettingsMDB = False
                stArr = New String(4) {}
                stArr(0) = LoadLangString("9002")
                stArr(1) = " "
                stArr(2) = Application.StartupPath
                stArr(3) = "\Settings.mdb"
                stArr(4) = Space(6)
                MsgBox(stArr(0) & stArr(1) & stArr(2) & stArr(3) & stArr(4), MsgBoxStyle.Critical, "DRADETO")
            End Try
        End If

        ' Only the horizontal DPI is read, and the temporary Graphics object is disposed at once.
        g = Me.CreateGraphics()
        iDpiX = g.DpiX
        g.Dispose()

        ' Each size is a constant divided by the DPI, which keeps the pixel height fixed. At 96
        ' DPI, 576 / 96 = 6 points and 864 / 96 = 9 points. At 120 DPI the same font becomes 576 /
        ' 120 = 4.8 points, still 8 pixels tall.
        fontSize_A6 = 576 / iDpiX
        fontSize_A625 = 600 / iDpiX
        fontSize_A675 = 648 / iDpiX
        fontSize_A75 = 720 / iDpiX
        fontSize_A8 = 768 / iDpiX
        fontSize_A825 = 792 / iDpiX
        fontSize_A9 = 864 / iDpiX

        ' The number in each field name is its point size at 96 DPI; the Courier New and Times New
        ' Roman fonts reuse the Arial sizes.
        g_fFontA6 = New Font("Arial", fontSize_A6)
        g_fFontA625 = New Font("Arial", fontSize_A625)
        g_fFontA675 = New Font("Arial", fontSize_A675)
        g_fFontA75 = New Font("Arial", fontSize_A75)
        g_fFontA8 = New Font("Arial", fontSize_A8)
        g_fFontA825 = New Font("Arial", fontSize_A825)
        g_fFontA9 = New Font("Arial", fontSize_A9)
        g_fFontC6 = New Font("Courier New", fontSize_A6)
        g_fFontC75 = New Font("Courier New", fontSize_A75)
        g_fFontC8 = New Font("Courier New", fontSize_A8)
        g_fFontC9 = New Font("Courier New", fontSize_A9)
        g_fFontT675 = New Font("Times New Roman", fontSize_A675)
        g_fFontT9 = New Font("Times New Roman", fontSize_A9)

        frmForceAMData.f_iBits = 16
        StatusStrip1.SetBounds(0, 568, 786, 24) 'SetBounds(x, y, width, height)

        '?????????????????????????????????????????
        '        Write Environment Info To Log
        '?????????????????????????????????????????
LabelOpenSysFiles:
        ' Collects the OS name, the service pack and the CPU name (read from the registry) into
        ' one text block for the log header.
        strEnv = My.Computer.Info.OSFullName & vbCrLf
        strEnv = strEnv & Environment.OSVersion.ServicePack.ToString & vbCrLf
        strEnv = strEnv & Trim(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\HARDWARE\DESCRIPTION\System\CentralProcessor\0", _
            "ProcessorNameString", Nothing))) & vbCrLf

        ' Ticks count 100 ns units, so dividing by 10000 gives milliseconds. The logged difference
        ' is how long a 100 ms Sleep actually took by the system clock.
        lTimeMS = Int(Now().Ticks / 10000)
        System.Threading.Thread.Sleep(100)
        lTimeMS_end = Int(Now().Ticks / 10000)
        strEnv = strEnv & CStr(lTimeMS_end - lTimeMS) & vbCrLf
        strEnv = strEnv & "---------------------------------------------------------------------" & vbCrLf

        ' The log is overwritten (append False) in both paths. When FileLen succeeds, the length
        ' test holds for any value. When FileLen throws, for instance because the file does not
        ' exist, the Catch writes the same text.
        Try
            strErrLogPath = Application.StartupPath & "\" & "ErrMsg.log"
            ErrMsgLen = FileLen(strErrLogPath)
            If ErrMsgLen = 0 OrElse ErrMsgLen > 0 Then
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\" & "ErrMsg.log", strEnv, False, System.Text.Encoding.Default)
            End If
        Catch ex As Exception
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\" & "ErrMsg.log", strEnv, False, System.Text.Encoding.Default)
        End Try

LabelLoadStringRes:
        If flgDeBug Then MenuItemContents_CHT.Visible = False

        If flgDeBug Then
            MenuItemContents_CHT.Visible = False
        End If

        MenuItemFile.Text = LoadLangString("0010")
        MenuItemSave.Text = LoadLangString("0011")
        MenuItemExit.Text = LoadLangString("0012")

        MenuItemTools.Text = LoadLangString("0020")
        MenuItemSearch.Text = LoadLangString("0021")
        MenuItemSearchStop.Text = LoadLangString("0022")
        If flgDeBug Then
            MenuItemRefresh.Text = LoadLangString("0025")
        Else
            MenuItemRefresh.Text = LoadLangString("0024")
        End If

        MenuItemLanguage.Text = LoadLangString("0001")
        MenuItemEng.Text = LoadLangString("0002")
        MenuItemCHS.Text = LoadLangString("0003")
        MenuItemCHT.Text = LoadLangString("0004")

        MenuItemHelp.Text = LoadLangString("0030")
        MenuItemContents.Text = LoadLangString("0031")
        MenuItemContents_CHT.Text = LoadLangString("0032")
        MenuItemAbout.Text = LoadLangString("0033")

        '*********************************
        'ToolBar Help String
        '*********************************
        strCnt = LoadLangString("0011")
        ' Turns a menu caption into tooltip text: a leading & is removed and everything from the
        ' first ( onward is cut. For example, "&Save(&S)" becomes "Save(&S)", InStr finds ( at 5,
        ' and Mid(..., 1, 4) leaves "Save". strMsg holds the InStr position as text, hence the
        ' CDbl. InStr returns 0 when there is no (, so the caption is kept whole.
        If Mid(strCnt, 1, 1) = "&" Then strCnt = Mid(strCnt, 2)
        strMsg = InStr(strCnt, "(", CompareMethod.Binary)
        If CDbl(strMsg) > 0 Then
            strCnt = Mid(strCnt, 1, CDbl(strMsg) - 1)
        End If
        ToolbarSave.ToolTipText = strCnt

        ToolbarSearch.ToolTipText = LoadLangString("0021")
        ToolbarSearchStop.ToolTipText = LoadLangString("0022")
        If flgDeBug Then
            ToolbarRefresh.ToolTipText = LoadLangString("0025")
        Else
            ToolbarRefresh.ToolTipText = LoadLangString("0023")
        End If

        ' Same stripping as for the Save tooltip, applied to the contents caption.
        strCnt = LoadLangString("0031")
        If Mid(strCnt, 1, 1) = "&" Then strCnt = Mid(strCnt, 2)
        strMsg = InStr(strCnt, "(", CompareMethod.Binary)
        If CDbl(strMsg) > 0 Then
            strCnt = Mid(strCnt, 1, CDbl(strMsg) - 1)
        End If
        ToolbarContents.ToolTipText = strCnt

        ' Same stripping again, applied to the about caption.
        strCnt = LoadLangString("0033")
        If Mid(strCnt, 1, 1) = "&" Then strCnt = Mid(strCnt, 2)
        strMsg = InStr(strCnt, "(", CompareMethod.Binary)
        If CDbl(strMsg) > 0 Then
            strCnt = Mid(strCnt, 1, CDbl(strMsg) - 1)
        End If
        ToolbarAbout.ToolTipText = strCnt

        'Set Decimal Separator
        iDefaultLCID = GetSystemDefaultLCID()
        ' The decimal separator is read only after SetLocaleInfo returns. If either step throws,
        ' the full exception text is shown and g_sDecimalSeparator keeps its earlier value.
        Try
            SetLocaleInfo(iDefaultLCID, LOCALE_SYSTEM_DEFAULT, "English (United States)")
            g_sDecimalSeparator = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

LabelAboutDradeto:
        'For HELP Setting to Invisible
        If flgDeBug Then
            ToolbarContents.Visible = False
            MenuItemContents.Visible = False
            MenuItemContents_CHT.Visible = False
            ToolStripMenuItem2.Visible = False
            MenuItemHelp.Text = LoadLangString("0033")
        ElseIf flgDeBug Then
            ToolbarContents.Visible = False
            MenuItemContents.Visible = False
            MenuItemContents_CHT.Visible = False
            ToolStripMenuItem2.Visible = False
            MenuItemAbout.Visible = False
            MenuItemHelp.Text = LoadLangString("0033")
        ElseIf flgDeBug Then
            ToolbarContents.Visible = False
            MenuItemContents.Visible = False
            MenuItemContents_CHT.Visible = False
            ToolStripMenuItem2.Visible = False
            MenuItemHelp.Text = LoadLangString("0033")
        End If
LabelOpenfrmTree:
        ' Both child forms are shown before they are sized, because their placement depends on
        ' this form's client size and bar heights. The tree is made an MDI child before it is shown,
        ' as gs_CloseActiveForm does: set only in its Load, Mono gives it the cascade position.
        frmTree.MdiParent = Me
        Call frmTree.Show()
        Call frmInfo.Show()

        frmTree.Location = New Point(0, 0)
        ' The height fills the client area below the menu strip and tool strip and above the
        ' status strip, less 4 pixels.
        frmTree.Height = Me.ClientSize.Height - MenuStrip1.Height - ToolStrip1.Height - StatusStrip1.Height - 4
LabelSetFrmTreeWidth:
        If flgDeBug Then
            g_iFrmTreeWidth = 230
            MenuItemHelp.Visible = False
            ToolbarContents.Visible = False
        Else
            g_iFrmTreeWidth = 200
        End If

        ' The tree view is inset within its form: with the 200-pixel width it is 193 wide, and it
        ' is 8 pixels shorter than the form.
        frmTree.Width = g_iFrmTreeWidth
        frmTree.TreeView1.Height = frmTree.Height - 8
        frmTree.TreeView1.Width = frmTree.Width - 7
        gs_CloseActiveForm(frmInfo)

CloseFrmTree:
        ' m_flgLoaded is set only after both child forms have been shown and laid out.
        m_flgLoaded = True

        frmTree.TreeView1.ExpandAll()
        frmTree.TreeView1.Focus()

        Exit Sub
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No cancels the close and leaves all state untouched; any other answer proceeds
        ' with shutdown.
        If MsgBox(LoadLangString("0900") & Space(6), vbYesNo + vbQuestion, "DRADETO") = vbNo Then
            e.Cancel = True
        Else
            ' All cleanup sits in one Try with an empty Catch. The first Close that throws, for
            ' example on a connection that was never created, skips every later step. The form
            ' still closes because e.Cancel stays False.
            Try
                g_flgPollingAll = False
                g_flgEnd = True
                g_isInSearching = False
                TimerDisplay.Enabled = False

                g_cnMonitorALL.Close()
                g_cnAnalog.Close()
                g_cnControl.Close()
                If g_flgYcTest Then
                    g_cnSettings.Close()
                End If
                m_cnMonitorTemplate.Close()
                m_cnAnalogTemplate.Close()
                m_cnControllerTemplate.Close()

                ' The TCP client is closed only if it is still connected, but it is released to
                ' Nothing in either case.
                If Not g_TcpClient Is Nothing Then
                    If g_TcpClient.Connected Then
                        g_TcpClient.Close()
                    End If
                    g_TcpClient = Nothing
                End If

                ' Both UDP clients are closed under the same g_isUdpOpen flag.
                If g_isUdpOpen Then g_UdpSendClient.Close()
                If g_isUdpOpen Then g_UdpReceClient.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub
End Class
