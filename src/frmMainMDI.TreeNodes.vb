' Identifies a module that answered on a serial or network link and records it. AddNodes reads the
' model, an optional one- or two-character suffix and a firmware version from fixed positions in
' the hex identification response, and may read more registers from the same station. It then
' appends a new entry to the module list of the port at iIndex and adds a matching node under the
' currently selected tree node. IsModuleTypeFounded checks the base model and leaves channel
' counts in m_iDI, m_iDO, m_iAI and m_iAO, which AddNodes copies right after calling it. The
' station, protocol, baud rate, settings and connection globals must describe the link that
' produced the response before AddNodes runs, since the extra reads and the stored record both use
' them.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports AxOWC11
Imports Microsoft.Office.Interop.Owc11
Imports VB = Microsoft.VisualBasic


Partial Public Class frmMainMDI
    Inherits System.Windows.Forms.Form

#Region "Add Modbus Starting Register Address"

    'Adding modbus address to COM
    Private Sub AddNodes(ByVal sRet As String, ByVal iIndex As Integer)

        Dim sTemp As String
        Dim lSelectedIndex As Long
        Dim sDeviceType As String
        Dim sDCh As String
        Dim sModuleType As String
        Dim sTempModuleType As String
        Dim iDCh As Integer
        Dim sU2Slave As String
        Dim iCtrlType As Integer
        Dim sDO As String
        Dim sDI As String
        Dim sAI As String
        Dim sAO As String
        Dim sCSEnable As String
        Dim sCSFlag As String

        Dim sVer As String
        Dim sMainVer As String
        Dim sSubVer As String

        Dim iStartIndex As Integer
        Dim l0 As Integer
        Dim l1 As Integer
        Dim sPWMid As String
        Dim sTempPWD As String

        Dim sTemp1 As String
        Dim sTemp2 As String


        ' iIndex must be a valid index into g_arrCOMModule, since every later write goes to that
        ' port entry.
        g_iModuleIndex = iIndex

        ' The first four characters are the base model, e.g. "1060" from a response starting
        ' "10604E00". Characters 1 to 12 are read by position; Mid returns shorter or empty text
        ' when the response is shorter.
        sModuleType = Mid(sRet, 1, 4)

        ' For every model but 3289 and 3290, characters 5 to 8 are two hex bytes that later become
        ' a suffix on the model name. For those two models l0 and l1 stay zero, so no suffix is
        ' added.
        Dim bMask As Boolean = Not (sModuleType = "3289" OrElse sModuleType = "3290")
        If bMask Then
            'Mask the ModuleType from responded string
            sMainVer = Mid(sRet, 5, 2)
            sSubVer = Mid(sRet, 7, 2)

            ' Val with the "&H" prefix parses each pair as hex, so "4E" gives 78 and "00" gives 0.
            l0 = CInt(Val("&H" & sMainVer))
            l1 = CInt(Val("&H" & sSubVer))


        End If

        ' Chooses the station label shown in brackets in the tree. Models matched here, by
        ' four-character code or by a two-character prefix such as "12" or "17" (so "1212" or
        ' "1719" also match), use "*" when g_iCtrlType is 0. All others use "*" when the station
        ' number is 0, and otherwise show the station number.
        If Mid(sRet, 1, 4) = "1012" OrElse Mid(sRet, 1, 4) = "1013" OrElse
            Mid(sRet, 1, 4) = "1019" OrElse Mid(sRet, 1, 4) = "1020" OrElse
            Mid(sRet, 1, 2) = "51" OrElse Mid(sRet, 1, 2) = "52" OrElse Mid(sRet, 1, 2) = "53" OrElse
            Mid(sRet, 1, 2) = "12" OrElse Mid(sRet, 1, 2) = "17" OrElse Mid(sRet, 1, 2) = "18" OrElse
            Mid(sRet, 1, 2) = "19" Then

            If g_iCtrlType = 0 Then
                sU2Slave = "*"
            Else
                sU2Slave = g_iStation

            End If

        Else
            If g_iStation = 0 Then
                sU2Slave = "*"
            Else
                sU2Slave = g_iStation

            End If
        End If

        ' Characters 9 to 12 are the firmware version, stored below as "main.sub", e.g. "0102"
        ' gives "01.02". These reuse sMainVer and sSubVer, but the suffix bytes were already
        ' parsed into l0 and l1.
        sMainVer = Mid(sRet, 9, 2)
        sSubVer = Mid(sRet, 11, 2)

        ' 3450, 3289 and 3290 get no CS fields, so both stay empty.
        If Mid(sRet, 1, 4) = "3450" OrElse
            Mid(sRet, 1, 4) = "3289" OrElse Mid(sRet, 1, 4) = "3290" Then

            sCSEnable = ""
            sCSFlag = ""
        Else

            ' For these models the two CS words come from a separate read of two holding registers
            ' starting at 0xD6 on the same station, and that reply replaces sRet. Other models
            ' take both fields from the first eight characters of the identification response
            ' itself.
            If Mid(sRet, 1, 4) = "1010" OrElse Mid(sRet, 1, 4) = "1051" OrElse
                Mid(sRet, 1, 4) = "1055" OrElse Mid(sRet, 1, 4) = "1057" OrElse
                Mid(sRet, 1, 4) = "1058" OrElse Mid(sRet, 1, 4) = "1060" OrElse
                Mid(sRet, 1, 4) = "1068" OrElse Mid(sRet, 1, 4) = "1069" Then

                If g_sProtocol = "RTU" Then
                    sRet = Modbus03H_RTU(g_iStation, &HD6, 2, False) '修改寄存器地址为0xD6 2018.02.24
                ElseIf g_sProtocol = "ASCII" Then
                    sRet = Modbus03H_ASCII(g_iStation, &HD6, 2, False) '修改寄存器地址为0xD6 2018.02.24
                End If
                ' A failed read or a reply under eight characters counts as all zeros, giving
                ' "Disabled" and an empty flag. If the protocol is neither RTU nor ASCII, no read
                ' happens and sRet is left as it was.
                If g_strErrMessage <> "OK" OrElse Len(sRet) < 8 Then sRet = "00000000"

            End If


            ' The first register (four hex characters) is the enable word and the second is the
            ' flag word.
            sCSEnable = Mid(sRet, 1, 4)
            sCSFlag = Mid(sRet, 5, 4)

            If sCSEnable = "0000" Then
                sCSEnable = "Disabled"
            Else
                sCSEnable = "Enabled"
            End If

            If sCSFlag = "0000" Then
                sCSFlag = ""
            Else
                ' A nonzero flag is stored as the local date and time of the scan, converted to
                ' text by the assignment, not as a value read from the module.
                sCSFlag = Date.Now
            End If

        End If

        ' The counter is incremented before the ReDim, so after it the counter equals the array's
        ' upper bound and names the entry just added. ReDim Preserve keeps the earlier entries of
        ' this port.
        g_arrCOMModule(iIndex).iarrModuleInfoIndex += 1
        ReDim Preserve g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex)


        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iStation = g_iStation
        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sProtocol = g_sProtocol
        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iBaudRate = g_iBaudRate
        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sSettings = g_sSettings
        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sVer = sMainVer & "." & sSubVer
        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sCSEnable = sCSEnable
        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sCSFlag = sCSFlag
        ' Password and verification state start cleared; only a 1060N whose password registers are
        ' not all zero sets them below.
        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sPassword = ""
        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isPwdSet = False
        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sVerified = ""
        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isVerified = False
        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sTabFName = frmAudioSettings.f_sNewFName
        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isFileStar = False

        ' For TCP or UDP connections, found by substring in g_strConnectType, the entry also keeps
        ' the server IP and the transmit and receive port text from frmEthernet. Serial entries do
        ' not write these fields.
        If InStr(g_strConnectType, "TCP") > 0 OrElse InStr(g_strConnectType, "UDP") > 0 Then
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sServerIP = g_sServerIP
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sPortTx = frmEthernet.txtPortTx.Text
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sPortRx = frmEthernet.txtPortRx.Text
        End If

        ' Turns the two bytes parsed earlier into the suffix: a zero byte adds nothing and any
        ' other byte becomes its character. For "4E00", l0 = 78 gives "N" and l1 = 0 gives "", so
        ' "1060" becomes "1060N".
        If l0 = 0 Then
            sMainVer = ""
        Else
            sMainVer = Chr(l0)
        End If

        If l1 = 0 Then
            sSubVer = ""
        Else
            sSubVer = Chr(l1)
        End If

        sPWMid = CStr(sMainVer & sSubVer)

        sModuleType = sModuleType & sPWMid
        ' The stored model is the bare model plus suffix, without the station label, and the
        ' branches below compare against it.
        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sModuleType = sModuleType

        sTempModuleType = sModuleType

        ' These exact names get zero channels and skip the lookup. A 3450 with a nonzero suffix
        ' falls through to IsModuleTypeFounded, which still gives its base model zero channels.
        If sTempModuleType = "2401U" Then
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDICh = 0
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDOCh = 0
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAICh = 0
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAOCh = 0

        ElseIf sTempModuleType = "3030" Or sTempModuleType = "3450" Then   'Extract G-PSMS module
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDICh = 0
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDOCh = 0
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAICh = 0
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAOCh = 0

        ElseIf sTempModuleType = "4848" Then   'Extract UART2X module
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDICh = 0
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDOCh = 0
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAICh = 0
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAOCh = 0

        ElseIf IsModuleTypeFounded(sTempModuleType) Then
            If InStr(sTempModuleType, "1188") > 0 OrElse InStr(sTempModuleType, "1189") > 0 OrElse
                InStr(sTempModuleType, "2188") > 0 OrElse InStr(sTempModuleType, "2189") > 0 OrElse
                InStr(sTempModuleType, "5188") > 0 OrElse InStr(sTempModuleType, "5189") > 0 OrElse
                InStr(sTempModuleType, "5190") > 0 OrElse InStr(sTempModuleType, "5191") > 0 OrElse
                InStr(sTempModuleType, "5288") > 0 OrElse InStr(sTempModuleType, "5289") > 0 OrElse
                InStr(sTempModuleType, "5290") > 0 OrElse InStr(sTempModuleType, "5388") > 0 OrElse
                InStr(sTempModuleType, "5389") > 0 OrElse InStr(sTempModuleType, "5390") > 0 OrElse
                InStr(sTempModuleType, "6188") > 0 OrElse InStr(sTempModuleType, "6189") > 0 Then

                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False

            ElseIf InStr(sTempModuleType, "1010") > 0 OrElse
                InStr(sTempModuleType, "1011") > 0 Then
                'CBxxxx  
                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False


            ElseIf InStr(sTempModuleType, "1012") > 0 OrElse InStr(sTempModuleType, "1013") > 0 OrElse
                InStr(sTempModuleType, "1026") > 0 OrElse InStr(sTempModuleType, "1036") > 0 OrElse
                InStr(sTempModuleType, "1038") > 0 OrElse InStr(sTempModuleType, "1019") > 0 OrElse
                InStr(sTempModuleType, "1020") > 0 Then
                'CTX03-IA04-I2O2  
                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False


            ElseIf sTempModuleType = "1060N" Then
                ' Only the exact name 1060N reads a stored password: four holding registers from
                ' 0xF0, returned as sixteen hex characters.
                Dim sResult As String = ""
                Dim sTemp01 As String
                Dim sPWD As String = ""

                If g_sProtocol = "RTU" Then
                    sResult = Modbus03H_RTU(g_iStation, &HF0, 4, False)
                ElseIf g_sProtocol = "ASCII" Then
                    sResult = Modbus03H_ASCII(g_iStation, &HF0, 4, False)
                End If

                If g_strErrMessage = "OK" AndAlso sResult <> "" Then
                    ' Sixteen zeros means no password is set, so sPassword stays empty and
                    ' isPwdSet stays False.
                    If sResult = "0000000000000000" Then
                    Else
                        Dim iPwd As Integer
                        For iPwd = 0 To 3
                            ' Each register holds two characters, low byte (characters 3 and 4)
                            ' first, then high byte (characters 1 and 2), and "00" bytes are
                            ' dropped. For example, register text "4241" adds "A" then "B".
                            sTemp01 = Mid(sResult, (iPwd * 4) + 1, 4)

                            sTemp1 = Mid(sTemp01, 3, 2)
                            sTemp2 = Mid(sTemp01, 1, 2)

                            If sTemp1 = "00" Then
                                sTemp1 = ""
                            Else
                                sTemp1 = Chr(CInt(Val("&H" & sTemp1)))
                            End If
                            If sTemp2 = "00" Then
                                sTemp2 = ""
                            Else
                                sTemp2 = Chr(CInt(Val("&H" & sTemp2)))
                            End If

                            sPWD = sPWD & sTemp1 & sTemp2
                        Next

                        ' The result has at most eight characters, and fewer when some bytes are
                        ' zero.
                        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sPassword = sPWD

                        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isPwdSet = True
                    End If

                End If

            ElseIf InStr(sTempModuleType, "1212") > 0 OrElse InStr(sTempModuleType, "1213") > 0 OrElse
                InStr(sTempModuleType, "1219") > 0 Then
                'DO12              
                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False

            ElseIf InStr(sTempModuleType, "1251") > 0 OrElse InStr(sTempModuleType, "1255") > 0 Then
                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False

            ElseIf InStr(sTempModuleType, "1260") > 0 OrElse InStr(sTempModuleType, "1269") > 0 Then
                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False

            ElseIf InStr(sTempModuleType, "1712") > 0 OrElse InStr(sTempModuleType, "1719") > 0 Then
                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False

            ElseIf InStr(sTempModuleType, "1751") > 0 OrElse InStr(sTempModuleType, "1755") > 0 Then
                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False

            ElseIf InStr(sTempModuleType, "1760") > 0 OrElse InStr(sTempModuleType, "1769") > 0 Then
                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False

            ElseIf InStr(sTempModuleType, "1812") > 0 OrElse InStr(sTempModuleType, "1819") > 0 Then
                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False

            ElseIf InStr(sTempModuleType, "1851") > 0 OrElse InStr(sTempModuleType, "1855") > 0 Then
                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False

            ElseIf InStr(sTempModuleType, "1860") > 0 OrElse InStr(sTempModuleType, "1869") > 0 Then
                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False

            ElseIf InStr(sTempModuleType, "1951") > 0 OrElse InStr(sTempModuleType, "1955") > 0 Then
                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False

            ElseIf InStr(sTempModuleType, "1960") > 0 Then
                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False

            ElseIf InStr(sTempModuleType, "3289") > 0 OrElse InStr(sTempModuleType, "3290") > 0 Then
                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False

            Else
                g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).isARModule = False

            End If
            'added on April 18
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDICh = m_iDI
            ' The counts come from the IsModuleTypeFounded call above. For example, 1060N gets DI
            ' 8 and DO 4 because its base model 1060 is used.
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iDOCh = m_iDO
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAICh = m_iAI
            g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).iAOCh = m_iAO


        End If

        sTempModuleType = sModuleType

        ' The full name shown in the tree is the station label in brackets followed by the model
        ' and suffix, e.g. "(3)1060N" or "(*)1060N".
        sModuleType = "(" & sU2Slave & ")" & sModuleType

        g_arrCOMModule(iIndex).arrModuleInfo(g_arrCOMModule(iIndex).iarrModuleInfoIndex).sModuleFullName = sModuleType

        ' Adds the node under g_SelectedNode, keyed "COM" plus the port number, with an image and
        ' selected-image pair chosen by protocol, model and station. 4848 gets 11/12 under RTU and
        ' 13/14 under ASCII, and other ASCII modules get 5/6. A protocol other than RTU or ASCII
        ' adds no node, and several modules on one port share the same key.
        If g_sProtocol = "RTU" Then
            If VB.Right(sModuleType, 4) = "4848" Then
                g_SelectedNode.Nodes.Add("COM" & g_iCOMPort, sModuleType, 11, 12)
            ElseIf g_iStation = 0 Then
                If sTempModuleType = "2401U" Then
                    g_SelectedNode.Nodes.Add("COM" & g_iCOMPort, sModuleType, 15, 16)
                ElseIf g_iCtrlType = 0 Then
                    g_SelectedNode.Nodes.Add("COM" & g_iCOMPort, sModuleType, 7, 8)
                Else
                    g_SelectedNode.Nodes.Add("COM" & g_iCOMPort, sModuleType, 3, 4)
                End If
            Else
                ' With a nonzero station, the 7/8 pair is used only on an Ethernet connection with
                ' g_iCtrlType 0; every other case gets 3/4.
                If g_isEthernetConnected Then
                    If g_iCtrlType = 0 Then
                        g_SelectedNode.Nodes.Add("COM" & g_iCOMPort, sModuleType, 7, 8)
                    Else
                        g_SelectedNode.Nodes.Add("COM" & g_iCOMPort, sModuleType, 3, 4)
                    End If
                Else
                    g_SelectedNode.Nodes.Add("COM" & g_iCOMPort, sModuleType, 3, 4)
                End If

            End If
        ElseIf g_sProtocol = "ASCII" Then
            If VB.Right(sModuleType, 4) = "4848" Then
                g_SelectedNode.Nodes.Add("COM" & g_iCOMPort, sModuleType, 13, 14)
            Else
                g_SelectedNode.Nodes.Add("COM" & g_iCOMPort, sModuleType, 5, 6)
            End If
        End If


        ' Redraws the tree so the new node shows at once.
        frmTree.TreeView1.Refresh()

        ' When g_flgYcTest is set, Search_Serial runs right after each module is added.
        If g_flgYcTest Then Call Search_Serial()

    End Sub

