Public Class sessionRecord
    Public Property ID() As String
    Public Property recordCreated() As DateTime
    Public Property recordLastModified() As DateTime
    Public Property roomGUID() As Guid
    Public Property roomName() As String
    Public Property numberOfPlayers() As Integer
    Public Property roomStartTime() As DateTime
    Public Property roomStopTime() As DateTime
    Public Property roomResult() As sessionRoomResult
    Public Property customValue1() As Object
    Public Property customValue2() As Object
    Public Property customValue3() As Object
    Public Property customValue4() As Object
    Public Property customValue5() As Object
    Public Property customValue6() As Object
    Public Property customValue7() As Object
    Public Property customValue8() As Object
    Public Property customValue9() As Object
    Public Property additionalSessionValues() As New List(Of additionalSessionValue)

    Public Sub New()

    End Sub

    Public Sub New(ByVal rGUID As Guid, ByVal rName As String)
        ID = Guid.NewGuid().ToString()
        roomGUID = rGUID
        roomName = rName
        recordCreated = Now()
        ' New records count as unfinished until FinishRoom sets a result.
        roomResult = sessionRoomResult.Unfinished
        Update()
    End Sub

    Public Sub StartRoom()
        roomStartTime = Now()
        Update()
    End Sub

    ''' <summary>
    ''' Nothing checks that StartRoom ran first or that a result was already set. A second call
    ''' overwrites the stop time and the result.
    ''' </summary>
    Public Sub FinishRoom(r As sessionRoomResult)
        roomStopTime = Now()
        roomResult = r
        Update()
    End Sub

    ''' <summary>
    ''' Only slots 1 to 9 are stored; any other slot number is ignored. Unlike the other setters,
    ''' this does not call Update, so recordLastModified stays as it was.
    ''' </summary>
    Public Sub updateCustomVariable(ByVal sKpiSlot As Integer, ByVal sVarValue As Object)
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

    Public Sub increaseScriptCountStats(ByVal scriptGUID As String)
        Dim tmpRh As roomHint
        tmpRh = localRoomSingleton.Current.GetRhWithGUID(scriptGUID)

        ' A GUID with no matching hint records nothing.
        If tmpRh Is Nothing Then Exit Sub

        Dim isAlreadyIn As Boolean = False
        ' Names match without regard to case, so "Clue" and "CLUE" share one counter. The loop
        ' does not stop at the first match.
        For i As Integer = 0 To additionalSessionValues.Count - 1
            If additionalSessionValues(i).Name.ToUpper() = tmpRh.Name.ToUpper() Then
                isAlreadyIn = True
                ' A new object is stored in the slot rather than changing the found one.
                Dim tmpAddValue As New additionalSessionValue
                tmpAddValue.Name = additionalSessionValues(i).Name
                tmpAddValue.Value = additionalSessionValues(i).Value + 1
                additionalSessionValues(i) = tmpAddValue
            End If
        Next

        ' Only added when no name matched, so each run of this method adds at most one entry.
        If Not isAlreadyIn Then
            Dim tmpAddValue As New additionalSessionValue
            tmpAddValue.Name = tmpRh.Name
            tmpAddValue.Value = 1
            additionalSessionValues.Add(tmpAddValue)
        End If
    End Sub

    ''' <summary>
    ''' Stamps the last-change time. The constructor, StartRoom and FinishRoom all end with this.
    ''' </summary>
    Public Sub Update()
        recordLastModified = Now()
    End Sub

    ''' <summary>
    ''' Returns 0 whenever the span is zero or negative, e.g. a game that was started but never
    ''' finished still has a default stop time earlier than its start. The Catch also turns any
    ''' failure into 0.
    ''' </summary>
    Public Function roomElapsedMinutes() As Integer
        Dim retVal As Integer = 0

        Try
            Dim tmpTimeSpan As TimeSpan = roomStopTime - roomStartTime
            ' Such 0 values still go into the averages and sums, so games of 30 min and 0 min
            ' average to 15.
            If tmpTimeSpan.TotalMinutes >= 1 Then
                retVal = CInt(Math.Floor(tmpTimeSpan.TotalMinutes))
            End If
        Catch

        End Try

        Return retVal
    End Function
