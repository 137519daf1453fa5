''' <summary>
''' Holds a named figure with total, last-month and this-month values; difference returns the
''' relative change, so 50 to 75 gives 0.5, a zero last month gives 1, and equal months give 0.
''' </summary>
Public Class kpiLine
    Public Property name As String
    Public Property totalValue As Single
    Public Property lastMonthValue As Single
    Public Property thisMonthValue As Single

    Function difference() As Single
        Dim thisValue As Single = thisMonthValue
        Dim lastValue As Single = lastMonthValue
        Dim returnValue As Single = 0

        If lastValue = 0 Then returnValue = 1 Else returnValue = (thisValue - lastValue) / lastValue
        If lastValue = thisValue Then returnValue = 0
        Return returnValue
    End Function

End Class
