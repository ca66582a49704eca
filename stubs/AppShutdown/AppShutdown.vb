' Stand-in for AppShutdown.exe, the program of this product that Shutdown's first page starts for
' 监视程序运行状态的自动关机 and that these sources don't hold (stubs/path/AppShutdown.exe runs this build
' from Shutdown.exe's folder). It lists the running programs; on 开始 it watches the one picked and, once
' that program has ended, runs ShutDownCommand.exe beside it with the chosen shutdown type.
Module AppShutdown

    Sub Main()
        Dim form As New Form With {.Text = "监视程序运行状态的自动关机", .ClientSize = New Size(360, 330), .StartPosition = FormStartPosition.CenterScreen}
        Dim lblApps As New Label With {.Text = "选择要监视的程序：", .Location = New Point(10, 10), .AutoSize = True}
        Dim lstApps As New ListBox With {.Location = New Point(10, 30), .Size = New Size(340, 220)}
        Dim lblType As New Label With {.Text = "程序结束后：", .Location = New Point(10, 266), .AutoSize = True}
        Dim cboType As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(100, 262), .Width = 120}
        Dim btnStart As New Button With {.Text = "开始", .Location = New Point(275, 261)}
        Dim lblState As New Label With {.Location = New Point(10, 300), .AutoSize = True}
        form.Controls.AddRange(New Control() {lblApps, lstApps, lblType, cboType, btnStart, lblState})
        ' The wizard's six shutdown types, as ShutDownCommand.exe takes them.
        cboType.Items.AddRange(New Object() {"关闭电源", "关闭系统", "待机", "休眠", "注销", "重新启动"})
        cboType.SelectedIndex = 0
        ' Each name is read once; a process that has ended since the listing has none and is left out.
        Dim listed As New List(Of KeyValuePair(Of String, Process))
        For Each p As Process In Process.GetProcesses()
            Try
                listed.Add(New KeyValuePair(Of String, Process)(p.ProcessName & " (" & p.Id & ")", p))
            Catch ex As InvalidOperationException
            End Try
        Next
        listed = listed.OrderBy(Function(a) a.Key).ToList()
        Dim apps() As Process = listed.Select(Function(a) a.Value).ToArray()
        lstApps.Items.AddRange(listed.Select(Function(a) a.Key).ToArray())

        Dim timer As New Timer With {.Interval = 500}
        Dim watched As Process = Nothing
        AddHandler btnStart.Click, Sub()
                                       If lstApps.SelectedIndex < 0 Then
                                           MessageBox.Show("请先选择要监视的程序。", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                           Return
                                       End If
                                       watched = apps(lstApps.SelectedIndex)
                                       lstApps.Enabled = False : cboType.Enabled = False : btnStart.Enabled = False
                                       lblState.Text = "正在监视 " & lstApps.SelectedItem.ToString & "，结束后" & cboType.Text & "。"
                                       timer.Start()
                                   End Sub
        AddHandler timer.Tick, Sub()
                                   If Not watched.HasExited Then Return
                                   timer.Stop()
                                   Process.Start(IO.Path.Combine(Application.StartupPath, "ShutDownCommand.exe"), cboType.Text)
                                   form.Close()
                               End Sub
        Application.Run(form)
    End Sub

End Module
