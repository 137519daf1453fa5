Public Class tcpUdpPoller
    Private Shared _Current As tcpUdpPoller
    Public Shared ReadOnly Property Current() As tcpUdpPoller
        Get
            If _Current Is Nothing Then
                _Current = New tcpUdpPoller
            End If
            Return _Current
        End Get
    End Property

    Public Sub New()
        AddHandler UdpConnector.Current.OnReceive, AddressOf receiveResult
    End Sub

    Public Sub pollIP()
        Dim msg As String = String.Format("{0}{1}", "IPREQUEST:", networkUtils.getLocalIP.ToString.Trim)
        UdpConnector.Current.sendSimpleCommand(msg, False)
    End Sub

    Private Sub receiveResult(sender As Object, e As BaseMessageEventArgs)
        If e.Message.ToUpper.Contains("IP:") Then
            Dim myServerIP As String = e.Message.ToUpper.Replace("IP:", "")
            simpleTcpConnectorClient.Current.myTargetIP = myServerIP
            logUtils.Current.log(String.Format(">> Received IP return from {0}", myServerIP), False)
        End If
    End Sub
End Class
