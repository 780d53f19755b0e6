' Stand-in for System.Management (WMI), whose Mono build throws NotImplementedException: only the
' classes Module1.Main uses. "Win32_NetworkAdapterConfiguration" lists this machine's real network
' adapters through System.Net.NetworkInformation, with IPEnabled and MacAddress as WMI gives them.
Imports System.Net.NetworkInformation
Imports System.Net.Sockets

Namespace System.Management

    Public Class ManagementClass
        Private ReadOnly m_Path As String

        Public Sub New(path As String)
            m_Path = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Dim list As New List(Of ManagementObject)
            If String.Equals(m_Path, "Win32_NetworkAdapterConfiguration", StringComparison.OrdinalIgnoreCase) Then
                For Each nic In NetworkInterface.GetAllNetworkInterfaces()
                    If nic.NetworkInterfaceType = NetworkInterfaceType.Loopback Then Continue For
                    Dim o As New ManagementObject
                    Dim mac = nic.GetPhysicalAddress().GetAddressBytes()
                    o.Props("IPEnabled") = mac.Length > 0 AndAlso nic.OperationalStatus = OperationalStatus.Up AndAlso
                        nic.GetIPProperties().UnicastAddresses.Any(Function(a) a.Address.AddressFamily = AddressFamily.InterNetwork)
                    o.Props("MacAddress") = If(mac.Length = 0, Nothing, String.Join(":", mac.Select(Function(b) b.ToString("X2"))))
                    list.Add(o)
                Next
            Else
                ' Any other class throws NotSupportedException here, where WMI would return that
                ' class's instances.
                Throw New NotSupportedException(m_Path)
            End If
            Return New ManagementObjectCollection(list)
        End Function
    End Class

    Public Class ManagementObject
        Friend ReadOnly Props As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                ' An unknown property name throws KeyNotFoundException here, while
                ' System.Management throws ManagementException.
                Return Props(propertyName)
            End Get
        End Property
    End Class

    Public Class ManagementObjectCollection
        Implements Collections.IEnumerable
        Private ReadOnly m_Items As List(Of ManagementObject)

        Friend Sub New(items As List(Of ManagementObject))
            m_Items = items
        End Sub

        Public Function GetEnumerator() As Collections.IEnumerator Implements Collections.IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function
    End Class

End Namespace
