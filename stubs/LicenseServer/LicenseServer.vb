' Stand-in for the maker's licence server, which cannot be had here: it answers every licence
' check on this machine with the JSON that LicenseChecker reads, and always refuses.
' Start: mono LicenseServer.exe [port]; point the general setting LicenseServer at http://127.0.0.1:port.
Namespace Global.LicenseServer
    Public Module LicenseServer
        Public Function Start(port As Integer) As Net.HttpListener
            Dim listener As New Net.HttpListener
            listener.Prefixes.Add($"http://127.0.0.1:{port}/")
            listener.Start()
            Threading.Tasks.Task.Run(Sub()
                                         While listener.IsListening
                                             Dim context As Net.HttpListenerContext
                                             Try
                                                 context = listener.GetContext()
                                             Catch
                                                 Exit While
                                             End Try
                                             Dim body As Byte() = Text.Encoding.UTF8.GetBytes("{""Status"":""refused"",""Message"":""This licence server refuses every key.""}")
                                             context.Response.ContentType = "application/json"
                                             context.Response.OutputStream.Write(body, 0, body.Length)
                                             context.Response.Close()
                                         End While
                                     End Sub)
            Return listener
        End Function

        Public Sub Main(args As String())
            Start(If(args.Length > 0, CInt(args(0)), 8765))
            Console.WriteLine("Licence server stand-in: refusing every key until it is ended (Ctrl+C).")
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Sub
    End Module
End Namespace
