''' <summary>
''' Decides whether a timed task fires at a given moment. GetStartDateTime joins StartDate's day
''' with StartTime's clock time, and GetEndDateTime does the same for a DateRange end. The month and
''' weekday checks filter by the recurrence flags. isDue combines all of these at whole-second
''' resolution. By default every month and weekday is enabled, and the dates and times take the
''' construction moment.
''' </summary>
Public Class TimedSchedule

    Public TimedScheduleType As TimedScheduleTypes = TimedScheduleTypes.OneTime
    ''' <summary>
    ''' Now is evaluated when each instance is created, so defaults differ between instances.
    ''' </summary>
    Public StartDate As Date = Now
    Public EndDate As Date = Now.AddDays(1)


    Public MonthlyRecurrenceJan As Boolean = True
    Public MonthlyRecurrenceFeb As Boolean = True
    Public MonthlyRecurrenceMar As Boolean = True
    Public MonthlyRecurrenceApr As Boolean = True
    Public MonthlyRecurrenceMay As Boolean = True
    Public MonthlyRecurrenceJun As Boolean = True
    Public MonthlyRecurrenceJul As Boolean = True
    Public MonthlyRecurrenceAug As Boolean = True
    Public MonthlyRecurrenceSep As Boolean = True
    Public MonthlyRecurrenceOct As Boolean = True
    Public MonthlyRecurrenceNov As Boolean = True
    Public MonthlyRecurrenceDec As Boolean = True

    Public DailyRecurrenceSun As Boolean = True
    Public DailyRecurrenceMon As Boolean = True
    Public DailyRecurrenceTue As Boolean = True
    Public DailyRecurrenceWed As Boolean = True
    Public DailyRecurrenceThu As Boolean = True
    Public DailyRecurrenceFri As Boolean = True
    Public DailyRecurrenceSat As Boolean = True

    ''' <summary>
    ''' Only the hour, minute and second of StartTime and EndTime are used.
    ''' </summary>
    Public StartTime As Date = Now
    Public RepeatEveryHour As Boolean = False
    Public EndTime As Date = Now


    ''' <summary>
    ''' Only Monthly schedules filter by month; for example, a Monthly schedule with
    ''' MonthlyRecurrenceFeb False returns False for any February date.
    ''' </summary>
    Function runScheduledTaskThisMonth(ByVal testDate As Date) As Boolean

        Dim res As Boolean = False
        Select Case Me.TimedScheduleType
            Case Is = TimedScheduleTypes.Monthly

                Select Case testDate.Month
                    Case Is = 1 : res = Me.MonthlyRecurrenceJan
                    Case Is = 2 : res = Me.MonthlyRecurrenceFeb
                    Case Is = 3 : res = Me.MonthlyRecurrenceMar
                    Case Is = 4 : res = Me.MonthlyRecurrenceApr
                    Case Is = 5 : res = Me.MonthlyRecurrenceMay
                    Case Is = 6 : res = Me.MonthlyRecurrenceJun
                    Case Is = 7 : res = Me.MonthlyRecurrenceJul
                    Case Is = 8 : res = Me.MonthlyRecurrenceAug
                    Case Is = 9 : res = Me.MonthlyRecurrenceSep
                    Case Is = 10 : res = Me.MonthlyRecurrenceOct
                    Case Is = 11 : res = Me.MonthlyRecurrenceNov
                    Case Is = 12 : res = Me.MonthlyRecurrenceDec
                End Select

            Case Else
                'If task is not of recurrence type monthly, then don't even bother about matching months...
                res = True

        End Select

        Return res
    End Function

    ''' <summary>
    ''' OneTime always passes; every other type, including Monthly and DateRange, is filtered by
    ''' weekday.
    ''' </summary>
    Function runScheduledTaskThisDay(ByVal testDate As Date) As Boolean
        Dim res As Boolean = False

        Select Case Me.TimedScheduleType
            Case Is = TimedScheduleTypes.OneTime 'One time tasks will run today
                res = True

            Case Else
                Select Case testDate.DayOfWeek
                    Case Is = DayOfWeek.Sunday : res = Me.DailyRecurrenceSun
                    Case Is = DayOfWeek.Monday : res = Me.DailyRecurrenceMon
                    Case Is = DayOfWeek.Tuesday : res = Me.DailyRecurrenceTue
                    Case Is = DayOfWeek.Wednesday : res = Me.DailyRecurrenceWed
                    Case Is = DayOfWeek.Thursday : res = Me.DailyRecurrenceThu
                    Case Is = DayOfWeek.Friday : res = Me.DailyRecurrenceFri
                    Case Is = DayOfWeek.Saturday : res = Me.DailyRecurrenceSat
                End Select

        End Select

        Return res

    End Function


    Function GetStartDateTime() As DateTime
        ' Milliseconds are dropped; for example, StartTime 09:30:15 on StartDate's day gives that
        ' day at 09:30:15.000.
        Dim td As New Date(Me.StartDate.Year, Me.StartDate.Month, Me.StartDate.Day, Me.StartTime.Hour, Me.StartTime.Minute, Me.StartTime.Second, 0)
        Return td
    End Function

    ''' <summary>
    ''' True in the second the schedule fires: a OneTime schedule at its start; the others at
    ''' StartTime (and every hour up to EndTime with RepeatEveryHour) on their months and weekdays,
    ''' from StartDate on, until the end of a DateRange.
    ''' </summary>
    Function isDue(ByVal testDate As Date) As Boolean
        ' Truncates to the whole second, so 09:30:15.700 becomes 09:30:15 and a test time matches
        ' anywhere within that second.
        testDate = testDate.AddTicks(-(testDate.Ticks Mod TimeSpan.TicksPerSecond))
        If Me.TimedScheduleType = TimedScheduleTypes.OneTime Then Return testDate = Me.GetStartDateTime
        ' The start is compared at midnight of the start day, so any time on that day passes this
        ' check; DateRange schedules also stop after their end.
        If testDate < Me.GetStartDateTime.Date Or (Me.TimedScheduleType = TimedScheduleTypes.DateRange And testDate > Me.GetEndDateTime) Then Return False
        If Not (Me.runScheduledTaskThisMonth(testDate) And Me.runScheduledTaskThisDay(testDate)) Then Return False
        Dim t As TimeSpan = testDate.TimeOfDay
        Dim s As TimeSpan = Me.GetStartDateTime.TimeOfDay
        ' For example, start 09:30:15 and end 12:00:00 fire at 09:30:15, 10:30:15 and 11:30:15,
        ' but not at 12:30:15.
        If Me.RepeatEveryHour Then Return t >= s And t <= New TimeSpan(Me.EndTime.Hour, Me.EndTime.Minute, Me.EndTime.Second) And t.Minutes = s.Minutes And t.Seconds = s.Seconds
        Return t = s
    End Function

    ''' <summary>
    ''' Without RepeatEveryHour a DateRange ends at midnight starting EndDate, so isDue rejects any
    ''' later time on EndDate itself; other types return the start.
    ''' </summary>
    Function GetEndDateTime() As DateTime
        Select Case Me.TimedScheduleType
            Case Is = TimedScheduleTypes.DateRange
                Dim hour As Integer = 0
                Dim minute As Integer = 0
                Dim second As Integer = 0
                If Me.RepeatEveryHour Then
                    hour = Me.EndTime.Hour
                    minute = Me.EndTime.Minute
                    second = Me.EndTime.Second
                End If

                Dim td As New Date(Me.EndDate.Year, Me.EndDate.Month, Me.EndDate.Day, hour, minute, second, 0)
                Return td

            Case Else
                Return Me.GetStartDateTime
        End Select
    End Function


End Class
