' Stand-in for the TaskScheduler library over Windows' Task Scheduler service (no COM here): the
' ScheduledTasks, Task and Trigger members that Shutdown calls. A task is a text file <name>.job in
' %WinDir%\Tasks, so a later start lists it; nothing runs a task at its time (that is the service's
' job), Task.Run starts it at once.
Imports System.IO

Public Class ScheduledTasks
    Implements IDisposable

    Friend Shared ReadOnly Property Folder As String
        Get
            Return Path.Combine(If(Environment.GetEnvironmentVariable("WINDIR"), ""), "Tasks")
        End Get
    End Property

    Friend Shared Function JobFile(ByVal name As String) As String
        If Not name.EndsWith(".job", StringComparison.OrdinalIgnoreCase) Then name &= ".job"
        Return Path.Combine(Folder, name)
    End Function

    ''' <summary>The saved tasks' file names, "name.job", in name order as Windows lists its Tasks folder.</summary>
    Public Function GetTaskNames() As String()
        If Not Directory.Exists(Folder) Then Return New String() {}
        Return Directory.GetFiles(Folder, "*.job").Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.OrdinalIgnoreCase).ToArray()
    End Function

    ''' <summary>The saved task, Nothing when there is none of that name.</summary>
    Public Function OpenTask(ByVal name As String) As Task
        If Not File.Exists(JobFile(name)) Then Return Nothing
        Return New Task(JobFile(name), File.ReadAllLines(JobFile(name)))
    End Function

    ''' <summary>A new task, saved by its Save; throws when a task of that name exists.</summary>
    Public Function CreateTask(ByVal name As String) As Task
        If File.Exists(JobFile(name)) Then Throw New ArgumentException("任务 " & name & " 已存在。")
        Return New Task(JobFile(name), New String() {})
    End Function

    Public Function DeleteTask(ByVal name As String) As Boolean
        If Not File.Exists(JobFile(name)) Then Return False
        File.Delete(JobFile(name))
        Return True
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

<Flags()> Public Enum DaysOfTheWeek As Short
    Sunday = 1
    Monday = 2
    Tuesday = 4
    Wednesday = 8
    Thursday = 16
    Friday = 32
    Saturday = 64
End Enum

<Flags()> Public Enum TaskFlags
    RunOnlyIfLoggedOn = &H2000
End Enum
