' Sends text as UDP broadcasts to one port and listens on that same port, raising OnReceive for
' each datagram it gets. A lazily created shared instance uses the room's external controller
' port. The constructor binds the listening socket and starts an asynchronous receive loop, in
' which each finished receive starts the next one. Dispose closes both sockets.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Class UdpExternalConnector
    Implements IDisposable
    Private port As Integer
    Private myClient, myServer As UdpClient
    Private sendEndpoint, receiveEndpoint As IPEndPoint

    Private Shared _Current As UdpExternalConnector
    Public Shared ReadOnly Property Current As UdpExternalConnector
        Get
            ' The port is read only on first access, so a later change to the room setting does
            ' not affect the existing instance.
            If _Current Is Nothing Then _Current = New UdpExternalConnector(localRoomSingleton.Current.ExternalControllerPort)
            Return _Current
        End Get
    End Property

    Public Sub New(iPort As Integer)
        port = iPort

        sendEndpoint = New IPEndPoint(IPAddress.Broadcast, iPort)
        receiveEndpoint = New IPEndPoint(IPAddress.Any, iPort)

        'avviso IP server per listening!
        myServer = New UdpClient()
        ' ReuseAddress must be set before Bind so other sockets on this machine can bind the same
        ' port.
        myServer.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        myServer.EnableBroadcast = True
        myServer.Client.Bind(receiveEndpoint)
        ' receiveCommand runs on a thread-pool thread when a datagram arrives.
        myServer.BeginReceive(AddressOf receiveCommand, Nothing)

        'avviso IP client per trasmissione
        myClient = New UdpClient
    End Sub

    Public Sub sendSimpleCommand(sendValue As String, Optional ByVal doBruteForce As Boolean = False)
        'manda una stringa UDP per essere recuperata da una Simple SC
        Try
            ' UTF-16 little-endian, so "AB" becomes 4 bytes.
            Dim data As Byte() = Encoding.Unicode.GetBytes(sendValue)
            myClient.Send(data, data.Length, sendEndpoint)
            If generalSettingsSingleton.Current.ExtensiveLogging And sendValue.Trim <> "" Then
                logUtils.Current.log(String.Format("SENT EXTERNAL COMMAND > {0}", sendValue.Trim))
            End If
        Catch ex As Exception
            logUtils.Current.log(String.Format("Error sending UDP message to EXTERNAL CONTROLLER on port {0}", localRoomSingleton.Current.ExternalControllerPort) & vbCrLf & "Error: " & ex.Message, True)
        End Try

    End Sub


    'EVENTO INPUT
    Public Event OnReceive As BaseMessageEventHandler

    Private Sub receiveCommand(ar As IAsyncResult)
        Dim strResult = ""
        Dim strAsciiResult = ""
        Try

            Dim remoteEndpoint = New IPEndPoint(IPAddress.Any, 0)
            Dim myBytes = myServer.EndReceive(ar, remoteEndpoint)
            ' The next receive starts before decoding and raising the event, so handler errors do
            ' not stop the loop. If EndReceive throws, as after Close, this line is skipped and
            ' listening ends.
            myServer.BeginReceive(AddressOf receiveCommand, Nothing)

            strResult = Encoding.Unicode.GetString(myBytes)
            ' The same bytes are also decoded as ASCII. For example, "A" from sendSimpleCommand
            ' arrives as 41 00, which gives "A" here plus a NUL character.
            strAsciiResult = Encoding.ASCII.GetString(myBytes)
            RaiseEvent OnReceive(Me, New BaseMessageEventArgs(strResult, strAsciiResult))
        Catch ex As Exception
            logUtils.Current.log(String.Format("Error receiving UDP message from EXTERNAL CONTROLLER on port {0}", port) & vbCrLf & "Error: " & ex.Message, True)
        End Try
    End Sub
#Region "IDisposable Support"
    Private disposedValue As Boolean ' Per rilevare chiamate ridondanti

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If myServer IsNot Nothing Then myServer.Close()
                myServer = Nothing

                If myClient IsNot Nothing Then myClient.Close()
                myClient = Nothing

            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Questo codice è aggiunto da Visual Basic per implementare in modo corretto il modello Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Non modificare il codice in questa sub, inserire il codice di pulitura in Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
