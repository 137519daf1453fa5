Public Class tcpUdpSender
    Private Shared _Current As tcpUdpSender
    Public Shared ReadOnly Property Current() As tcpUdpSender
        Get
            If _Current Is Nothing Then
                _Current = New tcpUdpSender
            End If
            Return _Current
        End Get
    End Property


    Public Sub New()
        AddHandler UdpConnector.Current.OnReceive, AddressOf receiveResult
    End Sub

    Public Sub start()
    End Sub


    Private Sub receiveResult(sender As Object, e As BaseMessageEventArgs)
        processResult(e.Message)
        processResult(e.MessageASCII)
    End Sub
    Private Sub processResult(ByVal val As String)
        If val.ToUpper.Contains("IPREQUEST:") Then
            Dim mySenderIP As String = val.ToUpper.Replace("IPREQUEST:", "")
            logUtils.Current.log(String.Format(">> Received IP request from {0}", mySenderIP), False)
            Dim msg As String = String.Format("{0}{1}", "IP:", networkUtils.getLocalIP.ToString.Trim)
            UdpConnector.Current.sendSimpleCommand(msg, False)
        End If
    End Sub
End Class
