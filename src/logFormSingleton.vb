''' <summary>
''' Hands out one log form, creating it on first use and replacing it with a new one after the
''' previous form is disposed or disposing.
''' </summary>
Public Class logFormSingleton
    Shared _Current As formLogfile

    Public Shared Function Current() As formLogfile
        If _Current Is Nothing Then
            _Current = New formLogfile
        Else
            If _Current.IsDisposed Or _Current.Disposing Then
                _Current.Dispose()
                _Current = Nothing
                GC.Collect()
                _Current = New formLogfile
            End If
        End If
        Return _Current
    End Function

End Class
