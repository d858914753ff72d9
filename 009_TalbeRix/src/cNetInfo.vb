' Reports the host name, the first IPv4 address its name resolves to (or an empty string if none),
' and the physical address of the first network interface listed.
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Public Class cNetInfo
    Public Function getHostName() As String
        Return Dns.GetHostName()
    End Function
    Public Function getLocalIP() As String
        Dim strHostName As String = Dns.GetHostName()
        Dim ipList As IPAddress()
        ipList = Dns.GetHostAddresses(strHostName)
        Dim IP As IPAddress
        For Each IP In ipList
            'IP.AddressFamily는 IP주소 체계를 가리킨다. IPv4를 사용할 경우 AddressFamily.InterNetwork 값이 반환된다.
            If (IP.AddressFamily = AddressFamily.InterNetwork) Then
                Return IP.ToString()
            End If
        Next
        Return ""

    End Function
    Public Function getMacAddress() As String
        Dim allNetworkInterfaces As NetworkInterface() = _
            NetworkInterface.GetAllNetworkInterfaces()

        ' Throws if no interface exists; the address comes back as hex digits without separators.
        Return allNetworkInterfaces(0).GetPhysicalAddress().ToString()

    End Function
End Class