#End Region

#Region "SubScript"

    ''' <summary>
    ''' True when the model (its first four characters, so suffixed names such as 1055S, 1060N or
    ''' 3016U count as their base model) is one this program supports. Sets m_iDI, m_iDO, m_iAI and
    ''' m_iAO to the model's channel counts, which AddNodes stores and Save uses; they match the
    ''' channel controls of each model's screen. Controllers, 2401, 3030, 3450 and 4848 get zero.
    ''' </summary>
    Private Function IsModuleTypeFounded(ByVal sModulePass As String) As Boolean
        ' Clearing the counts first means no call keeps values left from the previous model.
        m_iDI = 0 : m_iDO = 0 : m_iAI = 0 : m_iAO = 0
        ' Only the first four characters are compared, so the suffix is ignored, and a name
        ' shorter than four characters matches nothing and returns False.
        Select Case Mid(sModulePass, 1, 4)
            ' These models are supported but reach Return True with all four counts still zero.
            Case "1188", "1189", "2188", "2189", "5188", "5189", "5190", "5191", "5288", "5289", "5290", _
                "5388", "5389", "5390", "6188", "6189", "2401", "3030", "3450", "4848", "3289", "3290"
            Case "1010" : m_iDI = 8 : m_iDO = 4 : m_iAI = 8 : m_iAO = 2
            Case "1012", "1013", "1212", "1213" : m_iDI = 2 : m_iDO = 2 : m_iAI = 4 : m_iAO = 2
            ' Kinds not set in a Case stay zero from the reset, e.g. 1019 gives DI 4, DO 0, AI 8
            ' and AO 0.
            Case "1019", "1020", "1219", "1719", "1819" : m_iDI = 4 : m_iAI = 8
            Case "1026", "1036" : m_iDO = 3 : m_iAO = 6
            Case "1038" : m_iDO = 4 : m_iAO = 8
            Case "1051", "1251", "1751", "1851", "1951" : m_iDI = 16
            Case "1055", "3016" : m_iDI = 8 : m_iDO = 8
            Case "1057", "1058" : m_iDI = 8 : m_iDO = 12
            Case "1060", "1255", "1755", "1760", "1855", "1860", "1955", "1960" : m_iDI = 8 : m_iDO = 4
            Case "1068", "1069", "1080", "1269", "1769", "1869" : m_iDO = 8
            Case "1260" : m_iDI = 7 : m_iDO = 4
            Case "1712", "1812" : m_iDI = 2 : m_iAI = 4 : m_iAO = 2
            Case "3084" : m_iDI = 4 : m_iDO = 2
            ' Unknown models return False with all counts zero, and AddNodes then writes no
            ' channel or isARModule values.
            Case Else
                Return False
        End Select
        Return True
    End Function

#End Region


End Class