End Class

<Serializable> Public Class sessionRecords
    Public Property sessionRecordItems() As New List(Of sessionRecord)

    Public Sub New()
    End Sub

    Public Function getSessionValueCollection() As List(Of sessionValueLine)
        Dim retVal As New List(Of sessionValueLine)

        ' Emits one line per hint counter per game, so games with no counters add no lines.
        ' gameDate is the start time.
        For Each tmpRec As sessionRecord In sessionRecordItems
            For Each addVal As additionalSessionValue In tmpRec.additionalSessionValues
                Dim newValueLine As New sessionValueLine
                newValueLine.gameID = tmpRec.ID
                newValueLine.roomGUID = tmpRec.roomGUID
                newValueLine.roomName = tmpRec.roomName
                newValueLine.gameDate = tmpRec.roomStartTime
                newValueLine.roomResult = tmpRec.roomResult
                newValueLine.valueName = addVal.Name
                newValueLine.value = addVal.Value

                retVal.Add(newValueLine)
            Next
        Next

        Return retVal
    End Function

    ''' <summary>
    ''' The lines come back in this fixed order: count, won, lost, unfinished, average time, total
    ''' time.
    ''' </summary>
    Public Function getKpiCollection() As List(Of kpiLine)
        Dim retVal As New List(Of kpiLine)

        retVal.Add(getKpi_SessionCount())
        retVal.Add(getKpi_WinCount())
        retVal.Add(getKpi_LoseCount())
        retVal.Add(getKpi_UnfinishedCount())
        retVal.Add(getKpi_PlayingTimeAverage())
        retVal.Add(getKpi_PlayingTimeSum())

        Return retVal
    End Function

    Private Function getFirstDayOfLastMonth() As Date
        ' AddMonths keeps a valid day, so on March 31 this gives a February date and then February
        ' 1. In January it gives December 1 of the previous year.
        Dim tmpDate As Date = Date.Now.AddMonths(-1)
        Return getFirstDayOfMonth(tmpDate.Year, tmpDate.Month)
    End Function

    Private Function getFirstDayOfThisMonth() As Date
        Dim tmpDate As Date = Date.Now
        Return getFirstDayOfMonth(tmpDate.Year, tmpDate.Month)
    End Function

    Private Function getFirstDayOfMonth(ByVal yy As Integer, ByVal mm As Integer) As Date
        Return New Date(yy, mm, 1)
    End Function

    Private Function getKpi_SessionCount() As kpiLine
        Dim retVal As New kpiLine

        retVal.name = "Games played"
        retVal.totalValue = sessionRecordItems.Count
        ' Last month is the half-open range from its first day up to, but not including, the first
        ' day of this month. This month has no upper bound, so any later start time also counts
        ' here. Records with no start time fall in neither window but still count in the total.
        retVal.lastMonthValue = (From x In sessionRecordItems
                                Where x.roomStartTime >= getFirstDayOfLastMonth() And
                                    x.roomStartTime < getFirstDayOfThisMonth()).Count
        retVal.thisMonthValue = (From x In sessionRecordItems
                                Where x.roomStartTime >= getFirstDayOfThisMonth()).Count

        Return retVal
    End Function
    Private Function getKpi_WinCount() As kpiLine
        Dim retVal As New kpiLine

        retVal.name = "Games won"
        retVal.totalValue = (From x In sessionRecordItems
                                Where x.roomResult = sessionRoomResult.Win).Count
        retVal.lastMonthValue = (From x In sessionRecordItems
                                Where x.roomResult = sessionRoomResult.Win And
                                    x.roomStartTime >= getFirstDayOfLastMonth() And
                                    x.roomStartTime < getFirstDayOfThisMonth()).Count
        retVal.thisMonthValue = (From x In sessionRecordItems
                                Where x.roomResult = sessionRoomResult.Win And
                                    x.roomStartTime >= getFirstDayOfThisMonth()).Count

        Return retVal
    End Function
    Private Function getKpi_LoseCount() As kpiLine
        Dim retVal As New kpiLine

        retVal.name = "Games lost"
        retVal.totalValue = (From x In sessionRecordItems
                                Where x.roomResult = sessionRoomResult.Lose).Count
        retVal.lastMonthValue = (From x In sessionRecordItems
                                Where x.roomResult = sessionRoomResult.Lose And
                                    x.roomStartTime >= getFirstDayOfLastMonth() And
                                    x.roomStartTime < getFirstDayOfThisMonth()).Count
        retVal.thisMonthValue = (From x In sessionRecordItems
                                Where x.roomResult = sessionRoomResult.Lose And
                                    x.roomStartTime >= getFirstDayOfThisMonth()).Count

        Return retVal
    End Function
    Private Function getKpi_UnfinishedCount() As kpiLine
        Dim retVal As New kpiLine

        retVal.name = "Games not finished"
        retVal.totalValue = (From x In sessionRecordItems
                                Where x.roomResult = sessionRoomResult.Unfinished).Count
        retVal.lastMonthValue = (From x In sessionRecordItems
                                Where x.roomResult = sessionRoomResult.Unfinished And
                                    x.roomStartTime >= getFirstDayOfLastMonth() And
                                    x.roomStartTime < getFirstDayOfThisMonth()).Count
        retVal.thisMonthValue = (From x In sessionRecordItems
                                Where x.roomResult = sessionRoomResult.Unfinished And
                                    x.roomStartTime >= getFirstDayOfThisMonth()).Count

        Return retVal
    End Function

    Private Function getKpi_PlayingTimeAverage() As kpiLine
        Dim retVal As New kpiLine

        retVal.name = "Average playing time (min)"
        ' DefaultIfEmpty adds a single 0 when there are no games, so the result is 0 rather than
        ' Average throwing on an empty sequence.
        retVal.totalValue = (From x In sessionRecordItems Select x.roomElapsedMinutes()).DefaultIfEmpty().Average
        retVal.lastMonthValue = (From x In sessionRecordItems Where x.roomStartTime >= getFirstDayOfLastMonth() And
                                    x.roomStartTime < getFirstDayOfThisMonth() Select x.roomElapsedMinutes()).DefaultIfEmpty().Average
        retVal.thisMonthValue = (From x In sessionRecordItems Where x.roomStartTime >= getFirstDayOfThisMonth() Select x.roomElapsedMinutes()).DefaultIfEmpty().Average

        Return retVal
    End Function

    Private Function getKpi_PlayingTimeSum() As kpiLine
        Dim retVal As New kpiLine

        retVal.name = "Total playing time (min)"
        ' Sum of an empty sequence is already 0, so DefaultIfEmpty does not change the result
        ' here.
        retVal.totalValue = (From x In sessionRecordItems Select x.roomElapsedMinutes()).DefaultIfEmpty().Sum
        retVal.lastMonthValue = (From x In sessionRecordItems Where x.roomStartTime >= getFirstDayOfLastMonth() And
                                    x.roomStartTime < getFirstDayOfThisMonth() Select x.roomElapsedMinutes()).DefaultIfEmpty().Sum
        retVal.thisMonthValue = (From x In sessionRecordItems Where x.roomStartTime >= getFirstDayOfThisMonth() Select x.roomElapsedMinutes()).DefaultIfEmpty().Sum

        Return retVal
    End Function

    Private Function getKpi_NumberOfPlayers() As kpiLine
        Dim retVal As New kpiLine

        retVal.name = "Total number of players"
        retVal.totalValue = (From x In sessionRecordItems Select x.numberOfPlayers).DefaultIfEmpty().Sum
        retVal.lastMonthValue = (From x In sessionRecordItems Where x.roomStartTime >= getFirstDayOfLastMonth() And
                                    x.roomStartTime < getFirstDayOfThisMonth() Select x.numberOfPlayers).DefaultIfEmpty().Sum
        retVal.thisMonthValue = (From x In sessionRecordItems Where x.roomStartTime >= getFirstDayOfThisMonth() Select x.numberOfPlayers).DefaultIfEmpty().Sum

        Return retVal
    End Function
End Class

Public Class additionalSessionValue
    Public Property Name() As String
    Public Property Value() As Integer
    Public Sub New()
        Name = ""
        Value = 0
    End Sub
End Class
