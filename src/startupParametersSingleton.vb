''' <summary>
''' The first call creates the shared startup options with Slot 1, Mute and Multi False and an
''' Undetermined startup type; every later call returns that same instance.
''' </summary>
Public Class startupParametersSingleton
    Private Shared _Current As startupParametersObject

    Public Shared Function Current() As startupParametersObject
        If _Current Is Nothing Then
            _Current = New startupParametersObject()
            _Current.Slot = 1
            _Current.Mute = False
            _Current.Multi = False
            _Current.StartupType = StartupTypes.Undetermined
        End If
        Return _Current
    End Function

End Class
