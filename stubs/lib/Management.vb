' Stand-in for System.Management (WMI), because Mono's ManagementObjectSearcher throws
' NotImplementedException. It answers "SELECT * FROM Win32_NetworkAdapterConfiguration" with one
' object per network adapter of this machine, read through System.Net.NetworkInformation:
' IPEnabled (IPv4 is bound to the adapter), IPAddress (its addresses, IPv4 first, as WMI lists
' them) and Description. Only the members the program calls are here.
Imports System.Net.NetworkInformation
Imports System.Net.Sockets

Namespace Global.System.Management

    Public Class ManagementObject
        Private ReadOnly m_Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Friend Sub New()
        End Sub
        ''' <summary>A property by name; an unknown name throws, as WMI's "Not found".</summary>
        Default Public Property Item(ByVal propertyName As String) As Object
            Get
                If Not m_Properties.ContainsKey(propertyName) Then Throw New ManagementException("Not found: " & propertyName)
                Return m_Properties(propertyName)
            End Get
            Friend Set(ByVal value As Object)
                m_Properties(propertyName) = value
            End Set
        End Property
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable(Of ManagementObject)
        Private ReadOnly m_List As List(Of ManagementObject)
        Friend Sub New(ByVal list As List(Of ManagementObject))
            m_List = list
        End Sub
        Public Function GetEnumerator() As IEnumerator(Of ManagementObject) Implements IEnumerable(Of ManagementObject).GetEnumerator
            Return m_List.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_List.GetEnumerator()
        End Function
        ''' <summary>Nothing to release here: the list is plain memory.</summary>
        Public Sub Dispose()
        End Sub
    End Class

    Public Class ManagementException
        Inherits Exception
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly m_sQuery As String
        Public Sub New(ByVal queryString As String)
            m_sQuery = queryString
        End Sub
        ''' <summary>Nothing to release here: no query handle is held.</summary>
        Public Sub Dispose()
        End Sub

        ''' <summary>Runs the query; only the class Win32_NetworkAdapterConfiguration is known here.</summary>
        Public Function [Get]() As ManagementObjectCollection
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(m_sQuery, "^\s*SELECT\s+\*\s+FROM\s+(\w+)\s*$", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If Not m.Success OrElse Not String.Equals(m.Groups(1).Value, "Win32_NetworkAdapterConfiguration", StringComparison.OrdinalIgnoreCase) Then
                Throw New ManagementException("Invalid query: " & m_sQuery)
            End If
            Dim list As New List(Of ManagementObject)
            For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                Dim v4 As New List(Of String), v6 As New List(Of String)
                For Each ua As UnicastIPAddressInformation In nic.GetIPProperties().UnicastAddresses
                    If ua.Address.AddressFamily = AddressFamily.InterNetwork Then
                        v4.Add(ua.Address.ToString())
                    ElseIf ua.Address.AddressFamily = AddressFamily.InterNetworkV6 Then
                        v6.Add(ua.Address.ToString())
                    End If
                Next
                Dim o As New ManagementObject
                o("Description") = nic.Description
                o("IPEnabled") = v4.Count > 0
                ' WMI gives Nothing (not an empty array) for an adapter without addresses.
                v4.AddRange(v6)
                o("IPAddress") = If(v4.Count = 0, Nothing, v4.ToArray())
                list.Add(o)
            Next
            Return New ManagementObjectCollection(list)
        End Function
    End Class

End Namespace
