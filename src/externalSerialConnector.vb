Imports System.IO.Ports

Public Class externalSerialConnector
    Dim serialPort1 As New SerialPort
    Dim port As String = ""
    Dim receiveTimer As New Timer

    Dim receivedData As String = ""
    Dim reconnectTimer As New Timer With {.Interval = 10000} ' a missing port is tried again every 10 seconds
    Dim Incoming As String = ""
    Public ExternalControllerID As Integer

    Public Sub New(ByVal mySerialPort As String)
        AddHandler receiveTimer.Tick, AddressOf receiveTimer_Tick
        AddHandler reconnectTimer.Tick, AddressOf reconnectTimer_Tick
        port = "COM" & mySerialPort
        DoStart()

    End Sub

    Public Sub DoReset()
        DoStop()
        DoStart()
    End Sub

    Public Sub DoStart()
        Dim myPortIsValid As Boolean = False

        For Each s As String In My.Computer.Ports.SerialPortNames
            If s.ToUpper = port Then
                myPortIsValid = True
            End If
        Next
        If myPortIsValid Then
            reconnectTimer.Enabled = False
            If openSerialPort() Then
                receiveTimer.Enabled = True
            Else
                reconnectTimer.Enabled = True
            End If
        Else
            logUtils.Current.log(String.Format("EXT.Serial port not found {0}", port), False)
            reconnectTimer.Enabled = True
        End If

    End Sub

    Private Function openSerialPort() As Boolean
        Try
            With serialPort1
                .Close()
                .PortName = port
                .BaudRate = 9600
                .DataBits = 8
                .Parity = Parity.None
                .StopBits = StopBits.One
                .Handshake = Handshake.None
                .Encoding = System.Text.Encoding.Default
                .ReadTimeout = 10000 ' 10 second timeout
                .DtrEnable = True
                .RtsEnable = True
                .Open()
            End With
            Return True

        Catch ex As Exception
            logUtils.Current.log(String.Format("EXT.Error connecting to serial port {0}", port) & vbCrLf & "Error: " & ex.Message, False)
            reconnectTimer.Enabled = True
            Return False
        End Try
    End Function

    Public Sub DoStop()

        Try


            reconnectTimer.Enabled = False
            receiveTimer.Enabled = False
            receivedData = ""
            serialPort1.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub receiveTimer_Tick(sender As Object, e As EventArgs)

        ReceiveSerialData()

    End Sub

    Public Sub ReceiveSerialData()
        Try
            Dim Message As String
            Message = serialPort1.ReadExisting()
            If Not Message Is Nothing And Message <> "" Then
                Incoming &= Message
            End If
            If Incoming.ToUpper.Contains("_NEXT_ERSCOMMAND_") Then
                Dim total As Integer = Incoming.Split(vbCrLf).Count
                Dim count As Integer = 0
                For Each msg As String In Incoming.Split(vbCrLf)
                    count += 1
                    If msg.Contains("_NEXT_ERSCOMMAND_") Then
                        Dim myCommand As String = msg.Replace("_NEXT_ERSCOMMAND_", "").Replace(Chr(10), "")
                        RaiseEvent OnReceive(Me, New BaseMessageEventArgs(myCommand, myCommand))
                    End If
                Next
                Dim lastPart As String = Incoming.Split(vbCrLf).Last
                If count = total AndAlso lastPart.Contains("_NEXT_ERSCOMMAND_") Then
                    Incoming = ""
                Else
                    Incoming = lastPart
                End If
            End If

        Catch t As TimeoutException

            logUtils.Current.log(String.Format("EXT.Error: serial port read timed out {0}", port) & vbCrLf & "Error: " & t.Message, False)
            reconnectTimer.Enabled = True
        Catch ex As Exception
            logUtils.Current.log(String.Format("EXT.Error reading serial port {0}", port) & vbCrLf & "Error: " & ex.Message, False)
            reconnectTimer.Enabled = True
        End Try
    End Sub

    Public Event OnReceive As BaseMessageEventHandler

    Public Sub sendExternalControllerCommand(sendValue As String)
        Try
            serialPort1.WriteLine(sendValue & "_NEXT_ERSCOMMAND_")
            If generalSettingsSingleton.Current.ExtensiveLogging And Not sendValue.Trim = "" Then
                logUtils.Current.log(String.Format("EXT.SERIAL > SENT > {0}", sendValue.Trim), False)
            End If

        Catch ex As Exception
            logUtils.Current.log(String.Format("EXT.Error sending externalController message on serial port {0}", port) & vbCrLf & "Error: " & ex.Message, False)
        End Try
    End Sub

    Private Sub reconnectTimer_Tick(sender As Object, e As EventArgs)
        DoReset()
    End Sub

    Public Function isConnected() As Boolean
        Return serialPort1.IsOpen
    End Function
End Class
