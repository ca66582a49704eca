' Stand-in for the TaskScheduler library's triggers (see ScheduledTasks.vb): when each fires next,
' how it reads, and its line in the task file.
Imports System.Globalization

Public MustInherit Class Trigger
    Public Property StartHour As Integer
    Public Property StartMinute As Integer
    ''' <summary>The day the trigger was made; every-N-weeks counts weeks from it.</summary>
    Public Property BeginDate As Date = Date.Today

    Protected ReadOnly Property TimeText As String
        Get
            Return StartHour.ToString("00") & ":" & StartMinute.ToString("00")
        End Get
    End Property

    ''' <summary>The first time after now that the trigger fires, DateTime.MinValue when never.</summary>
    Friend Overridable Function NextRun(ByVal now As Date) As Date
        ' The search covers only the next 7 × 53 days. A trigger whose next firing lies further
        ' off, such as a weekly trigger with a long interval, gives DateTime.MinValue here, where
        ' Task Scheduler would still report that later date.
        For d As Integer = 0 To 7 * 53
            Dim day As Date = now.Date.AddDays(d)
            Dim at As Date = day.AddHours(StartHour).AddMinutes(StartMinute)
            If at > now AndAlso FiresOn(day) Then Return at
        Next
        Return DateTime.MinValue
    End Function

    Protected Overridable Function FiresOn(ByVal day As Date) As Boolean
        Return True
    End Function

    Friend MustOverride Function Serialize() As String

    Friend Shared Function Parse(ByVal text As String) As Trigger
        Dim f() As String = text.Split("|"c)
        Dim t As Trigger
        Select Case f(0)
            Case "Once" : t = New RunOnceTrigger(Date.Parse(f(4), CultureInfo.InvariantCulture))
            Case "Daily" : t = New DailyTrigger(0, 0)
            Case "Weekly" : t = New WeeklyTrigger(0, 0, CType(CShort(f(4)), DaysOfTheWeek), CShort(f(5)))
            Case Else : t = New MonthlyTrigger(0, 0, f(4).Split(","c).Select(Function(s) CInt(s)).ToArray())
        End Select
        t.StartHour = CInt(f(1))
        t.StartMinute = CInt(f(2))
        t.BeginDate = Date.Parse(f(3), CultureInfo.InvariantCulture)
        Return t
    End Function

    Protected Function Fields(ByVal kind As String, ByVal ParamArray more() As String) As String
        Return String.Join("|", New String() {kind, StartHour.ToString(), StartMinute.ToString(), BeginDate.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)}.Concat(more))
    End Function
End Class

Public Class RunOnceTrigger
    Inherits Trigger
    Public ReadOnly Property RunDate As Date
    Public Sub New(ByVal runTime As Date)
        RunDate = New Date(runTime.Year, runTime.Month, runTime.Day, runTime.Hour, runTime.Minute, 0)
        StartHour = runTime.Hour
        StartMinute = runTime.Minute
    End Sub
    Friend Overrides Function NextRun(ByVal now As Date) As Date
        Return If(RunDate > now, RunDate, DateTime.MinValue)
    End Function
    ''' <summary>
    ''' Each ToString here builds fixed Chinese wording. The library's triggers instead ask Task
    ''' Scheduler for the description, in the system's language.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return "在 " & RunDate.ToString("yyyy-MM-dd") & " 的 " & TimeText & " 运行一次"
    End Function
    Friend Overrides Function Serialize() As String
        Return Fields("Once", RunDate.ToString("yyyy-MM-dd HH:mm", CultureInfo.InvariantCulture))
    End Function
End Class

Public Class DailyTrigger
    Inherits Trigger
    Public Sub New(ByVal hour As Short, ByVal minutes As Short)
        StartHour = hour
        StartMinute = minutes
    End Sub
    Public Overrides Function ToString() As String
        Return "每天的 " & TimeText
    End Function
    Friend Overrides Function Serialize() As String
        Return Fields("Daily")
    End Function
End Class

Public Class WeeklyTrigger
    Inherits Trigger
    Public ReadOnly Property WeekDays As DaysOfTheWeek
    Public ReadOnly Property WeeksInterval As Short
    Public Sub New(ByVal hour As Short, ByVal minutes As Short, ByVal daysOfTheWeek As DaysOfTheWeek, ByVal weeksInterval As Short)
        StartHour = hour
        StartMinute = minutes
        WeekDays = daysOfTheWeek
        Me.WeeksInterval = weeksInterval
    End Sub
    ' Weeks run Sunday to Saturday; the week of BeginDate is the first.
    Protected Overrides Function FiresOn(ByVal day As Date) As Boolean
        Dim weeks As Integer = (day.AddDays(-day.DayOfWeek) - BeginDate.AddDays(-BeginDate.DayOfWeek)).Days \ 7
        Return (WeekDays And CType(1 << day.DayOfWeek, DaysOfTheWeek)) <> 0 AndAlso weeks Mod WeeksInterval = 0
    End Function
    Public Overrides Function ToString() As String
        Dim names() As String = {"星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六"}
        Dim days = Enumerable.Range(0, 7).Where(Function(i) (WeekDays And CType(1 << i, DaysOfTheWeek)) <> 0).Select(Function(i) names(i))
        Return "每 " & WeeksInterval & " 周的 " & String.Join("、", days) & " " & TimeText
    End Function
    Friend Overrides Function Serialize() As String
        Return Fields("Weekly", CShort(WeekDays).ToString(), WeeksInterval.ToString())
    End Function
End Class

Public Class MonthlyTrigger
    Inherits Trigger
    Public ReadOnly Property Days As Integer()
    Public Sub New(ByVal hour As Short, ByVal minutes As Short, ByVal daysOfMonth As Integer())
        StartHour = hour
        StartMinute = minutes
        Days = daysOfMonth
    End Sub
    Protected Overrides Function FiresOn(ByVal day As Date) As Boolean
        Return Days.Contains(day.Day)
    End Function
    Public Overrides Function ToString() As String
        Return "每月的 " & String.Join("、", Days) & " 号 " & TimeText
    End Function
    Friend Overrides Function Serialize() As String
        Return Fields("Monthly", String.Join(",", Days))
    End Function
End Class
