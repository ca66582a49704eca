Imports System.Text

''' <summary>The rules the forms rest on: command forms, dates, icons, details, shortcuts, the analysis' registry search.</summary>
Public Class RuleTests

    <Fact>
    Public Sub GetAppDirectory_CommandForms()
        ' A bare Uninstaller, with no form, is enough to call its private helpers.
        Dim u As New Uninstaller
        'msiexec commands never name a folder; drive paths (C:\…) don't exist under Mono, so no form
        'passes the final check here, and none of them throws
        For Each cmd As String In {"MsiExec.exe /X{11111111-2222-3333-4444-555555555555}",
                                   """C:\Program Files\Foo\unins000.exe"" /SILENT",
                                   "C:\Program Files\Foo\uninst.exe /S",
                                   "RunDll32 C:\PROGRA~1\COMMON~1\foo.dll,Uninstall",
                                   "%WINDIR%\Foo\remove.exe", "/opt/foo/uninstall.sh", ""}
            ' Every command form, including the empty string, yields "" instead of throwing.
            Assert.Equal("", CallPrivate(u, "GetAppDirectory", cmd))
        Next
    End Sub

    <Fact>
    Public Sub ParDate_yyyyMMdd_Empty_AndTooShortThrows()
        Dim u As New Uninstaller
        ' Eight digits yyyyMMdd get dashes inserted, an empty input gives empty, and a
        ' four-character input throws ArgumentOutOfRangeException instead of returning a partial
        ' date.
        Assert.Equal("2024-01-15", CallPrivate(u, "parDate", "20240115"))
        Assert.Equal("", CallPrivate(u, "parDate", ""))
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() CallPrivate(u, "parDate", "2024"))
    End Sub

    <Fact>
    Public Sub GetExeIconPath_LargestExeOfTopFolder()
        Dim dir As String = NewTempDir()
        Directory.CreateDirectory(Path.Combine(dir, "sub"))
        ' Each entry is "name:size in bytes". The sizes make b.exe (300) the largest exe in the
        ' top folder. d.txt (1000) is not an exe, and sub/e.exe (2000) lies in a subfolder.
        For Each f As String In {"a.exe:10", "b.exe:300", "c.exe:100", "d.txt:1000", "sub/e.exe:2000"}
            File.WriteAllBytes(Path.Combine(dir, f.Split(":"c)(0)), New Byte(CInt(f.Split(":"c)(1)) - 1) {})
        Next
        Dim u As New Uninstaller
        ' An empty folder gives "".
        Assert.Equal(Path.Combine(dir, "b.exe"), CallPrivate(u, "GetExeIconPath", dir))
        Assert.Equal("", CallPrivate(u, "GetExeIconPath", NewTempDir))
    End Sub

    <Fact>
    Public Sub AddOtherDetails_RowsInOrder_SystemComponentAlways()
        ' Full holds every detail value. Bare holds only a DisplayName, which never becomes a row.
        SetPrograms({"Full", "DisplayVersion", "3.0", "SystemComponent", 1, "Language", 2052, "Publisher", "P", "HelpTelephone", "123",
                     "Contact", "C", "InstallSource", "/src", "Comments", "note"},
                    {"Bare", "DisplayName", "Bare"})
        Dim u As New Uninstaller
        ' The keys are looked up by lowercase names ("full", "bare") although they were created as
        ' "Full" and "Bare". SystemComponent 1 shows as 是, an absent value shows as 否, and
        ' Language shows the raw number.
        For Each expected As String() In New String()() {New String() {"full", "版本=3.0;系统组件=是;语言=2052;发行者=P;帮助电话=123;联系=C;安装源=/src;备注=note"},
                                                                 New String() {"bare", "系统组件=否"}}
            Dim lv As New ListView
            u.AddOtherDetails(expected(0), lv)
            Assert.Equal(expected(1), String.Join(";", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "=" & i.SubItems(1).Text)))
        Next
    End Sub

    ''' <summary>A .lnk file in the Shell Link binary format: header, optional IDList, LinkInfo with a local path, then the strings.</summary>
    Private Shared Function MakeLink(ByVal target As String, ByVal workDir As String, ByVal icon As String, ByVal unicode As Boolean) As String
        Dim ms As New MemoryStream, w As New BinaryWriter(ms)
        ' LinkInfo, WorkingDir and IconLocation are always set. The Unicode variant adds a target
        ' IDList, a Name string and IsUnicode.
        Dim flags As Integer = &H2 Or &H10 Or &H40 Or If(unicode, &H1 Or &H4 Or &H80, 0)
        ' The header is 0x4C (76) bytes. The size, CLSID and flags take 4 + 16 + 4 = 24 of them,
        ' and the array of &H4C - 25 + 1 = 52 zeros fills the rest.
        w.Write(&H4C) : w.Write(New Guid("00021401-0000-0000-C000-000000000046").ToByteArray) : w.Write(flags) : w.Write(New Byte(&H4C - 25) {})
        ' An IDList of size 4 with four zero bytes, which the reader has to skip to reach
        ' LinkInfo.
        If unicode Then w.Write(CUShort(4)) : w.Write(New Byte(3) {})
        Dim base() As Byte = Encoding.UTF8.GetBytes(target & vbNullChar)
        ' LinkInfo header fields: total size, header size 0x1C, flag 1 for a local base path, no
        ' volume ID, path offset 0x1C, no network part, and suffix offset after the path. For
        ' "/opt/foo/foo.exe" (17 bytes with its null) the total is 28 + 17 + 1 = 46.
        For Each n As Integer In {&H1C + base.Length + 1, &H1C, 1, 0, &H1C, 0, &H1C + base.Length} : w.Write(n) : Next
        w.Write(base) : w.Write(CByte(0))
        ' Each string is prefixed with its length as a 16-bit character count; for UTF-8 this
        ' equals the byte count only because these strings are ASCII. The description comes first
        ' only when HasName is set.
        For Each s As String In If(unicode, {"description", workDir, icon}, {workDir, icon})
            w.Write(CUShort(s.Length)) : w.Write(If(unicode, Encoding.Unicode, Encoding.UTF8).GetBytes(s))
        Next
        Dim file As String = Path.Combine(NewTempDir, "test.lnk")
        IO.File.WriteAllBytes(file, ms.ToArray)
        Return file
    End Function

    <Fact>
    Public Sub ShellShortcut_ReadsLinkFile_EmptyOrUnreadableGivesEmpty()
        For Each unicode As Boolean In {True, False}
            Dim s As New clsShortcut.ShellShortcut(MakeLink("/opt/foo/foo.exe", "/opt/foo", "/opt/foo/foo.ico", unicode))
            Assert.Equal({"/opt/foo/foo.exe", "/opt/foo", "/opt/foo/foo.ico"}, {s.Path, s.WorkingDirectory, s.IconPath})
        Next
        ' An empty path, a three-byte file and a missing file all give three empty strings without
        ' throwing.
        Dim garbage As String = Path.Combine(NewTempDir, "bad.lnk")
        File.WriteAllBytes(garbage, {1, 2, 3})
        For Each p As String In {"", garbage, garbage & ".missing"}
            Dim s As New clsShortcut.ShellShortcut(p)
            Assert.Equal({"", "", ""}, {s.Path, s.WorkingDirectory, s.IconPath})
        Next
    End Sub

    <Fact>
    Public Sub Analyze_RegistryMatches_ByFileNameNameLocationSubKey()
        ' Four candidate keys are planted: App Paths, a ClassesRoot key, and two user keys whose
        ' values are the exact display name and a longer name.
        Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\App Paths\barapp.exe").SetValue("", "/opt/Bar App/barapp.exe")
        Registry.ClassesRoot.CreateSubKey("barapp\shell").SetValue("", "open")
        Registry.CurrentUser.CreateSubKey("Software\BarSoft\Named").SetValue("Title", "Bar App")
        Registry.CurrentUser.CreateSubKey("Software\BarSoft\Other").SetValue("Title", "Bar Application")
        ' Two uninstall keys share the display name, but only the one matching the key name given
        ' to Analyze is expected.
        SetPrograms({"BarApp_is1", "DisplayName", "Bar App"}, {"Unrelated", "DisplayName", "Bar App"})
        Dim frmA As New frmAnalyze
        Try
            ' The shared form has to be set before searching, because results go to its
            ' livSummary.
            Analyze.objFrmAnalyze = frmA
            ' The location ends in a backslash, while the App Paths match is reported as "/opt/Bar
            ' App" without it.
            Dim a As New Analyze("Bar App", "barapp", "barapp_is1", "/opt/Bar App\")
            a.SearchRegistry()
            ' The second column says what each key matched on: the file name, the exact display
            ' name, the location or the key name. "Bar Application" and the Unrelated key are not
            ' matched.
            Assert.Equal({"HKEY_CLASSES_ROOT\barapp|barapp", "HKEY_CURRENT_USER\software\barsoft\named|Bar App",
                          "HKEY_LOCAL_MACHINE\software\microsoft\windows\currentversion\app paths\barapp.exe|/opt/Bar App",
                          "HKEY_LOCAL_MACHINE\software\microsoft\windows\currentversion\uninstall\barapp_is1|barapp_is1"},
                         frmA.livSummary.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & i.SubItems(1).Text).ToArray)
        Finally
            frmA.Dispose()
            Registry.ClassesRoot.DeleteSubKeyTree("barapp")
            Registry.CurrentUser.DeleteSubKeyTree("Software\BarSoft")
        End Try
    End Sub

    <Fact>
    Public Sub Analyze_RemoveRegSubKey_EachHive_WholeTree_MissingCountsAsRemoved()
        Dim hives As RegistryKey() = {Registry.ClassesRoot, Registry.CurrentUser, Registry.LocalMachine}
        For Each hive As RegistryKey In hives
            hive.CreateSubKey("Software\RemoveMe\Sub").SetValue("v", "1")
        Next
        Dim frmA As New frmAnalyze
        Try
            Analyze.objFrmAnalyze = frmA
            ' Empty strings fill the arguments that removing a key does not use.
            Dim a As New Analyze("x", "", "x", "")
            For Each hive As RegistryKey In hives
                ' The full path starts with the hive's name, and the whole tree, including Sub,
                ' goes at once. A second call on the now-missing key still returns True.
                Assert.True(a.RemoveRegSubKey(hive.Name & "\Software\RemoveMe"))
                Assert.Null(hive.OpenSubKey("Software\RemoveMe"))
                Assert.True(a.RemoveRegSubKey(hive.Name & "\Software\RemoveMe"))
            Next
        Finally
            frmA.Dispose()
        End Try
    End Sub

    ''' <summary>停止 and 关闭 come as a user's clicks do: as messages among the scan's rows.</summary>
    <Fact>
    Public Sub Analysis_StopShowsThePartialResult_ClosingDuringAScanOrAfterAStopReturns()
        Dim dir As String = Path.Combine(NewTempDir, "ManyFiles")
        Directory.CreateDirectory(dir)
        ' 2000 files make the scan last long enough for the stop to arrive partway through.
        For i As Integer = 1 To 2000
            File.WriteAllText(Path.Combine(dir, "f" & i & ".txt"), "")
        Next
        SetPrograms({"ManyFiles", "DisplayName", "Many Files", "UninstallString", "/bin/true", "InstallLocation", dir})
        Dim f As frmMain = OpenMain()
        Try
            SelectItem(f, "Many Files")
            For Each stopFirst As Boolean In {True, False}
                Dim frmA As New frmAnalyze, count As Integer = -1, statusText As String = ""
                ' The user thread waits for the first row, then posts through BeginInvoke so its
                ' click runs on the UI thread among the scan's own updates.
                Dim user As New Threading.Thread(Sub()
                                                     Do While frmA.livSummary.Items.Count = 0 : Threading.Thread.Sleep(20) : Loop
                                                     frmA.BeginInvoke(New MethodInvoker(Sub()
                                                                                            If stopFirst Then
                                                                                                ' Clicking the analyze button during a scan stops
                                                                                                ' it.
                                                                                                frmA.btnAnalyze.PerformClick()
                                                                                                count = frmA.livSummary.Items.Count : statusText = Status(frmA.DotNetBarManager1.Bars)
                                                                                            End If
                                                                                            frmA.Close()
                                                                                        End Sub))
                                                 End Sub) With {.IsBackground = True}
                frmA.Show()
                user.Start()
                ' The click starts the scan and returns only once the form has been closed and
                ' disposed, within the 30-second bound.
                Within30Seconds(Sub()
                                    frmA.btnAnalyze.PerformClick()
                                    WaitFor(Function() frmA.IsDisposed)
                                End Sub)
                If stopFirst Then
                    ' Stopping partway leaves at least one row but fewer than the 2000 files, and
                    ' the status shows that partial count.
                    Assert.InRange(count, 1, 1999)
                    Assert.Equal("项目数：" & count, statusText)
                End If
            Next
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
