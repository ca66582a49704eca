Imports System.Reflection
Imports Microsoft.Win32
Imports Shutdown

' What the Shutdown wizard does, driven as a user would through frmShutDownMain's own wizard: its
' buttons, its controls and the message boxes it shows. Tasks are read back from the Tasks folder.
Public Class ShutdownTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own form, shown in the
    ''' constructor and disposed in Dispose.
    ''' </summary>
    Private ReadOnly frm As frmShutDownMain
    Private ReadOnly tasks As New TaskScheduler.ScheduledTasks
    ''' <summary>
    ''' Tomorrow at 22:00, which is always in the future when the test runs.
    ''' </summary>
    Private ReadOnly tomorrow As Date = Date.Today.AddDays(1).AddHours(22)

    Public Sub New()
        ' Deleting every existing task keeps names from clashing and lets the view page start
        ' empty.
        For Each name As String In tasks.GetTaskNames()
            tasks.DeleteTask(name)
        Next
        ' Both services are marked running, so creating a task does not stop at starting them.
        SetService("Event Log", 4)
        SetService("Task Scheduler", 4)
        frm = New frmShutDownMain
        frm.Show()
        ' DoEvents lets the shown form handle its pending messages before the test drives it.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
    End Sub

#Region " 辅助 "

    ' A service key with Start Automatic and this running state (1 stopped, 4 running).
    Private Shared Sub SetService(ByVal name As String, ByVal status As Integer)
        ' Every service key gets Start 2; the tests vary only Status.
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Services\" & name)
            key.SetValue("Start", 2)
            key.SetValue("Status", status)
        End Using
    End Sub

    Private Shared Function ServiceStatus(ByVal name As String) As Integer
        ' Reads back the state that EnableTaskScheduler leaves.
        Return CInt(Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\" & name).GetValue("Status"))
    End Function

    Private Shared Function FindButton(ByVal parent As Control, ByVal text As String) As Button
        ' Searches depth first and returns the first visible button with this text.
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text = text AndAlso c.Visible Then Return CType(c, Button)
            Dim found As Button = FindButton(c, text)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ' Clicks a shown button of the form; each message box this opens is answered with the button
    ' "reply" (Mono's texts: OK, Yes, No). Returns the messages.
    Private Function Press(ByVal text As String, Optional ByVal reply As String = "OK") As List(Of String)
        Dim messages As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' A box that has already been answered is skipped, so a closing
                                   ' box is not clicked twice.
                                   Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible AndAlso Not answered.Contains(f))
                                   If box Is Nothing Then Exit Sub
                                   answered.Add(box)
                                   ' The message is read from the box's private msgbox_text field
                                   ' before the box closes.
                                   messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                                   FindButton(box, reply).PerformClick()
                               End Sub
        timer.Start()
        ' PerformClick does not return while a message box is open; the timer answers each box
        ' from within that box's modal loop.
        FindButton(frm, text).PerformClick()
        ' DoEvents runs the messages still queued before the timer is disposed.
        Application.DoEvents()
        timer.Dispose()
        Return messages
    End Function

    Private Function [Next](Optional ByVal reply As String = "OK") As List(Of String)
        Return Press("下一步 >", reply)
    End Function

    ' From the first page through the type page (set up by "choose"), the date page (by "schedule")
    ' and the confirm page to the name page.
    Private Sub ToNamePage(ByVal choose As Action, ByVal schedule As Action)
        ' The clicks follow the page order: first page to type, type to date, date to confirm and
        ' confirm to name, and each setup runs on its own page.
        [Next]()
        choose()
        [Next]()
        schedule()
        [Next]()
        [Next]()
    End Sub

    Private Function CreateTask(ByVal name As String, ByVal choose As Action, ByVal schedule As Action) As TaskScheduler.Task
        ToNamePage(choose, schedule)
        frm.txtTaskName.Text = name
        ' A successful save shows no message box and lands on PageFinish.
        Assert.Empty([Next]())
        Assert.True(frm.PageFinish.Visible)
        ' The task is stored under the given name with a .job suffix.
        Return tasks.OpenTask(name & ".job")
    End Function

    Private Sub RunOnceTomorrow()
        frm.DateTimePicker1.Value = tomorrow
    End Sub

#End Region

    <Fact()> Sub ShutdownTaskOfEachTypeWithWarningSeconds()
        ' Each type in turn; the form goes back to the first page after each task.
        For Each type As RadioButton In New RadioButton() {frm.RBPoweroff, frm.RBShutdown, frm.RBSuspend, frm.RBHibernate, frm.RBLogoff, frm.RBReboot}
            Dim task As TaskScheduler.Task = CreateTask(type.Name, Sub()
                                                                      type.Checked = True
                                                                      frm.nudTipSTSec.Value = 120
                                                                  End Sub, AddressOf RunOnceTomorrow)
            Assert.Equal(Application.StartupPath & "\ShutDownCommand.exe", task.ApplicationName)
            ' The parameters are the button's text followed by the warning seconds.
            Assert.Equal(type.Text & " 120", task.Parameters)
            ' The task starts 120 seconds early so that the warning ends at the chosen time: 22:00
            ' becomes 21:58.
            Assert.Equal(tomorrow.AddSeconds(-120), task.NextRunTime)
            Press("回首页")
        Next
    End Sub

    <Fact()> Sub ShutdownTaskWithoutWarningKeepsTimeAndPassesTypeOnly()
        ' With the warning off, only the default type's text is passed, and the run time stays at
        ' 22:00.
        Dim task As TaskScheduler.Task = CreateTask("关机", Sub() frm.chkTipSTSec.Checked = False, AddressOf RunOnceTomorrow)
        Assert.Equal("关闭电源", task.Parameters)
        Assert.Equal(tomorrow, task.NextRunTime)
    End Sub

    <Fact()> Sub ReminderTaskKeepsTipInConfigIniAndDurationAsMaxRunTime()
        ' Config.ini sits next to the program; Finally deletes it so the tip does not reach other
        ' tests.
        Dim config As String = Application.StartupPath & "\Config.ini"
        Try
            Dim task As TaskScheduler.Task = CreateTask("提醒", Sub()
                                                                  frm.radRemembrancer.Checked = True
                                                                  frm.txtRemembrancer.Text = "下午三点开会"
                                                                  frm.nudRemainSecond.Value = 30
                                                              End Sub, Sub()
                                                                           frm.radDay.Checked = True
                                                                           frm.DateTimePicker1.Value = Date.Today.AddHours(8.5)
                                                                       End Sub)
            ' A reminder runs ShutDownCommand.exe with "提醒" as its only parameter, while its text
            ' is kept in Config.ini.
            Assert.Equal("提醒", task.Parameters)
            Assert.Equal(Application.StartupPath & "\ShutDownCommand.exe", task.ApplicationName)
            ' Showing the tip for 30 seconds gives a MaxRunTime of 36 seconds.
            Assert.Equal(TimeSpan.FromSeconds(36), task.MaxRunTime)
            ' radDay with 08:30 gives a daily trigger.
            Assert.Equal("每天的 08:30", task.Triggers(0).ToString())
            Assert.Equal("下午三点开会", PCL.MyClsAccessINI.INIRead(config, "Remembrancer", "Tip"))
        Finally
            File.Delete(config)
        End Try
    End Sub

    <Fact()> Sub RunProgramTaskRefusesEmptyAndMissingPaths()
        [Next]()
        frm.radRunApp.Checked = True
        ' An empty path is refused with a single message.
        Assert.Equal({"请选择或添加一个要运行的文件！"}, [Next]())
        frm.txtRunApp.Text = "/no/such/program"
        ' A path that does not exist is refused as well, and the form stays on the type page.
        Assert.Equal({"指定的文件不存在！"}, [Next]())
        Assert.True(frm.PageShutdownType.Visible)
        Dim program As String = Assembly.GetExecutingAssembly().Location
        frm.txtRunApp.Text = program
        [Next]()
        [Next]()
        ' The confirm page names the program to run.
        Assert.Equal("运行的文件：" & program, frm.lblShutdownType.Text)
        [Next]()
        frm.txtTaskName.Text = "程序"
        [Next]()
        ' The task runs the chosen file itself rather than ShutDownCommand.exe.
        Assert.Equal(program, tasks.OpenTask("程序").ApplicationName)
    End Sub

    <Fact()> Sub WeeklyTriggerNeedsADayAndKeepsDayFlagsAndInterval()
        ' Two clicks reach the date page, with the type page left at its default.
        [Next]()
        [Next]()
        frm.radWeek.Checked = True
        ' Unchecking item 0 leaves no weekday, which Next refuses.
        frm.clbWeekDay.SetItemChecked(0, False)
        Assert.Equal({"请选择星期几！"}, [Next]())
        frm.clbWeekDay.SetItemChecked(0, True)
        ' Items 0 and 4 are Monday and Friday, saved as these day flags together with a two-week
        ' interval.
        frm.clbWeekDay.SetItemChecked(4, True)
        frm.nudWeek.Value = 2
        [Next]()
        Assert.StartsWith("每周；每 2 周；" & Environment.NewLine & "星期一；星期五；", frm.lblDateSettings.Text)
        [Next]()
        frm.txtTaskName.Text = "每周"
        [Next]()
        Dim trigger = CType(tasks.OpenTask("每周").Triggers(0), TaskScheduler.WeeklyTrigger)
        Assert.Equal(TaskScheduler.DaysOfTheWeek.Monday Or TaskScheduler.DaysOfTheWeek.Friday, trigger.WeekDays)
        Assert.Equal(2S, trigger.WeeksInterval)
    End Sub

    <Fact()> Sub MonthlyTriggerNeedsADayAndKeepsDayList()
        [Next]()
        [Next]()
        frm.radMonth.Checked = True
        frm.clbMonthDay.SetItemChecked(0, False)
        Assert.Equal({"请选择某天！"}, [Next]())
        frm.clbMonthDay.SetItemChecked(0, True)
        ' Item 14 is the 15th of the month, so the trigger keeps the days as 1 and 15.
        frm.clbMonthDay.SetItemChecked(14, True)
        [Next]()
        Assert.StartsWith("每月；1号；15号；", frm.lblDateSettings.Text)
        [Next]()
        frm.txtTaskName.Text = "每月"
        [Next]()
        Assert.Equal({1, 15}, CType(tasks.OpenTask("每月").Triggers(0), TaskScheduler.MonthlyTrigger).Days)
    End Sub

    <Fact()> Sub TaskNameEmptyIsRefusedAndExistingIsReplacedOnlyOnYes()
        ' The first task, a log-off, takes the name 同名.
        CreateTask("同名", Sub() frm.RBLogoff.Checked = True, AddressOf RunOnceTomorrow)
        Press("回首页")
        ToNamePage(Sub() frm.RBReboot.Checked = True, AddressOf RunOnceTomorrow)
        frm.txtTaskName.Text = ""
        Assert.Equal({"请添加任务名称！"}, [Next]())
        frm.txtTaskName.Text = "同名"
        ' No keeps the old task and stays on the name page; Yes then replaces the task and moves
        ' on to PageFinish.
        Assert.Single([Next]("No"))
        Assert.True(frm.PageTaskSettings.Visible)
        Assert.StartsWith("注销", tasks.OpenTask("同名").Parameters)
        Assert.Single([Next]("Yes"))
        Assert.True(frm.PageFinish.Visible)
        Assert.StartsWith("重新启动", tasks.OpenTask("同名").Parameters)
    End Sub

    <Fact()> Sub TaskIsRefusedWhenTaskSchedulerCannotStart()
        ' Without the Task Scheduler service key the service cannot start, so saving is refused
        ' and no task is created.
        Registry.LocalMachine.DeleteSubKeyTree("SYSTEM\CurrentControlSet\Services\Task Scheduler")
        ToNamePage(Sub() frm.radST.Checked = True, AddressOf RunOnceTomorrow)
        Assert.Equal({"不能启动任务计划服务!"}, [Next]())
        Assert.True(frm.PageTaskSettings.Visible)
        Assert.Empty(tasks.GetTaskNames())
    End Sub

    <Fact()> Sub EnableTaskSchedulerStartsStoppedServices()
        ' With both services stopped, EnableTaskScheduler must start Event Log as well as Task
        ' Scheduler.
        SetService("Event Log", 1)
        SetService("Task Scheduler", 1)
        Assert.True(Module1.EnableTaskScheduler())
        Assert.Equal(4, ServiceStatus("Event Log"))
        Assert.Equal(4, ServiceStatus("Task Scheduler"))
    End Sub

    <Fact()> Sub EnableTaskSchedulerFailsWithoutEventLogAndLeavesTaskSchedulerStopped()
        ' Without Event Log the call fails and leaves Task Scheduler stopped.
        Registry.LocalMachine.DeleteSubKeyTree("SYSTEM\CurrentControlSet\Services\Event Log")
        SetService("Task Scheduler", 1)
        Assert.False(Module1.EnableTaskScheduler())
        Assert.Equal(1, ServiceStatus("Task Scheduler"))
    End Sub

    <Fact()> Sub ViewListsRunsAndDeletesTasks()
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Dim script As String = Path.Combine(dir, "run.sh")
        ' The script shows that the task ran by creating the file "ran"; chmod makes the script
        ' executable.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "touch '" & dir & "/ran'" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        ' Task a runs an existing script, and task b a path that does not exist.
        For Each t In {New With {.Name = "a", .App = script}, New With {.Name = "b", .App = "/no/such/program"}}
            Dim task As TaskScheduler.Task = tasks.CreateTask(t.Name)
            task.ApplicationName = t.App
            task.Triggers.Add(New TaskScheduler.DailyTrigger(8, 30))
            task.Save()
        Next
        frm.radViewTask.Checked = True
        [Next]()
        Dim items = frm.livTaskList.Items
        Assert.Equal({"a", "b"}, items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' The columns hold the name, the next run time and the program.
        Assert.Equal(CStr(tasks.OpenTask("a").NextRunTime), items(0).SubItems(1).Text)
        Assert.Equal(script, items(0).SubItems(2).Text)
        ' Image 1 marks a program that exists, and image 0 one that does not.
        Assert.Equal(1, items(0).ImageIndex)
        Assert.Equal(0, items(1).ImageIndex)
        ' The settings label shows the trigger of the selected first row.
        Assert.Equal("每天的 08:30" & Environment.NewLine, frm.lblTaskSettings.Text)
        Press("运行")
        Dim waited As Integer = 0
        ' The task runs in another process, so the test polls for up to 100 × 100 ms = 10 seconds.
        While Not File.Exists(Path.Combine(dir, "ran")) AndAlso waited < 100
            Threading.Thread.Sleep(100)
            waited += 1
        End While
        Assert.True(File.Exists(Path.Combine(dir, "ran")))
        ' Deleting asks for confirmation; Yes removes a.job and moves the selection to b.
        Assert.Equal({"确实要删除 ［a］ 任务计划吗？"}, Press("删除", "Yes"))
        Assert.Equal({"b.job"}, tasks.GetTaskNames())
        Assert.Equal("b", frm.livTaskList.SelectedItems(0).Text)
        Directory.Delete(dir, True)
    End Sub

    <Fact()> Sub FinishGoesBackToFirstPageAndCancelCloses()
        CreateTask("完成", Sub() frm.radST.Checked = True, AddressOf RunOnceTomorrow)
        Press("回首页")
        ' 回首页 shows PageCreateView again.
        Assert.True(frm.PageCreateView.Visible)
        Press("退出")
        ' 退出 either disposes the form or hides it.
        Assert.True(frm.IsDisposed OrElse Not frm.Visible)
    End Sub

End Class
