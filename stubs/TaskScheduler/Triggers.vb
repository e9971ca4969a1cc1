' Stand-in for the Windows Task Scheduler managed wrapper: the five trigger types with the next time
' each fires.
Imports System.Globalization

Namespace Microsoft.Win32.TaskScheduler

Public Class RepetitionPattern
    Public Property Interval As TimeSpan
    Public Property Duration As TimeSpan
End Class

Public MustInherit Class Trigger

    Public Property StartBoundary As DateTime = DateTime.Now
    Public Property EndBoundary As DateTime = DateTime.MaxValue
    Public ReadOnly Property Repetition As New RepetitionPattern

    ''' <summary>
    ''' Whether the trigger fires on this day, at the start boundary's time of day.
    ''' </summary>
    Protected MustOverride Function FiresOn(ByVal day As Date) As Boolean

    ''' <summary>
    ''' The first time after the given moment that the trigger fires, or DateTime.MinValue.
    ''' </summary>
    Public Overridable Function NextRunAfter(ByVal moment As DateTime) As DateTime
        Dim day As Date = If(moment.Date > StartBoundary.Date, moment.Date, StartBoundary.Date)
        ' Candidates are one per day at StartBoundary's time of day, for at most 800 days, so a
        ' later run gives DateTime.MinValue. Repetition is ignored here, so a repeating trigger
        ' gives only its first run each day, whereas Task Scheduler also fires at every
        ' Repetition.Interval within Repetition.Duration.
        For Each candidate As DateTime In Enumerable.Range(0, 800).Select(Function(offset) day.AddDays(offset) + StartBoundary.TimeOfDay)
            If candidate >= EndBoundary Then Exit For
            If candidate > moment AndAlso candidate >= StartBoundary AndAlso FiresOn(candidate.Date) Then Return candidate
        Next
        Return DateTime.MinValue
    End Function

    Protected Function Every() As String
        Dim text As String = ""
        If Repetition.Interval > TimeSpan.Zero Then text = ", repeating every " & Repetition.Interval.ToString() & If(Repetition.Duration > TimeSpan.Zero, " for " & Repetition.Duration.ToString(), " indefinitely")
        If EndBoundary < DateTime.MaxValue Then text &= ", until " & EndBoundary.ToString("d", CultureInfo.CurrentCulture)
        Return " at " & StartBoundary.ToString("t", CultureInfo.CurrentCulture) & text & ", starting " & StartBoundary.ToString("d", CultureInfo.CurrentCulture)
    End Function

    Protected Shared Function Names(Of T As Structure)(ByVal flags As Integer) As String
        Return String.Join(", ", [Enum].GetValues(GetType(T)).Cast(Of Object).Where(Function(value) CInt(value) <> 0 AndAlso (CInt(value) And (CInt(value) - 1)) = 0 AndAlso (flags And CInt(value)) <> 0).Select(Function(value) value.ToString()))
    End Function

End Class

Public Class TimeTrigger
    Inherits Trigger

    Protected Overrides Function FiresOn(ByVal day As Date) As Boolean
        Return day = StartBoundary.Date
    End Function

    Public Overrides Function ToString() As String
        Return "One time" & Every()
    End Function

End Class

Public Class DailyTrigger
    Inherits Trigger

    Public Property DaysInterval As Short = 1

    Protected Overrides Function FiresOn(ByVal day As Date) As Boolean
        Return (day - StartBoundary.Date).Days Mod DaysInterval = 0
    End Function

    Public Overrides Function ToString() As String
        Return "Daily, every " & DaysInterval & " day(s)" & Every()
    End Function

End Class

Public Class WeeklyTrigger
    Inherits Trigger

    Public Property DaysOfWeek As DaysOfTheWeek = DaysOfTheWeek.Sunday
    Public Property WeeksInterval As Short = 1

    Protected Overrides Function FiresOn(ByVal day As Date) As Boolean
        Dim weeks As Integer = (day.AddDays(-day.DayOfWeek) - StartBoundary.Date.AddDays(-StartBoundary.DayOfWeek)).Days \ 7
        Return (DaysOfWeek And CType(1 << day.DayOfWeek, DaysOfTheWeek)) <> 0 AndAlso weeks Mod WeeksInterval = 0
    End Function

    Public Overrides Function ToString() As String
        Return "Weekly, every " & WeeksInterval & " week(s) on " & Names(Of DaysOfTheWeek)(DaysOfWeek) & Every()
    End Function

End Class

Public Class MonthlyTrigger
    Inherits Trigger

    Public Property MonthsOfYear As MonthsOfTheYear = MonthsOfTheYear.AllMonths
    Public Property DaysOfMonth As Integer() = {1}
    Public Property RunOnLastDayOfMonth As Boolean

    Protected Overrides Function FiresOn(ByVal day As Date) As Boolean
        If (MonthsOfYear And CType(1 << (day.Month - 1), MonthsOfTheYear)) = 0 Then Return False
        Return DaysOfMonth.Contains(day.Day) OrElse (RunOnLastDayOfMonth AndAlso day.AddDays(1).Month <> day.Month)
    End Function

    Public Overrides Function ToString() As String
        Return "Monthly on day(s) " & String.Join(", ", DaysOfMonth) & If(RunOnLastDayOfMonth, ", last day", "") & " of " & Names(Of MonthsOfTheYear)(MonthsOfYear) & Every()
    End Function

End Class

Public Class MonthlyDOWTrigger
    Inherits Trigger

    Public Property MonthsOfYear As MonthsOfTheYear = MonthsOfTheYear.AllMonths
    Public Property DaysOfWeek As DaysOfTheWeek = DaysOfTheWeek.Sunday
    Public Property WeeksOfMonth As WhichWeek = WhichWeek.FirstWeek

    Protected Overrides Function FiresOn(ByVal day As Date) As Boolean
        If (MonthsOfYear And CType(1 << (day.Month - 1), MonthsOfTheYear)) = 0 Then Return False
        If (DaysOfWeek And CType(1 << day.DayOfWeek, DaysOfTheWeek)) = 0 Then Return False
        Dim week As WhichWeek = CType(1 << ((day.Day - 1) \ 7), WhichWeek)
        Return (WeeksOfMonth And week) <> 0 OrElse ((WeeksOfMonth And WhichWeek.LastWeek) <> 0 AndAlso day.AddDays(7).Month <> day.Month)
    End Function

    Public Overrides Function ToString() As String
        Return "Monthly on the " & Names(Of WhichWeek)(WeeksOfMonth) & " " & Names(Of DaysOfTheWeek)(DaysOfWeek) & " of " & Names(Of MonthsOfTheYear)(MonthsOfYear) & Every()
    End Function

End Class

End Namespace
