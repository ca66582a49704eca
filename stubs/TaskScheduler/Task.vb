' Stand-in for the TaskScheduler library's Task (see ScheduledTasks.vb): kept as "key=value" lines,
' one "Trigger=" line a trigger.
Imports System.IO
Imports System.Threading

Public Class Task
    Private ReadOnly file As String
    Public Property ApplicationName As String = ""
    Public Property Parameters As String = ""
    Public Property Flags As TaskFlags
    Public Property MaxRunTime As TimeSpan = TimeSpan.FromHours(72)
    Public Property Account As String = ""
    Public ReadOnly Property Triggers As New List(Of Trigger)

    Friend Sub New(ByVal jobFile As String, ByVal lines As String())
        file = jobFile
        For Each line As String In lines
            Dim kv() As String = line.Split(New Char() {"="c}, 2)
            Select Case kv(0)
                Case "ApplicationName" : ApplicationName = kv(1)
                Case "Parameters" : Parameters = kv(1)
                Case "Flags" : Flags = CType(CInt(kv(1)), TaskFlags)
                Case "MaxRunTime" : MaxRunTime = TimeSpan.FromTicks(CLng(kv(1)))
                Case "Account" : Account = kv(1)
                Case "Trigger" : Triggers.Add(Trigger.Parse(kv(1)))
            End Select
        Next
    End Sub

    ''' <summary>The task runs under this account; the password is not kept.</summary>
    Public Sub SetAccountInformation(ByVal accountName As String, ByVal password As String)
        Account = accountName
    End Sub

    ''' <summary>The earliest time a trigger fires from now; DateTime.MinValue when none will.</summary>
    Public ReadOnly Property NextRunTime As DateTime
        Get
            Dim times = Triggers.Select(Function(t) t.NextRun(DateTime.Now)).Where(Function(d) d <> DateTime.MinValue)
            Return If(times.Any(), times.Min(), DateTime.MinValue)
        End Get
    End Property

    ''' <summary>Starts the application with its parameters now, and ends it after MaxRunTime.</summary>
    Public Sub Run()
        Dim p As Process = Process.Start(ApplicationName.Replace("\"c, Path.DirectorySeparatorChar), Parameters)
        Dim limit As TimeSpan = MaxRunTime
        Dim watch As New Thread(Sub()
                                    If Not p.WaitForExit(CInt(Math.Min(limit.TotalMilliseconds, Integer.MaxValue))) Then p.Kill()
                                End Sub)
        watch.IsBackground = True
        watch.Start()
    End Sub

    Public Sub Save()
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Dim lines As New List(Of String) From {"ApplicationName=" & ApplicationName, "Parameters=" & Parameters,
            "Flags=" & CInt(Flags), "MaxRunTime=" & MaxRunTime.Ticks, "Account=" & Account}
        lines.AddRange(Triggers.Select(Function(t) "Trigger=" & t.Serialize()))
        IO.File.WriteAllLines(file, lines)
    End Sub

    Public Sub Close()
    End Sub
End Class
