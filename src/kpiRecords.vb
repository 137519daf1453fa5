Public Enum kpiRoomResult
    ''' <summary>
    ''' Unfinished is 0, so a record built without a result reads as unfinished.
    ''' </summary>
    Unfinished = 0
    Win = 1
    Lose = 2
    ''' <summary>
    ''' InstaLose is counted only in "Games played", not in the won, lost or unfinished lines.
    ''' </summary>
    InstaLose = 3
End Enum

Public Class kpiRecord
    'Standart
    Public Property ID As String
    Public Property recordCreated As DateTime
    Public Property recordLastModified As DateTime

    'Away & preper
    Public Property roomGUID As Guid
    Public Property roomName As String

    'Start
    Public Property numberOfPlayers As Integer
    Public Property roomStartTime As DateTime

    'Finish
    Public Property roomStopTime As DateTime
    Public Property roomResult As kpiRoomResult

    'Custom
    Public Property customValue1 As Object
    Public Property customValue2 As Object
    Public Property customValue3 As Object
    Public Property customValue4 As Object
    Public Property customValue5 As Object
    Public Property customValue6 As Object
    Public Property customValue7 As Object
    Public Property customValue8 As Object
    Public Property customValue9 As Object

    'New from File
    Public Sub New()
    End Sub

    'New from Away
    Public Sub New(rGUID As Guid, rName As String)
        ID = Guid.NewGuid.ToString
        roomGUID = rGUID
        roomName = rName
        recordCreated = Now
        roomResult = kpiRoomResult.Unfinished
        Update()
    End Sub

    'Start
    Public Sub StartRoom()
        roomStartTime = Now
        Update()
    End Sub

    'Finish
    Public Sub FinishRoom(r As kpiRoomResult)
        roomStopTime = Now
        roomResult = r
        Update()
    End Sub

    ''' <summary>
    ''' Only slots 1 to 9 are stored; any other number is ignored. This method does not change
    ''' recordLastModified.
    ''' </summary>
    Public Sub updateCustomVariable(sKpiSlot As Integer, sVarValue As Object)
        Select Case sKpiSlot
            Case 1
                customValue1 = sVarValue
            Case 2
                customValue2 = sVarValue
            Case 3
                customValue3 = sVarValue
            Case 4
                customValue4 = sVarValue
            Case 5
                customValue5 = sVarValue
            Case 6
                customValue6 = sVarValue
            Case 7
                customValue7 = sVarValue
            Case 8
                customValue8 = sVarValue
            Case 9
                customValue9 = sVarValue
        End Select
    End Sub

    Public Sub Update()
        recordLastModified = Now

    End Sub

    ''' <summary>
    ''' Whole minutes from start to stop, rounded down, so 59 min 50 s gives 59. A record that was
    ''' started but not finished still has its stop time at DateTime.MinValue, so the span is
    ''' negative and the result is 0. A record that was never started or stopped also gives 0.
    ''' </summary>
    Public Function roomElapsedMinutes() As Integer
        Dim retInt As Integer = 0
        Try
            Dim ts As TimeSpan = roomStopTime - roomStartTime
            If ts.TotalMinutes > 0 Then
                retInt = CInt(Math.Floor(ts.TotalMinutes))
            End If
        Catch
        End Try
        Return retInt
    End Function

End Class

<Serializable> Public Class kpiRecords
    Public Property recs As New List(Of kpiRecord)


    Public Sub New()
    End Sub

    ''' <summary>
    ''' Returns six lines in this fixed order; the first three are counts and the last two are
    ''' minutes.
    ''' </summary>
    Public Function getKpiCollection() As List(Of kpiLine)
        Dim retList As New List(Of kpiLine)
        retList.Add(getKpi_SessionCount)
        retList.Add(getKpi_WinCount)
        retList.Add(getKpi_LoseCount)
        retList.Add(getKpi_UnfinishedCount)
        retList.Add(getKpi_PlayingTimeAverage)
        retList.Add(getKpi_PlayingTimeSum)
        Return retList
    End Function

    Private Function getFirstDayOfLastMonth() As Date
        ' AddMonths(-1) keeps the month right at month ends: 31 March gives 28 or 29 February.
        Dim myDat As Date = DateTime.Now.AddMonths(-1)
        Return getFirstDayOfMonth(myDat.Year, myDat.Month)
    End Function

    Private Function getFirstDayOfThisMonth() As Date
        Dim myDat As Date = DateTime.Now()
        Return getFirstDayOfMonth(myDat.Year, myDat.Month)
    End Function

    Private Function getFirstDayOfMonth(yy As Integer, mm As Integer) As Date
        Dim myDat As Date = New DateTime(yy, mm, 1)
        Return myDat
    End Function

    Private Function getKpi_SessionCount() As kpiLine
        Dim kpiL As New kpiLine()
        kpiL.name = "Games played"
        kpiL.totalValue = recs.Count
        ' The last month runs from its first day up to, but not including, the first day of this
        ' month. On 15 March that is 1 Feb to 1 Mar. Records with no start time never fall in a
        ' month window, yet they count in the total.
        kpiL.lastMonthValue = recs.Where(Function(x) x.roomStartTime >= getFirstDayOfLastMonth() And x.roomStartTime < getFirstDayOfThisMonth()).Count
        kpiL.thisMonthValue = recs.Where(Function(x) x.roomStartTime >= getFirstDayOfThisMonth()).Count
        Return kpiL
    End Function

    Private Function getKpi_WinCount() As kpiLine
        Dim kpiL As New kpiLine()
        kpiL.name = "Games won"
        kpiL.totalValue = recs.Where(Function(x) x.roomResult = kpiRoomResult.Win).Count
        kpiL.lastMonthValue = recs.Where(Function(x) x.roomResult = kpiRoomResult.Win And x.roomStartTime >= getFirstDayOfLastMonth() And x.roomStartTime < getFirstDayOfThisMonth()).Count
        kpiL.thisMonthValue = recs.Where(Function(x) x.roomResult = kpiRoomResult.Win And x.roomStartTime >= getFirstDayOfThisMonth()).Count
        Return kpiL
    End Function

    Private Function getKpi_LoseCount() As kpiLine
        Dim kpiL As New kpiLine()
        kpiL.name = "Games lost"
        kpiL.totalValue = recs.Where(Function(x) x.roomResult = kpiRoomResult.Lose).Count
        kpiL.lastMonthValue = recs.Where(Function(x) x.roomResult = kpiRoomResult.Lose And x.roomStartTime >= getFirstDayOfLastMonth() And x.roomStartTime < getFirstDayOfThisMonth()).Count
        kpiL.thisMonthValue = recs.Where(Function(x) x.roomResult = kpiRoomResult.Lose And x.roomStartTime >= getFirstDayOfThisMonth()).Count
        Return kpiL
    End Function

    Private Function getKpi_UnfinishedCount() As kpiLine
        Dim kpiL As New kpiLine()
        kpiL.name = "Games not finished"
        kpiL.totalValue = recs.Where(Function(x) x.roomResult = kpiRoomResult.Unfinished).Count
        kpiL.lastMonthValue = recs.Where(Function(x) x.roomResult = kpiRoomResult.Unfinished And x.roomStartTime >= getFirstDayOfLastMonth() And x.roomStartTime < getFirstDayOfThisMonth()).Count
        kpiL.thisMonthValue = recs.Where(Function(x) x.roomResult = kpiRoomResult.Unfinished And x.roomStartTime >= getFirstDayOfThisMonth()).Count
        Return kpiL
    End Function

    Private Function getKpi_PlayingTimeAverage() As kpiLine
        Dim kpiL As New kpiLine()
        kpiL.name = "Average playing time (min)"
        ' DefaultIfEmpty makes an empty list average to 0 instead of throwing. Unfinished games
        ' add 0 minutes and still count in the divisor: 60 and 0 average to 30.
        kpiL.totalValue = CSng(recs.Select(Function(x) x.roomElapsedMinutes).DefaultIfEmpty.Average)
        kpiL.lastMonthValue = CSng(recs.Where(Function(y) y.roomStartTime >= getFirstDayOfLastMonth() And y.roomStartTime < getFirstDayOfThisMonth()).Select(Function(x) x.roomElapsedMinutes).DefaultIfEmpty.Average)
        kpiL.thisMonthValue = CSng(recs.Where(Function(y) y.roomStartTime >= getFirstDayOfThisMonth()).Select(Function(x) x.roomElapsedMinutes).DefaultIfEmpty.Average)
        Return kpiL
    End Function

    Private Function getKpi_PlayingTimeSum() As kpiLine
        Dim kpiL As New kpiLine()
        kpiL.name = "Total playing time (min)"
        ' DefaultIfEmpty gives a sum of 0 when no record matches.
        kpiL.totalValue = recs.Select(Function(x) x.roomElapsedMinutes).DefaultIfEmpty.Sum
        kpiL.lastMonthValue = recs.Where(Function(y) y.roomStartTime >= getFirstDayOfLastMonth() And y.roomStartTime < getFirstDayOfThisMonth()).Select(Function(x) x.roomElapsedMinutes).DefaultIfEmpty.Sum
        kpiL.thisMonthValue = recs.Where(Function(y) y.roomStartTime >= getFirstDayOfThisMonth()).Select(Function(x) x.roomElapsedMinutes).DefaultIfEmpty.Sum
        Return kpiL
    End Function

    Private Function getKpi_NumberOfPlayers() As kpiLine
        Dim kpiL As New kpiLine()
        kpiL.name = "Total number of players"
        kpiL.totalValue = recs.Select(Function(x) x.numberOfPlayers).DefaultIfEmpty.Sum
        kpiL.lastMonthValue = recs.Where(Function(y) y.roomStartTime >= getFirstDayOfLastMonth() And y.roomStartTime < getFirstDayOfThisMonth()).Select(Function(x) x.numberOfPlayers).DefaultIfEmpty.Sum
        kpiL.thisMonthValue = recs.Where(Function(y) y.roomStartTime >= getFirstDayOfThisMonth()).Select(Function(x) x.numberOfPlayers).DefaultIfEmpty.Sum
        Return kpiL
    End Function

End Class
