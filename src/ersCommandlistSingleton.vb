''' <summary>
''' Keeps one shared ersCommand list that Current creates on first read, so Current must be read
''' before SortList. SortList drops a Nothing first entry and then replaces the list with a copy
''' ordered by transferSequence. Callers that already hold the earlier list keep its old order.
''' </summary>
Public Class ersCommandlistSingleton
    Private Shared _Current As List(Of ersCommand)

    Public Shared ReadOnly Property Current() As List(Of ersCommand)
        Get
            If _Current Is Nothing Then
                _Current = New List(Of ersCommand)
            End If
            Return _Current
        End Get
    End Property

    Public Shared Sub SortList()
        If _Current.Count > 0 Then
            If _Current.Item(0) Is Nothing Then
                _Current.RemoveAt(0)
            End If
        End If

        ' Any exception during ordering is swallowed, and the list stays as it was apart from the
        ' removed first entry.
        Try
            'sort list
            _Current = _Current.OrderBy(Function(x) x.transferSequence).ToList

        Catch ex As Exception

        End Try
    End Sub

End Class
