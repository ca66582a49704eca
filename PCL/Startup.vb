Imports Microsoft.Win32

''' <summary>程序启动时的检测：系统版本、重复运行。</summary>
Public Class DetectWindowsVersion
    ''' <summary>Windows XP 以前的系统返回 False。</summary>
    Public Shared Function WindowsVersionOK() As Boolean
        Dim os As OperatingSystem = Environment.OSVersion
        ' Win32Windows covers the 9x family. NT versions below 5.1 (XP) are also rejected, so
        ' Windows 2000 (5.0) fails.
        If os.Platform = PlatformID.Win32Windows OrElse _
           (os.Platform = PlatformID.Win32NT AndAlso os.Version < New Version(5, 1)) Then
            MessageBox.Show("本程序需要 Windows XP 或更高版本的操作系统！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function
End Class

Public Class InstanceRunning
    ''' <summary>已有同名进程在运行时返回 True。</summary>
    Public Shared Function prevInstance() As Boolean
        Dim current As Process = Process.GetCurrentProcess
        For Each p As Process In Process.GetProcesses
            Try
                ' A process is a duplicate if it has the same name, ignoring case, or if it is a
                ' mono process that runs an .exe of that name. The current process is skipped by
                ' Id.
                If p.Id <> current.Id AndAlso (String.Compare(p.ProcessName, current.ProcessName, True) = 0 OrElse _
                                               (p.ProcessName.StartsWith("mono") AndAlso String.Compare(MonoExeName(p.Id), current.ProcessName, True) = 0)) Then Return True
            Catch ex As Exception       '进程已退出
            End Try
        Next
        Return False
    End Function

    ''' <summary>Mono 下其他程序的进程名都是 mono（mono-sgen）：从 /proc/进程号/cmdline 取其运行的 .exe 名。</summary>
    Private Shared Function MonoExeName(ByVal id As Integer) As String
        ' Each line of /proc/<pid>/cmdline is one argument, with NUL between arguments; without
        ' that file, as on Windows, the name is "" and matches no process.
        If Not IO.File.Exists("/proc/" & id & "/cmdline") Then Return ""
        ' The first argument ending in .exe is taken as the program. For example, "mono" NUL
        ' "/opt/app/Foo.exe" gives "Foo".
        For Each arg As String In IO.File.ReadAllText("/proc/" & id & "/cmdline").Split(ControlChars.NullChar)
            If arg.EndsWith(".exe", StringComparison.OrdinalIgnoreCase) Then Return IO.Path.GetFileNameWithoutExtension(arg)
        Next
        Return ""
    End Function
End Class

''' <summary>
''' 注册及试用期检测。首次运行日期与注册信息保存在 HKCU\Software\程序名 下。
''' 注意：这里没有注册码算法，CheckLicence 只是一个总是拒绝的替代检查，所以任何保存的注册信息都不能通过。
''' </summary>
Public Class MyClsDetermineRegister
    Public Const TrialDays As Integer = 30

    ''' <summary>
    ''' Creates the key if it is missing and returns it open, so each caller must dispose it, as the
    ''' Using blocks below do. An empty product name falls back to Application.ProductName.
    ''' </summary>
    Friend Shared Function ProgramKey(ByVal strProduct As String) As RegistryKey
        If strProduct = "" Then strProduct = Application.ProductName
        Return Registry.CurrentUser.CreateSubKey("Software\" & strProduct)
    End Function

    ''' <summary>替代的注册码检查：总是拒绝。</summary>
    Private Shared Function CheckLicence(ByVal strName As String, ByVal strCode As String) As Boolean
        Return False
    End Function

    ''' <summary>返回 "已注册"、"已过期"，或试用期剩余天数。</summary>
    Public Shared Function DetermineRegistered(ByVal strProduct As String) As String
        Using key As RegistryKey = ProgramKey(strProduct)
            ' Missing RegName or RegCode values read as "".
            If CheckLicence(CStr(key.GetValue("RegName", "")), CStr(key.GetValue("RegCode", ""))) Then Return "已注册"
            Dim firstRun As Date, storedFirstRun As Object = key.GetValue("FirstRun")
            '只有没有首次运行日期时才开始试用；有值但读不出日期时按过期处理
            If storedFirstRun Is Nothing Then
                firstRun = Date.Today
                key.SetValue("FirstRun", firstRun.ToString("yyyy-MM-dd"))
            ElseIf Not Date.TryParseExact(CStr(storedFirstRun), "yyyy-MM-dd", Nothing, Globalization.DateTimeStyles.None, firstRun) Then
                Return "已过期"
            End If
            ' Both dates fall at midnight, so the difference is a whole number of days. A first
            ' run 10 days ago gives 30 - 10 = 20. The first day gives "30", and day 30 gives 0,
            ' which counts as expired.
            Dim days As Integer = TrialDays - CInt((Date.Today - firstRun).TotalDays)
            '首次运行日期在今天之后（改过日期或时钟）也按过期处理
            If days <= 0 OrElse firstRun > Date.Today Then Return "已过期"
            Return CStr(days)
        End Using
    End Function
End Class

''' <summary>启动密码：保存在 HKCU\Software\程序名 的 Password 值中，没有设置时不询问。</summary>
Public Class DeterminePassword
    Public Shared Function DeterminePWD() As Boolean
        Dim strPassword As String
        Using key As RegistryKey = MyClsDetermineRegister.ProgramKey("")
            strPassword = CStr(key.GetValue("Password", ""))
        End Using
        If strPassword = "" Then Return True
        Dim frm As New Form, lbl As New Label, txt As New TextBox, btnOK As New Button, btnCancel As New Button
        frm.Text = Application.ProductName & " - 密码" : frm.FormBorderStyle = FormBorderStyle.FixedDialog
        frm.MinimizeBox = False : frm.MaximizeBox = False : frm.StartPosition = FormStartPosition.CenterScreen
        frm.ClientSize = New Size(260, 95)
        lbl.SetBounds(10, 12, 240, 18) : lbl.Text = "请输入启动密码："
        txt.SetBounds(10, 32, 240, 22) : txt.UseSystemPasswordChar = True
        btnOK.SetBounds(94, 62, 75, 25) : btnOK.Text = "确定" : btnOK.DialogResult = DialogResult.OK
        btnCancel.SetBounds(175, 62, 75, 25) : btnCancel.Text = "取消" : btnCancel.DialogResult = DialogResult.Cancel
        frm.Controls.AddRange(New Control() {lbl, txt, btnOK, btnCancel})
        ' Enter confirms the dialog and Escape cancels it.
        frm.AcceptButton = btnOK : frm.CancelButton = btnCancel
        ' Cancel, Escape or closing the window all refuse the start.
        If frm.ShowDialog() <> DialogResult.OK Then Return False
        If txt.Text = strPassword Then Return True
        MessageBox.Show("密码错误！", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return False
    End Function
End Class

''' <summary>在注册表编辑器中打开指定的键。</summary>
Public Class RegistryJump
    ''' <summary>把 keyPath 存为 regedit 的 LastKey，再启动 regedit。valueName 未用。</summary>
    Public Shared Sub RegEditJump(ByVal keyPath As String, ByVal valueName As String)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Applets\Regedit")
            ' On its next start regedit opens at LastKey. The path must begin with the hive name,
            ' such as HKEY_CURRENT_USER\Software\..., under the root name regedit shows.
            key.SetValue("LastKey", "我的电脑\" & keyPath)
        End Using
        ' Only a regedit started after the value is written opens at that key; a regedit that is
        ' already running is not moved.
        Process.Start("regedit")
    End Sub
End Class
