''' <summary>
''' Pairs a keycode with the script file it runs. Dispose only sets the flag, since nothing here
''' holds resources.
''' </summary>
Public Class clientKeycode
    Implements IDisposable

    Public keycode As String
    Public scriptFile As String

    Public Sub New(ByVal vKeyCode As String, ByVal vScriptFile As String)
        keycode = vKeyCode
        scriptFile = vScriptFile
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
    End Sub
#End Region

End Class
