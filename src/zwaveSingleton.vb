''' <summary>
''' Keeps one shared Z-Wave wrapper, created on first read of Current, and passes its notifications
''' on through a shared event only while Active is true. OpenManager builds the wrapper, hooks its
''' notifications, then shows an initialisation dialog; any result but Yes unhooks, closes and
''' disposes it again. CloseManager tears it down and ToggleManager switches between the two.
''' </summary>
Public Class zwaveSingleton

    Private Shared _Current As ersOpenZWaveWrapper.ersOpenZWaveWrapper
    Public Shared Event onZWaveNotify(ByVal zn As ersOpenZWaveWrapper.znEventArgs)
    Public Shared Active As Boolean = False
    Public Shared ReadOnly Property Current As ersOpenZWaveWrapper.ersOpenZWaveWrapper
        Get
            ' After a failed initialisation _Current stays Nothing, so this returns Nothing and
            ' the next read shows the dialog again.
            If _Current Is Nothing Then
                OpenManager()
            End If

            Return _Current
        End Get
    End Property

    Public Shared Function OpenManager() As Boolean
        _Current = New ersOpenZWaveWrapper.ersOpenZWaveWrapper

        ' always handle ZWave Notifications
        AddHandler _Current.OnZWNotification, AddressOf doZWaveNotify

        ' Notifications arriving while the dialog runs are dropped, because Active only turns true
        ' after it returns Yes.
        Application.DoEvents()

        ' starts the initialisation of zwave manager
        Dim init As New formInitializeHam
        If init.ShowDialog() = DialogResult.Yes Then
            ' init ok!
            Active = True
        Else
            ' init failed -> clear manager
            Active = False
            RemoveHandler _Current.OnZWNotification, AddressOf doZWaveNotify
            _Current.Close()
            _Current.Dispose()
            _Current = Nothing
        End If

        Return Active
    End Function

    Public Shared Sub doZWaveNotify(ByVal zn As ersOpenZWaveWrapper.znEventArgs)
        If Active Then
            RaiseEvent onZWaveNotify(zn)
        End If
    End Sub

    Public Shared Function ToggleManager() As Boolean
        If _Current Is Nothing Then
            Return OpenManager()
        Else
            CloseManager()
            ' Returns False after closing, so the result always matches the new Active state.
            Return False
        End If
    End Function

    Public Shared Sub CloseManager()
        If _Current IsNot Nothing Then
            _Current.Close()
            _Current.Dispose()
            _Current = Nothing

            'for OpenZWave File Protection
            GC.Collect()
            GC.WaitForPendingFinalizers()

            Active = False
        End If
    End Sub

End Class
