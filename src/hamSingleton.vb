' Keeps one shared home automation manager wrapper, created lazily when Current is first read.
' Opening attaches node-update and log handlers, then asks the user through a dialog; only a Yes
' answer keeps the wrapper and sets Active, otherwise it is disposed and Current returns Nothing.
' While Active, node updates are raised again as onHamNotify and log lines are written with a HAM.
' prefix.
Imports ZWaveLib
Imports ZWaveLibWrapper

Public Class hamSingleton
    Public Shared Event onHamNotify(ByVal args As NodeUpdatedEventArgs)
    Private Shared _Current As ZWaveLibWrapper.ersOpenZWaveWrapper.ersZWaveLibWrapper
    Public Shared Active As Boolean = False

    Public Shared ReadOnly Property Current As ersOpenZWaveWrapper.ersZWaveLibWrapper
        Get
            ' If the dialog is declined, _Current stays Nothing, so every later read of Current
            ' shows the dialog again.
            If _Current Is Nothing Then
                OpenManager()
            End If
            Return _Current
        End Get
    End Property
    Public Shared Function OpenManager() As Boolean
        _Current = New ersOpenZWaveWrapper.ersZWaveLibWrapper
        AddHandler _Current.OnNodeUpdated, AddressOf doHamNotify
        AddHandler _Current.OnAddLog, AddressOf doAddLog
        Application.DoEvents()


        'opens the dialogue box... If cancelled, clear _Current and exit
        Dim iib As New formInitializeHam
        If iib.ShowDialog = DialogResult.Yes Then
            Active = True
        Else
            Active = False
            RemoveHandler _Current.OnNodeUpdated, AddressOf doHamNotify
            RemoveHandler _Current.OnAddLog, AddressOf doAddLog
            _Current.Dispose()
            _Current = Nothing
        End If

        Return Active
    End Function

    Public Shared Sub doHamNotify(ByVal args As NodeUpdatedEventArgs)
        If Active Then
            RaiseEvent onHamNotify(args)
        End If
    End Sub

    Public Shared Sub doAddLog(ByVal args As ZLogEventArgs)
        If Active Then
            logUtils.Current.log("HAM." & args.LogLine, False)
        End If
    End Sub

    ''' <summary>
    ''' Closes an open manager and returns False, or opens one and returns whether the user
    ''' accepted.
    ''' </summary>
    Public Shared Function ToggleManager() As Boolean
        If _Current Is Nothing Then
            Return OpenManager()
        Else
            CloseManager()
            Return False
        End If
    End Function

    Public Shared Sub CloseManager()
        If Not _Current Is Nothing Then
            ' Handlers are detached before the close dialog and Dispose, so no events arrive
            ' during teardown.
            RemoveHandler _Current.OnNodeUpdated, AddressOf doHamNotify
            RemoveHandler _Current.OnAddLog, AddressOf doAddLog

            Dim ccb As New formCloseHam
            ccb.ShowDialog()

            _Current.Dispose()
            _Current = Nothing

            Active = False
        End If
    End Sub



End Class
