' Stand-in for the outside library ZWaveLibWrapper (wraps a Z-Wave controller device; not served by any registry here): only the members Brisazo calls, so that its code runs.
Imports ZWaveLib

Namespace Global.ZWaveLibWrapper.ersOpenZWaveWrapper

    ''' <summary>Opens the controller on a port and reports what it does through OnAddLog.</summary>
    Public Class ersZWaveLibWrapper
        Implements IDisposable

        Public Event OnNodeUpdated(args As NodeUpdatedEventArgs)
        Public Event OnAddLog(args As ZLogEventArgs)

        Public ReadOnly Property controller As New ZWaveController

        Public Sub Open(port As String)
            controller.Open(port)
            RaiseEvent OnAddLog(New ZLogEventArgs($"Controller opened on port {port} with {controller.Nodes.Count} nodes (no device present)."))
        End Sub

        Public Sub Close()
            controller.Close()
            RaiseEvent OnAddLog(New ZLogEventArgs("Controller closed."))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            controller.Close()
        End Sub
    End Class

    ''' <summary>The older manager; with no device present it raises no notifications.</summary>
    Public Class ersOpenZWaveWrapper
        Implements IDisposable

        Public Event OnZWNotification(zn As znEventArgs)

        Public Sub Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class znEventArgs
        Inherits EventArgs
    End Class

End Namespace
