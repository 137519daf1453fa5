' Stand-in for the outside library ZWaveLib (a Z-Wave controller device; not served by any registry here): only the members Brisazo calls, so that its code runs.
Namespace Global.ZWaveLib

    ''' <summary>A device known to the controller: its Id, and the state a switch is set to.</summary>
    Public Class ZWaveNode
        Public Property Id As Byte
        Public Property SwitchOn As Boolean
    End Class

    ''' <summary>The controller on a port. No device is present here, so it opens with no nodes.</summary>
    Public Class ZWaveController
        Public ReadOnly Property Nodes As New List(Of ZWaveNode)

        Public Sub Open(port As String)
            Nodes.Clear()
        End Sub

        Public Sub Close()
            Nodes.Clear()
        End Sub
    End Class

    Public Class NodeUpdatedEventArgs
        Inherits EventArgs
        Public Property NodeId As Byte
        Public Property [Event] As New NodeEvent
    End Class

    ''' <summary>What changed on a node; Brisazo reads only its Value (a sensor's new state).</summary>
    Public Class NodeEvent
        Public Property Value As Object
    End Class

    Public Class ZLogEventArgs
        Inherits EventArgs

        Public ReadOnly Property LogLine As String

        Public Sub New(logLine As String)
            Me.LogLine = logLine
        End Sub
    End Class

End Namespace
