' Stand-in for System.Management (WMI): answers the queries the program makes from this machine's own data.
Imports System.Net.NetworkInformation

Namespace Global.System.Management
    Public Class SelectQuery
        Public ReadOnly ClassName As String
        Public Sub New(ByVal className As String)
            Me.ClassName = className
        End Sub
    End Class

    Public Class ManagementObject
        Private ReadOnly values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Default Public Property Item(ByVal propertyName As String) As Object
            Get
                Dim value As Object = Nothing
                ' A property name with no value gives Nothing in this stub, unlike
                ' System.Management, which throws ManagementException.
                values.TryGetValue(propertyName, value)
                Return value
            End Get
            Set(ByVal value As Object)
                values(propertyName) = value
            End Set
        End Property
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly queryText As String
        Public Sub New(ByVal queryString As String)
            queryText = queryString
        End Sub
        Public Sub New(ByVal query As SelectQuery)
            queryText = "SELECT * FROM " & query.ClassName
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim result As New ManagementObjectCollection
            ' Only the two classes tested below give rows here; any other query returns an empty
            ' collection, while WMI answers it from the system.
            If queryText.IndexOf("Win32_NetworkAdapterConfiguration", StringComparison.OrdinalIgnoreCase) >= 0 Then
                For Each nic In NetworkInterface.GetAllNetworkInterfaces()
                    Dim mac = nic.GetPhysicalAddress().GetAddressBytes()
                    If nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback AndAlso nic.OperationalStatus = OperationalStatus.Up AndAlso mac.Length = 6 Then
                        Dim mo As New ManagementObject
                        mo("MacAddress") = String.Join(":", Array.ConvertAll(mac, Function(b) b.ToString("X2")))
                        result.Add(mo)
                    End If
                Next
            ElseIf queryText.IndexOf("Win32_bios", StringComparison.OrdinalIgnoreCase) >= 0 Then
                Dim serial As String = ""
                Try
                    serial = IO.File.ReadAllText("/sys/class/dmi/id/product_serial").Trim()
                Catch ex As Exception
                End Try
                Dim mo As New ManagementObject
                mo("SerialNumber") = serial
                result.Add(mo)
            End If
            Return result
        End Function
    End Class
End Namespace
