Public Class AudioLevelInstruction

    ''' <summary>
    ''' Channel 0 = default system audio
    ''' </summary>
    ''' <returns></returns>
    Public Property channel As Integer
    Public Property volume As Integer
    Public Property duration As Integer

    Public Sub New()
        channel = 0
        volume = 0
        duration = 0
    End Sub

End Class
