Imports System.Net

Public Class SimpleWebService
    ''' <summary>
    ''' Created fresh on each call to StartWebServerAsync, with both prefixes registered before
    ''' Start.
    ''' </summary>
    Private listener As HttpListener
    Public Event OnRunAction(roomID As String, actionGUID As String)

    ''' <summary>
    ''' Returns almost at once: the Async Sub runs only until its first incomplete Await, so the
    ''' caller is never blocked by the request loop.
    ''' </summary>
    Public Sub Start(LocalHostAddress As String, LANAddress As String)
        StartWebServerAsync(LocalHostAddress, LANAddress)
    End Sub

    Private Async Sub StartWebServerAsync(LocalHostAddress As String, LANAddress As String)
        logUtils.Current.log("API - Starting API", False)
        logUtils.Current.log("API - Local host address=" & LocalHostAddress, False)
        logUtils.Current.log("API - LAN address=" & LANAddress, False)

        listener = New HttpListener()

        ' Both addresses are HttpListener prefixes, which must end in "/". Requests arriving
        ' through either one are served by the same loop.
        listener.Prefixes.Add(LocalHostAddress)
        listener.Prefixes.Add(LANAddress)


        Try
            listener.Start()
            logUtils.Current.log("API - Listening for incoming requests...", False)

            While True
                ' Requests are handled one at a time, because the next context is only awaited
                ' after this request's reply is written or aborted.
                Dim context As HttpListenerContext = Await listener.GetContextAsync()
                Dim request As HttpListenerRequest = context.Request
                Dim response As HttpListenerResponse = context.Response
                Try

                    ' These CORS headers let browser pages from any origin make GET calls to this
                    ' endpoint.
                    response.AddHeader("Access-Control-Allow-Origin", "*")
                    response.AddHeader("Access-Control-Allow-Methods", "GET")
                    response.AddHeader("Access-Control-Allow-Headers", "Content-Type, Accept")

                    ' The path comparison ignores case. Any other method or path gets an empty
                    ' reply with the default status.
                    If request.HttpMethod = "GET" AndAlso request.Url.LocalPath.ToLower = "/ersapi/runaction" Then
                        Dim roomID As String = request.QueryString("roomID")
                        Dim actionGUID As String = request.QueryString("action")
                        ' A missing query parameter arrives as Nothing. Handlers run synchronously
                        ' before the reply text is written.
                        RaiseEvent OnRunAction(roomID, actionGUID)
                        Dim message As String = String.Format("Received GET request with roomID={0} and actionGUID={1}", roomID, actionGUID)
                        logUtils.Current().log("API - " & message, False)
                        Dim responseBytes As Byte() = Text.Encoding.UTF8.GetBytes(message)
                        Await response.OutputStream.WriteAsync(responseBytes, 0, responseBytes.Length)
                    End If
                    response.Close()
                Catch reqEx As Exception
                    logUtils.Current().log("API - Request error: " & reqEx.Message, False)
                    ' Abort drops the connection without finishing the reply, and the loop goes on
                    ' to the next request.
                    response.Abort()
                End Try
            End While

        Catch ex As Exception
            ' Reached when Start fails, such as when registering the prefixes is refused, or on
            ' any error outside the per-request Try; the app then exits.
            logUtils.Current().log("API ERROR:" & vbCrLf & "Hosting an API requires you to 'run as Administrator'" & vbCrLf & vbCrLf & "Detailed error: " + ex.Message, True)
            Application.Exit()
        End Try

    End Sub

End Class
