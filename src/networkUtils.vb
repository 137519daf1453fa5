Imports System.Net
Imports System.Net.Sockets
Imports System.ServiceModel

Public Class networkUtils
    Public Shared Function getLocalIP() As IPAddress

        Dim _HostEntry As System.Net.IPHostEntry = Dns.GetHostEntry(Dns.GetHostName())

        ' Returns the first IPv4 entry in the order DNS lists them. On a machine with several
        ' adapters, that may not be the address clients can reach.
        For Each andr As IPAddress In _HostEntry.AddressList
            If andr.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                Return andr
            End If
        Next

        ' A host without an IPv4 address (IPv6 only, or offline) is reached on this machine only.
        Return IPAddress.Loopback
    End Function

    Public Shared Function getServerUrl(ByVal iPort As Integer) As String
        Dim serverURL As String = String.Format("net.tcp://{0}:{1}/{2}", getLocalIP.ToString.Trim, iPort, "BrisazoSoftware")
        Return serverURL
    End Function

    Public Shared Function getDefaultTcpBinding() As NetTcpBinding
        ' Security mode, transport protection level and client credential type are all None, and
        ' the mode is assigned again inside the With block. A client and a server built from this
        ' method therefore agree on these settings.
        Dim binding As New NetTcpBinding(SecurityMode.None)
        With binding
            .TransactionFlow = False
            .Security.Transport.ProtectionLevel = Net.Security.ProtectionLevel.None
            .Security.Transport.ClientCredentialType = ServiceModel.TcpClientCredentialType.None
            .Security.Mode = ServiceModel.SecurityMode.None
        End With
        Return binding

    End Function
End Class
