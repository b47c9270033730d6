' Stand-in for WMI (System.Management), which Mono leaves unimplemented. It answers queries on
' Win32_NetworkAdapterConfiguration from this machine's network interfaces, loopback left out.
' EnableStatic keeps the new address lists here; this machine's network is not changed.
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Text.RegularExpressions

Namespace System.Management

    Public Class ManagementBaseObject
        Protected ReadOnly Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public Property Item(ByVal propertyName As String) As Object
            Get
                Dim value As Object = Nothing
                ' A property never set gives Nothing in this stub, unlike System.Management, which
                ' throws a ManagementException for a property the class does not have.
                Properties.TryGetValue(propertyName, value)
                Return value
            End Get
            Set(ByVal value As Object)
                Properties(propertyName) = value
            End Set
        End Property
    End Class

    Public Class InvokeMethodOptions
    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject

        ' Address lists set by EnableStatic, by adapter caption.
        Private Shared ReadOnly StaticAddresses As New Dictionary(Of String, String()())

        Public Function GetMethodParameters(ByVal methodName As String) As ManagementBaseObject
            ' Gives an empty object whatever the method name, whereas System.Management returns
            ' that method's in-parameters and throws for an unknown method.
            Return New ManagementBaseObject()
        End Function

        Public Function InvokeMethod(ByVal methodName As String, ByVal inParameters As ManagementBaseObject, ByVal options As InvokeMethodOptions) As ManagementBaseObject
            If methodName <> "EnableStatic" Then Throw New InvalidOperationException("Method not found: " & methodName)
            SyncLock StaticAddresses
                StaticAddresses(CStr(Me("Caption"))) = New String()() {inParameters("IPAddress"), inParameters("SubnetMask")}
            End SyncLock
            Dim result As New ManagementBaseObject()
            ' ReturnValue is always 0 here, while Windows can also report other codes, such as 1
            ' when a restart is needed.
            result("ReturnValue") = 0UI
            Return result
        End Function

        Friend Shared Function AdapterConfigurations() As List(Of ManagementObject)
            Dim rows As New List(Of ManagementObject)
            Dim index As Integer = 0
            For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                If nic.NetworkInterfaceType = NetworkInterfaceType.Loopback Then Continue For
                index += 1
                Dim ips As New List(Of String), masks As New List(Of String)
                Dim ipProperties As IPInterfaceProperties = nic.GetIPProperties()
                For Each address As UnicastIPAddressInformation In ipProperties.UnicastAddresses
                    If address.Address.AddressFamily = AddressFamily.InterNetwork Then
                        ips.Add(address.Address.ToString())
                        masks.Add(If(address.IPv4Mask Is Nothing, "0.0.0.0", address.IPv4Mask.ToString()))
                    End If
                Next
                Dim row As New ManagementObject()
                row("Caption") = "[" & index.ToString("00000000") & "] " & nic.Name
                row("Description") = nic.Description
                Dim dhcp As Boolean = False
                Try
                    dhcp = ipProperties.GetIPv4Properties().IsDhcpEnabled
                Catch ex As Exception
                End Try
                SyncLock StaticAddresses
                    Dim kept As String()() = Nothing
                    If StaticAddresses.TryGetValue(CStr(row("Caption")), kept) Then
                        ips = New List(Of String)(kept(0))
                        masks = New List(Of String)(kept(1))
                        dhcp = False
                    End If
                End SyncLock
                row("IPEnabled") = ips.Count > 0
                row("DHCPEnabled") = dhcp
                row("IPAddress") = If(ips.Count > 0, ips.ToArray(), Nothing)
                row("IPSubnet") = If(masks.Count > 0, masks.ToArray(), Nothing)
                rows.Add(row)
            Next
            Return rows
        End Function

        ' True when the property has the value a WQL literal gives: True, False, a number or a quoted string.
        Friend Function Matches(ByVal propertyName As String, ByVal literal As String) As Boolean
            Dim value As Object = Me(propertyName)
            If value Is Nothing Then Return literal.Equals("NULL", StringComparison.OrdinalIgnoreCase)
            If literal.StartsWith("'") OrElse literal.StartsWith("""") Then
                literal = Regex.Replace(literal.Substring(1, literal.Length - 2), "\\(.)", "$1")
            End If
            Return String.Equals(Convert.ToString(value), literal, StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private ReadOnly Rows As List(Of ManagementObject)

        Friend Sub New(ByVal rows As List(Of ManagementObject))
            Me.Rows = rows
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Rows.GetEnumerator()
        End Function
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly Query As String

        Public Sub New(ByVal queryString As String)
            Query = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            ' Only SELECT * queries whose conditions are Property = literal joined by AND are
            ' understood, and a bad query throws InvalidOperationException, whereas
            ' System.Management takes fuller WQL and throws ManagementException.
            Dim parts As Match = Regex.Match(Query, "^\s*SELECT\s+\*\s+FROM\s+(\w+)(?:\s+WHERE\s+(.*))?$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not parts.Success Then Throw New InvalidOperationException("Invalid query")
            If Not parts.Groups(1).Value.Equals("Win32_NetworkAdapterConfiguration", StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Invalid class")
            Dim conditions As New List(Of Match)
            If parts.Groups(2).Success Then
                ' Each condition is Property = literal; the conditions are joined by AND.
                Dim condition As New Regex("\G\s*(\w+)\s*=\s*('(?:\\.|[^'\\])*'|""(?:\\.|[^""\\])*""|[\w.]+)\s*(?:AND\b|$)", RegexOptions.IgnoreCase)
                Dim position As Integer = 0
                Dim where As String = parts.Groups(2).Value.Trim()
                Do While position < where.Length
                    Dim m As Match = condition.Match(where, position)
                    If Not m.Success Then Throw New InvalidOperationException("Invalid query")
                    conditions.Add(m)
                    position = m.Index + m.Length
                Loop
            End If
            Dim rows As New List(Of ManagementObject)
            For Each row As ManagementObject In ManagementObject.AdapterConfigurations()
                If conditions.TrueForAll(Function(m) row.Matches(m.Groups(1).Value, m.Groups(2).Value)) Then rows.Add(row)
            Next
            Return New ManagementObjectCollection(rows)
        End Function
    End Class

End Namespace
