' Stand-in for ShutDownCommand.exe, which the tasks that Shutdown makes run from Shutdown.exe's
' folder and which these sources don't hold. "提醒" shows the reminder text kept in Config.ini beside
' it ([Remembrancer] Tip) until closed. Any other first argument is the shutdown type (the text of
' Shutdown's chosen button), an optional second one the warning seconds, counted down in the window;
' then it says which power action it stands in for instead of asking the machine for it.
Module ShutDownCommand

    Sub Main(ByVal args() As String)
        If args.Length = 0 Then Exit Sub
        Dim form As New Form With {.Text = args(0), .ClientSize = New Size(380, 120), .StartPosition = FormStartPosition.CenterScreen, .TopMost = True}
        Dim label As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
        form.Controls.Add(label)
        If args(0) = "提醒" Then
            label.Text = PCL.MyClsAccessINI.INIRead(Application.StartupPath & "\Config.ini", "Remembrancer", "Tip")
        Else
            Dim seconds As Integer = If(args.Length > 1, CInt(args(1)), 0)
            Dim timer As New Timer With {.Interval = 1000}
            Dim showState As Action = Sub()
                                          If seconds > 0 Then
                                              label.Text = "将在 " & seconds & " 秒后" & args(0) & "，关闭本窗口可取消。"
                                          Else
                                              timer.Stop()
                                              label.Text = "此刻应" & args(0) & "：本替身不向系统请求" & PowerAction(args(0)) & "。"
                                              Console.WriteLine(label.Text)
                                          End If
                                      End Sub
            AddHandler timer.Tick, Sub()
                                       seconds -= 1
                                       showState()
                                   End Sub
            showState()
            If seconds > 0 Then timer.Start()
        End If
        Application.Run(form)
    End Sub

    ' The Windows call each shutdown type stands for.
    Private Function PowerAction(ByVal type As String) As String
        Select Case type
            Case "关闭电源" : Return "ExitWindowsEx(EWX_POWEROFF)"
            Case "关闭系统" : Return "ExitWindowsEx(EWX_SHUTDOWN)"
            Case "待机" : Return "SetSuspendState(待机)"
            Case "休眠" : Return "SetSuspendState(休眠)"
            Case "注销" : Return "ExitWindowsEx(EWX_LOGOFF)"
            Case "重新启动" : Return "ExitWindowsEx(EWX_REBOOT)"
            Case Else : Return "未知的关机类型"
        End Select
    End Function

End Module
