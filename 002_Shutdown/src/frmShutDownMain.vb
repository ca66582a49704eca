' Runs a wizard form that either lists the existing Task Scheduler jobs, so one can be run or
' deleted, or builds a new job that shuts down, shows a reminder or runs a chosen program on a
' chosen schedule. The constructor runs start-up checks before the form is shown and ends the
' process if any of them fails. The wizard's Next handler sends each page index to a handler that
' checks the page being left, fills in the next page, and can keep the wizard on the current page
' through e.AllowPageChange. Earlier pages store the chosen action, the shutdown type, the
' interval and the program path in form fields, and the last page reads them to build the task.
' One scheduler object lives for the whole form and is disposed when the form closes, while a
' single task reference is opened and closed again by each handler that uses it.
Option Explicit On 

Imports System.IO
Imports PCL

Public Class frmShutDownMain

    ''' <summary>
    ''' The scheduler connection is shared by every page and disposed only in FormClosed.
    ''' </summary>
    Dim objTS As New TaskScheduler.ScheduledTasks
    ''' <summary>
    ''' Reused for whichever task is open at the moment; each handler that opens or creates a task
    ''' closes it again itself.
    ''' </summary>
    Dim objTask As TaskScheduler.Task
    ''' <summary>
    ''' Set in initShutdownDate, so TaskSettings uses the same program path that the summary page
    ''' showed.
    ''' </summary>
    Dim runAppName As String

    ''' <summary>
    ''' InitRegisterPWD must come after InitializeComponent because it writes the form's title.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'Windows 窗体设计器所必需的
        InitializeComponent()
        InitRegisterPWD() '注册及密码检测
    End Sub

    ''' <summary>
    ''' Each failed check ends the whole process with End instead of returning. The order is Windows
    ''' version, title, single instance, registration state, then password, and any exception from
    ''' these checks also ends the process.
    ''' </summary>
    Sub InitRegisterPWD()
        Dim strRegisteredDate As String
        If Not PCL.DetectWindowsVersion.WindowsVersionOK Then End
        Me.Text = My.Application.Info.ProductName & " " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        'InstanceRunning.
        If PCL.InstanceRunning.prevInstance Then
            MessageBox.Show(Me.Text & " 正在运行！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End
        End If
        '== 注册
        Try
            ' The helper returns either the registered marker, the expired marker, or any other
            ' text, which is taken as the number of days left. A result of "5" adds "5" remaining
            ' days to the title.
            strRegisteredDate = PCL.MyClsDetermineRegister.DetermineRegistered("")
            If strRegisteredDate <> "已注册" Then
                If strRegisteredDate <> "已过期" Then
                    Me.Text = Me.Text & " （未注册 - 剩余 " & strRegisteredDate & " 天）"
                Else
                    End
                End If
            End If
            ' Check password
            If Not PCL.DeterminePassword.DeterminePWD() Then End
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            End
        End Try

    End Sub

    Private Sub frmShutDownMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PageChanged sets this caption again on every later page change.
        AdvancedWizard1.NextButtonText = "下一步 >"
    End Sub

    Private Sub frmShutDownMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        objTS.Dispose()
    End Sub

#Region " 创建任务计划向导 "

    ''' <summary>
    ''' While a page is processed, both wizard buttons are disabled and a wait cursor is shown. Each
    ''' case handles the page being left: index 2 is the action type, 3 the schedule, 4 the summary
    ''' and 5 the task name, where the task is created. Index 1, the task list, has no case because
    ''' PageChanged disables Next there.
    ''' </summary>
    Private Sub AdvancedWizard1_Next(ByVal sender As Object, ByVal e As ScbSoftware.Windows.Forms.WizardEventArgs) Handles AdvancedWizard1.Next
        Me.Cursor = Cursors.WaitCursor
        AdvancedWizard1.NextButtonEnabled = False
        AdvancedWizard1.BackButtonEnabled = False
        Select Case e.CurrentTabIndex
            Case 0
                SetCreateOrViewTask(e)
            Case 2
                initShutdownType(e)
            Case 3
                ' When DateCondition fails it has already stopped the page change, so the summary
                ' is not built.
                If DateCondition(e) = True Then initShutdownDate()
            Case 4
                initTaskSettins()
            Case 5
                TaskSettings(e)
        End Select
        AdvancedWizard1.NextButtonEnabled = True
        AdvancedWizard1.BackButtonEnabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Creating a task jumps straight to index 2 and skips the list page. The separate shutdown
    ''' option starts another executable and closes this form. The remaining option shows and fills
    ''' the task list.
    ''' </summary>
    Private Sub SetCreateOrViewTask(ByVal e As ScbSoftware.Windows.Forms.WizardEventArgs)
        If radCreateTask.Checked Then
            e.NewTabIndex = 2
        ElseIf radAppShutdown.Checked Then
            Process.Start("AppShutdown.exe")
            Me.Close()
        Else
            e.NewTabIndex = 1
            initViewPage()
        End If
    End Sub

#Region " 查看任务计划 "

    ''' <summary>
    ''' Trims the image list to its first image, which is the fallback icon. It then adds one row
    ''' per scheduler job: its name without ".job", its next run time and its application. A job
    ''' whose application gives an icon gets that icon appended, and the row points at the new last
    ''' index.
    ''' </summary>
    Private Sub initViewPage()
        While ImageList1.Images.Count <> 1
            Try
                ImageList1.Images.RemoveAt(ImageList1.Images.Count - 1)
            Catch ex As Exception
            End Try
        End While
        livTaskList.Items.Clear()
        Dim TaskFile As String
        Dim Item As System.Windows.Forms.ListViewItem
        Dim TaskInfo(3) As String
        Dim Icon As System.Drawing.Icon
        For Each TaskFile In objTS.GetTaskNames()
            ' The other handlers append ".job" again to this name to reopen the job. For example,
            ' "Backup.job" is shown as "Backup".
            TaskInfo(0) = TaskFile.Replace(".job", "")
            objTask = objTS.OpenTask(TaskFile)
            TaskInfo(1) = objTask.NextRunTime
            TaskInfo(2) = objTask.ApplicationName
            objTask.Close()
            Item = New System.Windows.Forms.ListViewItem(TaskInfo)
            Icon = PCL.MyClsIcon.GetDefaultIcon(TaskInfo(2), PCL.MyClsIcon.IconSize.Small, "")
            If Icon IsNot Nothing Then
                ImageList1.Images.Add(Icon)
                Item.ImageIndex = ImageList1.Images.Count - 1
            Else
                Item.ImageIndex = 0
            End If
            livTaskList.Items.Add(Item)
        Next
        livTaskList.Focus()
        ' Selecting the first row raises SelectedIndexChanged, which lists its triggers and
        ' enables Run and Delete.
        If livTaskList.Items.Count <> 0 Then
            livTaskList.Items.Item(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Run and Delete are enabled only while a row is selected, so their handlers can read
    ''' SelectedItems(0). The label gets one line per trigger of the selected job.
    ''' </summary>
    Private Sub livTaskList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles livTaskList.SelectedIndexChanged
        lblTaskSettings.Text = ""
        If livTaskList.SelectedItems.Count <> 0 Then
            btnRun.Enabled = True
            btnDelTask.Enabled = True
            objTask = objTS.OpenTask(livTaskList.SelectedItems(0).Text + ".job")
            Dim TaskTrigger As TaskScheduler.Trigger
            For Each TaskTrigger In objTask.Triggers
                lblTaskSettings.Text &= TaskTrigger.ToString & System.Environment.NewLine
            Next
            objTask.Close()
        Else
            btnRun.Enabled = False
            btnDelTask.Enabled = False
        End If
    End Sub

    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        Try
            objTask = objTS.OpenTask(livTaskList.SelectedItems(0).Text + ".job")
            ' Lets the form repaint before the job is started.
            System.Windows.Forms.Application.DoEvents()
            objTask.Run()
            objTask.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnDelTask_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelTask.Click
        If MessageBox.Show("确实要删除 ［" & livTaskList.SelectedItems(0).Text & "］ 任务计划吗？", "警告", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
            Try
                ' The list view row is updated only if the delete succeeds, because an exception
                ' skips the helper call.
                objTS.DeleteTask(livTaskList.SelectedItems(0).Text & ".job")
                System.Windows.Forms.Application.DoEvents()
                PCL.ListViewMoveToNext.DeleteMoveToNext(livTaskList)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

#End Region

#Region " 设置类型 "

    ''' <summary>
    ''' strType holds the action chosen on the type page and is compared by text on later pages.
    ''' strSTType is the caption of the checked shutdown-type radio button and becomes the command's
    ''' parameter.
    ''' </summary>
    Dim strType, strSTType As String
    ''' <summary>
    ''' For a reminder, the text is stored in Config.ini in the program folder before the task is
    ''' built. Running a program requires a non-empty path to an existing file; otherwise the wizard
    ''' stays on the page with that field focused.
    ''' </summary>
    Private Sub initShutdownType(ByVal e As ScbSoftware.Windows.Forms.WizardEventArgs)
        If radST.Checked Then
            strType = "关机"
            strSTType = GetRadinButtonChecked(grbShutdownType)
        ElseIf radRemembrancer.Checked Then
            strType = "提醒"
            MyClsAccessINI.INIWrite(Application.StartupPath + "\Config.ini", "Remembrancer", "Tip", txtRemembrancer.Text)
        Else
            strType = "运行程序"
            If txtRunApp.Text = "" Then
                e.AllowPageChange = False
                MessageBox.Show("请选择或添加一个要运行的文件！", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtRunApp.Focus()
                Exit Sub
            ElseIf Not File.Exists(txtRunApp.Text) Then
                e.AllowPageChange = False
                MessageBox.Show("指定的文件不存在！", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtRunApp.SelectAll()
                txtRunApp.Focus()
                Exit Sub
            End If

        End If
        ' Pre-checking the first weekday and the first month day lets the weekly and monthly
        ' checks in DateCondition pass unless the user clears them.
        clbWeekDay.SetItemChecked(0, True)
        clbMonthDay.SetItemChecked(0, True)
    End Sub

    ''' <summary>
    ''' A single handler serves all three action radios and enables only the matching group. It then
    ''' calls the checkbox handlers so the controls inside the enabled group follow their checkboxes
    ''' again.
    ''' </summary>
    Private Sub radST_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radST.CheckedChanged, radRemembrancer.CheckedChanged, radRunApp.CheckedChanged
        grbShutdownType.Enabled = radST.Checked
        grbRemembrancer.Enabled = radRemembrancer.Checked
        grbRunApp.Enabled = radRunApp.Checked
        If grbRemembrancer.Enabled Then chkEnableRemain_CheckedChanged(sender, e)
        If grbShutdownType.Enabled Then chkTipSTSec_CheckedChanged(sender, e)
    End Sub

    Private Sub chkEnableRemain_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnableRemain.CheckedChanged
        nudRemainSecond.Enabled = chkEnableRemain.Checked
        Label13.Enabled = chkEnableRemain.Checked
    End Sub

    Private Sub chkTipSTSec_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTipSTSec.CheckedChanged
        nudTipSTSec.Enabled = chkTipSTSec.Checked
        Label11.Enabled = chkTipSTSec.Checked
    End Sub

    Private Sub btnOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFile.Click
        OpenFileDialog1.Filter = "可执行文件（*.exe）|*.exe|所有文件（*.*）|*.*"
        OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtRunApp.Text = OpenFileDialog1.FileName
        End If
    End Sub

#End Region

    Dim strInterval As String
    ''' <summary>
    ''' Saves the checked interval's caption in strInterval for TaskSettings. A weekly schedule
    ''' needs at least one weekday and a monthly one at least one day; if not, the wizard stays on
    ''' the page. Other intervals always pass.
    ''' </summary>
    Private Function DateCondition(ByVal e As ScbSoftware.Windows.Forms.WizardEventArgs) As Boolean
        strInterval = GetRadinButtonChecked(grbInterval)
        Select Case strInterval
            Case "每周"
                If clbWeekDay.CheckedItems.Count = 0 Then
                    MessageBox.Show("请选择星期几！")
                    e.AllowPageChange = False
                    Return False
                End If
            Case "每月"
                If clbMonthDay.CheckedItems.Count = 0 Then
                    MessageBox.Show("请选择某天！")
                    e.AllowPageChange = False
                    Return False
                End If
        End Select
        Return True
    End Function

#Region " 设定关机或提醒日期时间 "

    ''' <summary>
    ''' Fills the summary page. A weekly choice every 2 weeks with two days ticked at 22:00 gives
    ''' the interval, "every 2 weeks", the two day names each followed by a separator, then the
    ''' short time on its own line.
    ''' </summary>
    Private Sub initShutdownDate()
        lblType.Text = "执行类型： " & strType
        If strType = "关机" Then
            lblShutdownType.Text = "关机类型： " + strSTType
            lblShutdownType.Visible = True
        ElseIf strType = "提醒" Then
            lblShutdownType.Visible = False
        Else
            lblShutdownType.Text = "运行的文件：" + txtRunApp.Text
            lblShutdownType.Visible = True
            runAppName = txtRunApp.Text
        End If
        strInterval = GetRadinButtonChecked(grbInterval)
        lblDateSettings.Text = strInterval + "；"
        Dim week, day As String
        Select Case strInterval
            Case "只执行一次"
                ' For a one-time run, the full date and time come from the default conversion of
                ' the picker value to text.
                lblDateSettings.Text &= DateTimePicker1.Value
            Case "每天"
                lblDateSettings.Text &= DateTimePicker1.Value.ToShortTimeString
            Case "每周"
                lblDateSettings.Text = lblDateSettings.Text & "每 " & nudWeek.Value & " 周；" & System.Environment.NewLine
                For Each week In clbWeekDay.CheckedItems
                    lblDateSettings.Text &= week & "；"
                Next
                lblDateSettings.Text &= System.Environment.NewLine & DateTimePicker1.Value.ToShortTimeString
            Case "每月"
                For Each day In clbMonthDay.CheckedItems
                    lblDateSettings.Text &= day & "号；"
                Next
                lblDateSettings.Text &= System.Environment.NewLine & DateTimePicker1.Value.ToShortTimeString
        End Select
    End Sub

    ''' <summary>
    ''' A one-time run uses a date-and-time format with the drop-down calendar. The other intervals
    ''' show only hours and minutes with an up-down control. The week count and weekday list are
    ''' enabled only for weekly runs, and the month-day list only for monthly runs.
    ''' </summary>
    Private Sub radRunOnce_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radRunOnce.CheckedChanged, radDay.CheckedChanged, radMonth.CheckedChanged, radWeek.CheckedChanged
        If radRunOnce.Checked Then
            DateTimePicker1.CustomFormat = "yyyy-MM-dd HH:mm"
            DateTimePicker1.ShowUpDown = False
            nudWeek.Enabled = False
            clbWeekDay.Enabled = False
            clbMonthDay.Enabled = False
        ElseIf radDay.Checked Then
            DateTimePicker1.CustomFormat = "HH:mm"
            DateTimePicker1.ShowUpDown = True
            nudWeek.Enabled = False
            clbWeekDay.Enabled = False
            clbMonthDay.Enabled = False
        ElseIf radWeek.Checked Then
            DateTimePicker1.CustomFormat = "HH:mm"
            DateTimePicker1.ShowUpDown = True
            nudWeek.Enabled = True
            clbWeekDay.Enabled = True
            clbMonthDay.Enabled = False
        ElseIf radMonth.Checked Then
            DateTimePicker1.CustomFormat = "HH:mm"
            DateTimePicker1.ShowUpDown = True
            nudWeek.Enabled = False
            clbWeekDay.Enabled = False
            clbMonthDay.Enabled = True
        End If
    End Sub

#End Region

#Region " 任务计划设置 "

    ''' <summary>
    ''' Offers a default task name for each action; the user can edit it before the final Next.
    ''' </summary>
    Private Sub initTaskSettins()
        If strType = "关机" Then
            txtTaskName.Text = "WinXP总管自动关机"
        ElseIf strType = "提醒" Then
            txtTaskName.Text = "WinXP总管自动提醒"
        Else
            txtTaskName.Text = "WinXP总管自动运行程序"
        End If

    End Sub

#End Region

#Region " 添加任务计划 "

    ''' <summary>
    ''' Checks the name, makes sure the scheduler service can be enabled, and creates the task. It
    ''' then sets the program, parameters, flags, account and one trigger for the chosen interval,
    ''' and saves. If any of these steps fails, the task is closed and deleted and the wizard stays
    ''' on the page.
    ''' </summary>
    Private Sub TaskSettings(ByVal e As ScbSoftware.Windows.Forms.WizardEventArgs)
        If txtTaskName.Text = "" Then
            e.AllowPageChange = False
            MessageBox.Show("请添加任务名称！", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTaskName.Focus()
            Exit Sub
        End If

        If Not (Module1.EnableTaskScheduler) Then
            e.AllowPageChange = False
            MessageBox.Show("不能启动任务计划服务!", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Try
            ' Any exception here is treated as a name that is already taken.
            objTask = objTS.CreateTask(txtTaskName.Text)
        Catch ex As Exception
            If MessageBox.Show("相同的任务名已存在，点击是则替换已存在的同名任务，点击否可以为本次任务重新起个名字。", "提示", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                objTS.DeleteTask(txtTaskName.Text)
                Application.DoEvents()
                objTask = objTS.CreateTask(txtTaskName.Text)
            Else
                e.AllowPageChange = False
                Me.Cursor = Cursors.Default
                txtTaskName.Focus()
                Exit Sub
            End If
        End Try

        Dim everyWeekDay As TaskScheduler.DaysOfTheWeek
        Dim i As Byte
        ' Grows by one element for each checked day through ReDim Preserve below.
        Dim everyMonthDay() As Integer = Nothing
        Dim j As Byte
        If strType = "关机" Then
            If chkTipSTSec.Checked Then
                ' The trigger is moved earlier by the warning seconds, and the same count is
                ' passed to the command. For example, 22:00 with 180 gives a trigger at 21:57 and
                ' parameters "<type> 180". The picker is set back once the triggers are made.
                DateTimePicker1.Value = DateTimePicker1.Value.Subtract(TimeSpan.FromSeconds(nudTipSTSec.Value))
                objTask.Parameters = strSTType & " " & nudTipSTSec.Value
            Else
                objTask.Parameters = strSTType
            End If
            ' Shutdown and reminder tasks run the same command program from the application folder
            ' and differ only in their parameters.
            objTask.ApplicationName = Application.StartupPath + "\ShutDownCommand.exe"
        ElseIf strType = "提醒" Then
            objTask.Parameters = "提醒"
            ' A setting of 60 gives a 66-second limit.
            If chkEnableRemain.Checked Then objTask.MaxRunTime = New TimeSpan((nudRemainSecond.Value + 6) * TimeSpan.TicksPerSecond)
            objTask.ApplicationName = Application.StartupPath + "\ShutDownCommand.exe"
        Else
            ' Runs the chosen program with no parameters.
            objTask.ApplicationName = runAppName
        End If
        Try
            objTask.Flags = TaskScheduler.TaskFlags.RunOnlyIfLoggedOn
            objTask.SetAccountInformation(System.Environment.MachineName & "\" & System.Environment.UserName, Nothing)

            Select Case strInterval
                Case "只执行一次"
                    objTask.Triggers.Add(New TaskScheduler.RunOnceTrigger(DateTimePicker1.Value))
                Case "每天"
                    objTask.Triggers.Add(New TaskScheduler.DailyTrigger(DateTimePicker1.Value.Hour, DateTimePicker1.Value.Minute))
                Case "每周"
                    For i = 0 To clbWeekDay.CheckedItems.Count - 1
                        ' The checked days are combined into one bit mask, so Monday plus Friday
                        ' gives Monday Or Friday in a single weekly trigger.
                        everyWeekDay = everyWeekDay Or getDayOfTheWeeks(clbWeekDay.CheckedItems.Item(i))
                    Next
                    objTask.Triggers.Add(New TaskScheduler.WeeklyTrigger(DateTimePicker1.Value.Hour, DateTimePicker1.Value.Minute, _
                                                                         everyWeekDay, nudWeek.Value))
                Case "每月"
                    For j = 0 To clbMonthDay.CheckedItems.Count - 1
                        ReDim Preserve everyMonthDay(j)
                        ' Month-day items are turned into integers; days "1" and "15" give the
                        ' array {1, 15}.
                        everyMonthDay(j) = CType(clbMonthDay.CheckedItems.Item(j), Integer)
                    Next
                    objTask.Triggers.Add(New TaskScheduler.MonthlyTrigger(DateTimePicker1.Value.Hour, DateTimePicker1.Value.Minute, everyMonthDay))
            End Select
            objTask.Save()
            objTask.Close()
        Catch ex As Exception
            ' The partly built task is closed and removed so that no half-configured job is left
            ' behind.
            e.AllowPageChange = False
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            objTask.Close()
            objTS.DeleteTask(txtTaskName.Text)
        End Try
        ' Adds back the warning seconds taken off earlier, whether saving worked or not, so the
        ' picker shows the user's time again.
        If strType = "关机" AndAlso chkTipSTSec.Checked Then DateTimePicker1.Value = DateTimePicker1.Value.AddSeconds(nudTipSTSec.Value)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Maps the weekday list captions to scheduler flags. Any other text falls through and returns
    ''' the default value 0, which adds nothing to the mask.
    ''' </summary>
    Private Function getDayOfTheWeeks(ByVal WeekDay As String) As TaskScheduler.DaysOfTheWeek
        Select Case WeekDay
            Case "星期一"
                Return TaskScheduler.DaysOfTheWeek.Monday
            Case "星期二"
                Return TaskScheduler.DaysOfTheWeek.Tuesday
            Case "星期三"
                Return TaskScheduler.DaysOfTheWeek.Wednesday
            Case "星期四"
                Return TaskScheduler.DaysOfTheWeek.Thursday
            Case "星期五"
                Return TaskScheduler.DaysOfTheWeek.Friday
            Case "星期六"
                Return TaskScheduler.DaysOfTheWeek.Saturday
            Case "星期日"
                Return TaskScheduler.DaysOfTheWeek.Sunday
        End Select
    End Function

#End Region

    ''' <summary>
    ''' Returns the caption of the first checked radio button that is a direct child of the group.
    ''' Other controls make CType throw, and that exception is swallowed. Returns "" when nothing is
    ''' checked, and the captions are what the interval and type comparisons rely on.
    ''' </summary>
    Private Function GetRadinButtonChecked(ByVal GroupboxName As GroupBox) As String
        Dim i As Control
        Dim rdob As RadioButton
        For Each i In GroupboxName.Controls
            Try
                rdob = CType(i, RadioButton)
                If rdob.Checked Then Return rdob.Text
            Catch ex As Exception
            End Try
        Next
        Return ""
    End Function

#End Region

#Region " 向导事件 "

    ''' <summary>
    ''' Next is disabled on the task list page, which uses its own Run and Delete buttons. On the
    ''' last page the Finish caption becomes "back to home".
    ''' </summary>
    Private Sub AdvancedWizard1_PageChanged(ByVal sender As Object, ByVal e As ScbSoftware.Windows.Forms.PageChangedEventArgs) Handles AdvancedWizard1.PageChanged
        AdvancedWizard1.NextButtonText = "下一步 >"
        If e.TabIndex = 1 Then
            AdvancedWizard1.NextButtonEnabled = False
        Else
            AdvancedWizard1.NextButtonEnabled = True
        End If
        If e.TabIndex = (AdvancedWizard1.WizardPages.Count - 1) Then
            AdvancedWizard1.FinishButtonText = "回首页"
        End If
    End Sub

    ''' <summary>
    ''' Closing the form also disposes the scheduler connection in FormClosed.
    ''' </summary>
    Private Sub AdvancedWizard1_Cancel(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvancedWizard1.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Finish goes back to the first page instead of closing, so another task can be set up.
    ''' </summary>
    Private Sub AdvancedWizard1_Finish(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvancedWizard1.Finish
        AdvancedWizard1.GoToPage(0)
    End Sub

#End Region

End Class
