' Builds a fixed list of model keys, pairs each with a 24-character connection string, and adds
' one node per pair to the main tree through AddNodes, numbering the stations from 1. A single
' loop grows two parallel arrays one slot per pass: an If chain picks the key for the current
' index, and a Select Case picks the connection string for that key. The first index with no key
' stops the loop. Shared form state is then set: station counter, status text, serial protocol,
' baud rate, settings, control type and port. Every AddNodes call runs after this state is set,
' and the tree is expanded once all nodes exist.
Partial Public Class frmMainMDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no list from the caller; iPassIndex is handed unchanged to every AddNodes call. The
    ''' result is the side effect on the tree and on the shared globals.
    ''' </summary>
    Private Sub SearchVirtualModules(ByVal iPassIndex As Integer)
        Dim l_strValue As String
        Dim l_iCount As Integer
        Dim l_strRTU As String
        Dim l_strSlave As String
        Dim l_strArrayList() As String
        Dim l_strVirtualConnection() As String
        Dim l_iBase As Integer
        Dim l_iIndex As Integer
        Dim l_strSearchString As String

        l_strValue = "" : l_strRTU = ""
        l_strSearchString = ""

        ' Both arrays start with one slot, and l_iBase starts at -1, so the first pass raises it
        ' to 0 and fills index 0.
        ReDim l_strArrayList(0)
        ReDim l_strVirtualConnection(0)
        l_iBase = -1

        ' Stops only through Exit Do in Case Else. The If chain has no branch for index 63, so
        ' that pass leaves the key unset and ends the loop.
        Do While True
            l_iBase = l_iBase + 1
            ' ReDim Preserve keeps earlier entries while adding the slot for this pass. The two
            ' arrays grow together, so one index always refers to the same key in both.
            ReDim Preserve l_strArrayList(l_iBase)
            ReDim Preserve l_strVirtualConnection(l_iBase)

            ' The order of this chain sets station numbers, because the later loop numbers entries
            ' by position. For example, "1188" at index 47 becomes station 48 even though it sorts
            ' below "3016". To add a key, append the next index here and a matching Case below.
            If l_iBase = 0 Then
                l_strArrayList(l_iBase) = "1010"
            ElseIf l_iBase = 1 Then
                l_strArrayList(l_iBase) = "1012"
            ElseIf l_iBase = 2 Then
                l_strArrayList(l_iBase) = "1013"
            ElseIf l_iBase = 3 Then
                l_strArrayList(l_iBase) = "1019"
            ElseIf l_iBase = 4 Then
                l_strArrayList(l_iBase) = "1020"
            ElseIf l_iBase = 5 Then
                l_strArrayList(l_iBase) = "1026"
            ElseIf l_iBase = 6 Then
                l_strArrayList(l_iBase) = "1038"
            ElseIf l_iBase = 7 Then
                l_strArrayList(l_iBase) = "1051"
            ElseIf l_iBase = 8 Then
                l_strArrayList(l_iBase) = "1055"
            ElseIf l_iBase = 9 Then
                l_strArrayList(l_iBase) = "1055S"
            ElseIf l_iBase = 10 Then
                l_strArrayList(l_iBase) = "1057"
            ElseIf l_iBase = 11 Then
                l_strArrayList(l_iBase) = "1058"
            ElseIf l_iBase = 12 Then
                l_strArrayList(l_iBase) = "1060"
            ElseIf l_iBase = 13 Then
                l_strArrayList(l_iBase) = "1060N"
            ElseIf l_iBase = 14 Then
                l_strArrayList(l_iBase) = "1068"
            ElseIf l_iBase = 15 Then
                l_strArrayList(l_iBase) = "1069"
            ElseIf l_iBase = 16 Then
                l_strArrayList(l_iBase) = "1212"
            ElseIf l_iBase = 17 Then
                l_strArrayList(l_iBase) = "1213"
            ElseIf l_iBase = 18 Then
                l_strArrayList(l_iBase) = "1219"
            ElseIf l_iBase = 19 Then
                l_strArrayList(l_iBase) = "1251"
            ElseIf l_iBase = 20 Then
                l_strArrayList(l_iBase) = "1255"
            ElseIf l_iBase = 21 Then
                l_strArrayList(l_iBase) = "1255S"
            ElseIf l_iBase = 22 Then
                l_strArrayList(l_iBase) = "1260"
            ElseIf l_iBase = 23 Then
                l_strArrayList(l_iBase) = "1269"
            ElseIf l_iBase = 24 Then
                l_strArrayList(l_iBase) = "1712"
            ElseIf l_iBase = 25 Then
                l_strArrayList(l_iBase) = "1719"
            ElseIf l_iBase = 26 Then
                l_strArrayList(l_iBase) = "1751"
            ElseIf l_iBase = 27 Then
                l_strArrayList(l_iBase) = "1755"
            ElseIf l_iBase = 28 Then
                l_strArrayList(l_iBase) = "1760"
            ElseIf l_iBase = 29 Then
                l_strArrayList(l_iBase) = "1769"
            ElseIf l_iBase = 30 Then
                l_strArrayList(l_iBase) = "1812"
            ElseIf l_iBase = 31 Then
                l_strArrayList(l_iBase) = "1819"
            ElseIf l_iBase = 32 Then
                l_strArrayList(l_iBase) = "1851"
            ElseIf l_iBase = 33 Then
                l_strArrayList(l_iBase) = "1855"
            ElseIf l_iBase = 34 Then
                l_strArrayList(l_iBase) = "1860"
            ElseIf l_iBase = 35 Then
                l_strArrayList(l_iBase) = "1869"
            ElseIf l_iBase = 36 Then
                l_strArrayList(l_iBase) = "1951"
            ElseIf l_iBase = 37 Then
                l_strArrayList(l_iBase) = "1955"
            ElseIf l_iBase = 38 Then
                l_strArrayList(l_iBase) = "1960"
            ElseIf l_iBase = 39 Then
                l_strArrayList(l_iBase) = "3016"
            ElseIf l_iBase = 40 Then
                l_strArrayList(l_iBase) = "3016U"
            ElseIf l_iBase = 41 Then
                l_strArrayList(l_iBase) = "3030"
            ElseIf l_iBase = 42 Then
                l_strArrayList(l_iBase) = "3084"
            ElseIf l_iBase = 43 Then
                l_strArrayList(l_iBase) = "3289"
            ElseIf l_iBase = 44 Then
                l_strArrayList(l_iBase) = "3290"
            ElseIf l_iBase = 45 Then
                l_strArrayList(l_iBase) = "3450"
            ElseIf l_iBase = 46 Then
                l_strArrayList(l_iBase) = "4848"
            ElseIf l_iBase = 47 Then
                ' Entries from here on do not continue the numeric order of the keys above. Only
                ' their position in the chain matters.
                l_strArrayList(l_iBase) = "1188"
            ElseIf l_iBase = 48 Then
                l_strArrayList(l_iBase) = "1189"
            ElseIf l_iBase = 49 Then
                l_strArrayList(l_iBase) = "2188"
            ElseIf l_iBase = 50 Then
                l_strArrayList(l_iBase) = "2189"
            ElseIf l_iBase = 51 Then
                l_strArrayList(l_iBase) = "5188"
            ElseIf l_iBase = 52 Then
                l_strArrayList(l_iBase) = "5189"
            ElseIf l_iBase = 53 Then
                l_strArrayList(l_iBase) = "5190"
            ElseIf l_iBase = 54 Then
                l_strArrayList(l_iBase) = "5191"
            ElseIf l_iBase = 55 Then
                l_strArrayList(l_iBase) = "5288"
            ElseIf l_iBase = 56 Then
                l_strArrayList(l_iBase) = "5289"
            ElseIf l_iBase = 57 Then
                l_strArrayList(l_iBase) = "5290"
            ElseIf l_iBase = 58 Then
                l_strArrayList(l_iBase) = "5388"
            ElseIf l_iBase = 59 Then
                l_strArrayList(l_iBase) = "5389"
            ElseIf l_iBase = 60 Then
                l_strArrayList(l_iBase) = "5390"
            ElseIf l_iBase = 61 Then
                l_strArrayList(l_iBase) = "6188"
            ElseIf l_iBase = 62 Then
                ' The last assigned index. On the next pass, index 63 has no branch, so
                ' l_strArrayList(63) stays Nothing.
                l_strArrayList(l_iBase) = "6189"
            End If

            ' Every key set above must appear here with exactly the same text, suffix letters
            ' included. If one is missing, Case Else ends the loop at that index, and the For loop
            ' below never reaches that key or any key after it.
            Select Case l_strArrayList(l_iBase)
                Case "1010"
                    l_strVirtualConnection(l_iBase) = "10100000B100000000000000"
                Case "1012"
                    l_strVirtualConnection(l_iBase) = "10120000A100000000000000"
                Case "1013"
                    l_strVirtualConnection(l_iBase) = "10130000A100000000000000"
                Case "1019"
                    l_strVirtualConnection(l_iBase) = "10190000A100000000000000"
                Case "1020"
                    l_strVirtualConnection(l_iBase) = "10200000A100000000000000"
                Case "1026"
                    l_strVirtualConnection(l_iBase) = "10260000A100000000000000"
                Case "1038"
                    l_strVirtualConnection(l_iBase) = "10380000A100000000000000"
                Case "1051"
                    l_strVirtualConnection(l_iBase) = "10510000A300000000000000"
                Case "1055"
                    l_strVirtualConnection(l_iBase) = "10550000A300000000000000"
                Case "1055S"
                    l_strVirtualConnection(l_iBase) = "10555300A300000000000000"
                Case "1057"
                    l_strVirtualConnection(l_iBase) = "10570000A300000000000000"
                Case "1058"
                    l_strVirtualConnection(l_iBase) = "10580000A300000000000000"
                Case "1060"
                    l_strVirtualConnection(l_iBase) = "10600000A300000000000000"
                Case "1060N"
                    l_strVirtualConnection(l_iBase) = "10604E00A300000000000000"
                Case "1068"
                    l_strVirtualConnection(l_iBase) = "10680000A300000000000000"
                Case "1069"
                    l_strVirtualConnection(l_iBase) = "10690000A300000000000000"
                Case "1212"
                    l_strVirtualConnection(l_iBase) = "12120000C118000000000000"
                Case "1213"
                    l_strVirtualConnection(l_iBase) = "12130000C118000000000000"
                Case "1219"
                    l_strVirtualConnection(l_iBase) = "12190000C118000000000000"
                Case "1251"
                    l_strVirtualConnection(l_iBase) = "12510000C118000000000000"
                Case "1255"
                    l_strVirtualConnection(l_iBase) = "12550000C119000000000000"
                Case "1255S"
                    l_strVirtualConnection(l_iBase) = "12555300C118000000000000"
                Case "1260"
                    l_strVirtualConnection(l_iBase) = "12600000C119000000000000"
                Case "1269"
                    l_strVirtualConnection(l_iBase) = "12690000C119000000000000"
                Case "1712"
                    l_strVirtualConnection(l_iBase) = "17120000C119000000000000"
                Case "1719"
                    l_strVirtualConnection(l_iBase) = "17190000C119000000000000"
                Case "1751"
                    l_strVirtualConnection(l_iBase) = "17510000C119000000000000"
                Case "1755"
                    l_strVirtualConnection(l_iBase) = "17550000C119000000000000"
                Case "1760"
                    l_strVirtualConnection(l_iBase) = "17600000C119000000000000"
                Case "1769"
                    l_strVirtualConnection(l_iBase) = "17690000C119000000000000"
                Case "1812"
                    l_strVirtualConnection(l_iBase) = "18120000C119000000000000"
                Case "1819"
                    l_strVirtualConnection(l_iBase) = "18190000C119000000000000"
                Case "1851"
                    l_strVirtualConnection(l_iBase) = "18510000C119000000000000"
                Case "1855"
                    l_strVirtualConnection(l_iBase) = "18550000C119000000000000"
                Case "1860"
                    l_strVirtualConnection(l_iBase) = "18600000C119000000000000"
                Case "1869"
                    l_strVirtualConnection(l_iBase) = "18690000C119000000000000"
                Case "1951"
                    l_strVirtualConnection(l_iBase) = "19510000C119000000000000"
                Case "1955"
                    l_strVirtualConnection(l_iBase) = "19550000C119000000000000"
                Case "1960"
                    l_strVirtualConnection(l_iBase) = "19600000C119000000000000"
                Case "3016"
                    l_strVirtualConnection(l_iBase) = "30160000A10000000FA533AA"
                Case "3016U"
                    l_strVirtualConnection(l_iBase) = "30165500A101000000000000"
                Case "3030"
                    l_strVirtualConnection(l_iBase) = "30300000A300000000000000"
                Case "3084"
                    l_strVirtualConnection(l_iBase) = "30840000A300000000000000"
                Case "3289"
                    l_strVirtualConnection(l_iBase) = "32890000A300000000000000"
                Case "3290"
                    l_strVirtualConnection(l_iBase) = "32900000A300000000000000"
                Case "3450"
                    l_strVirtualConnection(l_iBase) = "34500000A300000000000000"
                Case "4848"
                    l_strVirtualConnection(l_iBase) = "48480000A300000000000000"
                Case "1188"
                    l_strVirtualConnection(l_iBase) = "11880000B1000000FF3705D7"
                Case "1189"
                    l_strVirtualConnection(l_iBase) = "11890000B1000000FF3705D7"
                Case "2188"
                    l_strVirtualConnection(l_iBase) = "21880000B1000000FF3705D7"
                Case "2189"
                    l_strVirtualConnection(l_iBase) = "21890000B1000000FF3705D7"
                Case "5188"
                    l_strVirtualConnection(l_iBase) = "51880000B1000000FF3705D7"
                Case "5189"
                    l_strVirtualConnection(l_iBase) = "51890000B1000000FF3705D7"
                Case "5190"
                    l_strVirtualConnection(l_iBase) = "51900000B1000000FF3705D7"
                Case "5191"
                    l_strVirtualConnection(l_iBase) = "51910000B1000000FF3705D7"
                Case "5288"
                    l_strVirtualConnection(l_iBase) = "52880000B1000000FF3705D7"
                Case "5289"
                    l_strVirtualConnection(l_iBase) = "52890000B1000000FF3705D7"
                Case "5290"
                    l_strVirtualConnection(l_iBase) = "52900000B1000000FF3705D7"
                Case "5388"
                    l_strVirtualConnection(l_iBase) = "53880000B1000000FF3705D7"
                Case "5389"
                    l_strVirtualConnection(l_iBase) = "53890000B1000000FF3705D7"
                Case "5390"
                    l_strVirtualConnection(l_iBase) = "53900000B1000000FF3705D7"
                Case "6188"
                    l_strVirtualConnection(l_iBase) = "61880000B1000000FF3705D7"
                Case "6189"
                    l_strVirtualConnection(l_iBase) = "61890000B1000000FF3705D7"
                ' Reached by the unset slot, since Nothing compares equal to "" and matches none
                ' of the keys. The arrays are then one slot longer than the number of real
                ' entries. With the current list, UBound is 63 and 63 entries are filled.
                Case Else
                    Exit Do
            End Select
        Loop

        ' The counter is reset here. The loop below raises it before each AddNodes call, so the
        ' first node is added as station 1, not 0.
        g_iStation = 0
        ' The status shows station 1 as a literal, before any node is added. It does not track the
        ' later values of g_iStation.
        Status2.Text = g_strStation & " " & 1
        ' Serial protocol, 9600 baud and "n,8,1" (no parity, 8 data bits, 1 stop bit) are set once
        ' here. They stay the same for every AddNodes call below.
        g_sProtocol = "RTU" : g_iBaudRate = 9600 : g_sSettings = "n,8,1"
        l_iBase = m_iArrCOMIndex
        l_iCount = 0
        ' The control type and port are set before the loop and not changed inside it. Every
        ' virtual node is added under the same values.
        g_iCtrlType = 1
        g_iCOMPort = 0

        ' UBound - 1 skips the last slot, which is the unset key that stopped the first loop. With
        ' 64 slots, indices 0 to 62 are visited.
        For l_iIndex = LBound(l_strArrayList) To UBound(l_strArrayList) - 1
            ' Skips any key whose connection string is empty. In the current table, each key in 0
            ' to 62 has a string, so all 63 are added.
            If l_strVirtualConnection(l_iIndex) <> "" Then
                l_strSlave = l_strArrayList(l_iIndex)

                ' l_iCount counts only the entries actually added. If an entry were skipped by the
                ' check above, later stations would still be numbered without gaps.
                l_iCount = l_iCount + 1
                ' g_iStation matches the 1-based count for each call. After the loop it holds the
                ' last station number, 63 with the current table.
                g_iStation = l_iCount

                ' One call per kept entry, in array order. Only the connection string is passed,
                ' not the key itself.
                AddNodes(l_strVirtualConnection(l_iIndex), iPassIndex)
            End If
        Next l_iIndex

        ' Runs after all nodes are added, so every new branch is expanded.
        frmTree.TreeView1.ExpandAll()
        ' Comes after ExpandAll, so this one node ends up collapsed. If the two calls were
        ' swapped, ExpandAll would open it again.
        g_SelectedNode.Collapse()

    End Sub
End Class
