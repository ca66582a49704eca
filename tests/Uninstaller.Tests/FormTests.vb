''' <summary>One test for each thing the Uninstaller does, through frmMain, frmDetails and frmAnalyze as the program joins them.</summary>
Public Class FormTests
    ''' <summary>
    ''' Appended to the MONO_REGISTRY_PATH folder so that an rm command, given as an
    ''' UninstallString, can delete a program's uninstall key on disk. The path is lowercase and
    ''' uses forward slashes to match that on-disk path.
    ''' </summary>
    Private Const UninstallDir As String = "/LocalMachine/software/microsoft/windows/currentversion/uninstall/"

    ''' <summary>
    ''' Saves the stock application icon into a fresh temp folder and returns its path. The caller
    ''' appends ",0" as an icon index, which is the form a registry DisplayIcon value takes.
    ''' </summary>
    Private Shared Function MakeIcon() As String
        Dim ico As String = Path.Combine(NewTempDir, "alpha.ico")
        Using fs As FileStream = File.Create(ico)
            SystemIcons.Application.Save(fs)
        End Using
        Return ico
    End Function

    ''' <summary>
    ''' Flattens a two-column ListView into "name=value" pairs joined by semicolons, so a whole
    ''' details list can be compared with one expected string. Every item needs a first subitem, or
    ''' SubItems(1) throws.
    ''' </summary>
    Private Shared Function Rows(ByVal lv As ListView) As String
        Return String.Join(";", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "=" & i.SubItems(1).Text))
    End Function

    ''' <summary>
    ''' Covers the main list: which keys appear, the size and date columns, icons, the count text,
    ''' the hotfix filter and the red marking of programs the previous run did not know.
    ''' </summary>
    <Fact>
    Public Sub List_SizesCount_HotFixes_NewMarks()
        Dim dirB As String = NewTempDir()
        ' Beta gets no EstimatedSize, so its expected size of 1.00 can only come from measuring
        ' this single 1 MiB file in its InstallLocation.
        File.WriteAllBytes(Path.Combine(dirB, "data.bin"), New Byte(1024 * 1024 - 1) {})
        ' Each array is a key name followed by value name/value pairs. NoName has no DisplayName
        ' and is expected to stay out of the list. KB100's name is the one the hotfix filter must
        ' catch.
        SetPrograms({"Alpha", "DisplayName", "Alpha Editor", "UninstallString", "/bin/true", "DisplayIcon", MakeIcon() & ",0", "InstallDate", "20240115", "EstimatedSize", 2048},
                    {"Beta", "DisplayName", "Beta Tool", "UninstallString", "/bin/beta /u", "InstallLocation", dirB},
                    {"KB100", "DisplayName", "修补程序 KB100", "UninstallString", "/bin/true"},
                    {"NoName", "UninstallString", "/bin/true"})
        Dim f As frmMain = OpenMain()
        Try
            ' Four keys give three rows, because the key without a DisplayName is skipped.
            Assert.Equal({"Alpha Editor", "Beta Tool", "修补程序 KB100"}, Names(f.livUninstaller))
            Dim a As ListViewItem = f.livUninstaller.Items(0), b As ListViewItem = f.livUninstaller.Items(1)
            ' Alpha's EstimatedSize of 2048 becomes "2.00" (2048 / 1024), and InstallDate 20240115
            ' becomes "2024-01-15". The fourth column repeats the UninstallString.
            Assert.Equal({"2.00", "2024-01-15", "/bin/true"}, {a.SubItems(1).Text, a.SubItems(2).Text, a.SubItems(3).Text})
            ' Beta has no InstallDate, so its date is the install folder's creation date, passed
            ' through CStr and so in the current culture's format.
            Assert.Equal({"1.00", CStr(New DirectoryInfo(dirB).CreationTime.Date)}, {b.SubItems(1).Text, b.SubItems(2).Text})
            ' Alpha's icon is loaded from its DisplayIcon file and gets an index above 0. KB100
            ' has no icon source and keeps index 0.
            Assert.NotEqual(0, a.ImageIndex)
            Assert.Equal(0, f.livUninstaller.Items(2).ImageIndex)
            ' The count text counts listed rows (three), not uninstall keys (four).
            Assert.Equal("安装的程序共有 3个", f.PanelEx1.Text)

            ' Checking the box hides KB100, and unchecking brings it back. WaitList runs after
            ' each toggle, before the rows are read.
            f.chkDontShowHotFix.Checked = True : WaitList(f)
            Assert.Equal({"Alpha Editor", "Beta Tool"}, Names(f.livUninstaller))
            f.chkDontShowHotFix.Checked = False : WaitList(f)
            Assert.Equal(3, f.livUninstaller.Items.Count)

            'the last run knew only Alpha Editor
            File.WriteAllLines(Path.Combine(CStr(GetField(GetField(f, "objUninstaller"), "CurrentDirectory")), "LastUninstall.dat"), {"Alpha Editor"})
            f.chkMarkedRed.Checked = True
            ' Every listed name missing from the file turns red: here Beta Tool and KB100, in list
            ' order.
            Assert.Equal({False, True, True}, f.livUninstaller.Items.Cast(Of ListViewItem).Select(Function(i) i.BackColor = Color.Red).ToArray)
            f.chkMarkedRed.Checked = False
            ' Unchecking sets every row to White, not back to whatever colour it had before.
            Assert.All(f.livUninstaller.Items.Cast(Of ListViewItem), Sub(i) Assert.Equal(Color.White, i.BackColor))
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Covers view switching, the find loop, the information panel and status bar, column sorting,
    ''' and a search after the list has been emptied.
    ''' </summary>
    <Fact>
    Public Sub Views_Sort_Find_InformationPanel()
        SetPrograms({"Alpha", "DisplayName", "Alpha Editor", "UninstallString", "/bin/true", "EstimatedSize", 2048},
                    {"Beta", "DisplayName", "Beta Tool", "UninstallString", "/bin/true"},
                    {"Gamma", "DisplayName", "Gamma Player", "UninstallString", "/bin/true"})
        Dim f As frmMain = OpenMain()
        Try
            Dim views As New List(Of View)
            ' Three clicks on BIView, starting from the view OpenMain leaves, give List, Details,
            ' LargeIcon, so the cycle wraps around.
            For i As Integer = 1 To 3
                ClickItem(f, "BIView") : views.Add(f.livUninstaller.View)
            Next
            Assert.Equal(New View() {View.List, View.Details, View.LargeIcon}, views.ToArray)
            ' The submenu item sets the view directly and checks only its own menu item.
            ClickItem(f, "SubBIDetails")
            Assert.Equal(View.Details, f.livUninstaller.View)
            Assert.True(CType(f.DotNetBarManager1.GetItem("SubBIDetails"), DevComponents.DotNetBar.ButtonItem).Checked)
            Assert.False(CType(f.DotNetBarManager1.GetItem("SubBILargeIcon"), DevComponents.DotNetBar.ButtonItem).Checked)

            ' "E" matches Alpha Editor, and also the lowercase e in Beta Tool and Gamma Player, so
            ' the search ignores case.
            f.EBTBIFind.TextBox.Text = "E"
            Dim found As New List(Of String)
            ' Each click continues from the current selection, and the fourth click wraps back to
            ' the first match.
            For i As Integer = 1 To 4
                CallPrivate(f, "EBBIFind_Click", Nothing, EventArgs.Empty)
                found.Add(f.livUninstaller.SelectedItems(0).Text)
            Next
            Assert.Equal({"Alpha Editor", "Beta Tool", "Gamma Player", "Alpha Editor"}, found)
            ' Selecting a match fills the name and size boxes (2048 shown as 2.00) and the status
            ' bar, and it enables Uninstall.
            Assert.Equal("Alpha Editor", f.EBProgramName.Text)
            Assert.Equal("大小（MB）：2.00", f.EBProgramSize.Text)
            Assert.Equal("程序名称：Alpha Editor；  命令行： /bin/true", Status(f.DotNetBarManager1.Bars))
            Assert.True(f.DotNetBarManager1.GetItem("BIUninstall").Enabled)
            ' The Watcher answers each message box with OK and records its text in Messages.
            Using w As New Watcher(DialogResult.OK)
                f.EBTBIFind.TextBox.Text = "zzz"
                CallPrivate(f, "EBBIFind_Click", Nothing, EventArgs.Empty)
                Assert.Equal({"未找到""zzz""应用程序！"}, w.Messages)
            End Using
            ' A failed search clears the selection, which also disables Details.
            Assert.Equal(0, f.livUninstaller.SelectedItems.Count)
            Assert.False(f.DotNetBarManager1.GetItem("BIDetails").Enabled)

            For Each expected As String() In New String()() {New String() {"Alpha Editor", "Beta Tool", "Gamma Player"}, New String() {"Gamma Player", "Beta Tool", "Alpha Editor"}}
                ' The first click on column 0 sorts ascending and the second reverses it.
                CallPrivate(f, "livUninstaller_ColumnClick", f.livUninstaller, New ColumnClickEventArgs(0))
                Assert.Equal(expected, Names(f.livUninstaller))
            Next

            ' After a refresh with no programs, "zzz" is still in the box, and searching the empty
            ' list gives the same not-found message.
            SetPrograms() : ClickItem(f, "BIRefresh") : WaitList(f)
            Using w As New Watcher(DialogResult.OK)
                CallPrivate(f, "EBBIFind_Click", Nothing, EventArgs.Empty)
                Assert.Equal({"未找到""zzz""应用程序！"}, w.Messages)
            End Using
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the details dialog, then switches it to another program through its combo box without
    ''' reopening it.
    ''' </summary>
    <Fact>
    Public Sub Details_LinksAndOtherDetails_AnotherProgramPicked()
        SetPrograms({"Alpha", "DisplayName", "Alpha Editor", "UninstallString", "/bin/true", "HelpLink", "http://example.com/help", "DisplayVersion", "2.1", "Publisher", "Alpha Soft"},
                    {"Beta", "DisplayName", "Beta Tool", "UninstallString", "/bin/true", "URLUpdateInfo", "http://example.com/update"})
        Dim f As frmMain = OpenMain()
        Try
            SelectItem(f, "Alpha Editor")
            Dim seen As New List(Of String)
            ' The handler sees each form the Watcher meets. The seen.Count guard makes it act only
            ' once, reading the current entry (Alpha) and then index 1 (Beta) before closing the
            ' dialog.
            Using w As New Watcher(DialogResult.OK, Sub(frm)
                                                        Dim d As frmDetails = TryCast(frm, frmDetails)
                                                        If d Is Nothing OrElse seen.Count > 0 Then Return
                                                        For Each index As Integer In {d.cboPrograms.SelectedIndex, 1}
                                                            d.cboPrograms.SelectedIndex = index
                                                            seen.Add(d.llHelp.Text & "|" & d.llAbout.Text & "|" & d.llUpdate.Text & "|" & Rows(d.livInfo))
                                                        Next
                                                        d.Close()
                                                    End Sub)
                ClickItem(f, "BIDetails")
                ' The dialog closes without raising any message box.
                Assert.Empty(w.Messages)
            End Using
            ' Links with no value show a placeholder. The system component row is present even
            ' when the value is absent, and Alpha's rows come in the order version, system
            ' component, publisher.
            Assert.Equal({"http://example.com/help|[无信息]|[无信息]|版本=2.1;系统组件=否;发行者=Alpha Soft",
                          "[无信息]|[无信息]|http://example.com/update|系统组件=否"}, seen)
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Each uninstall runs the command, then shows an analysis form. A row leaves the list only
    ''' when the command really removed its key.
    ''' </summary>
    <Fact>
    Public Sub Uninstall_RunsCommandWaits_Analysis_RowGoesOnlyWithItsKey()
        ' The variable names the folder holding the registry, which the rm command below needs.
        Dim reg As String = Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH")
        Assert.NotNull(reg)     'never the machine's own registry
        'the key its uninstaller deletes has a name no other test uses: this process keeps a key it has opened
        SetPrograms({"Gone", "DisplayName", "Alpha Editor", "UninstallString", "/bin/rm -rf " & reg & UninstallDir & "gone"},
                    {"Beta", "DisplayName", "Beta Tool", "UninstallString", "/bin/true"})
        Dim f As frmMain = OpenMain()
        Try
            ' A HashSet counts a form only once, even if the Watcher sees it several times.
            Dim analyses As New HashSet(Of Form)
            Using w As New Watcher(DialogResult.OK, Sub(frm)
                                                        ' Only visible analysis forms are counted and
                                                        ' closed, so each uninstall's analysis is dismissed.
                                                        If TypeOf frm Is frmAnalyze AndAlso frm.Visible Then analyses.Add(frm) : frm.Close()
                                                    End Sub)
                ' Alpha's command deletes its own key, so its row goes. Beta's /bin/true leaves
                ' its key, so its row stays even after the uninstall.
                For Each name As String In {"Alpha Editor", "Beta Tool"}
                    SelectItem(f, name)
                    ClickItem(f, "BIUninstall")
                Next
                Assert.Empty(w.Messages)
            End Using
            ' One analysis form per uninstall gives two.
            Assert.Equal(2, analyses.Count)
            Assert.Equal({"Beta Tool"}, Names(f.livUninstaller))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LogOff_AfterTheQuestion_KeyAndRowGo()
        SetPrograms({"Alpha", "DisplayName", "Alpha Editor", "UninstallString", "/bin/true"},
                    {"Beta", "DisplayName", "Beta Tool", "UninstallString", "/bin/true"})
        Dim f As frmMain = OpenMain()
        Try
            SelectItem(f, "Alpha Editor")
            ' No leaves everything as it was, and Yes deletes the key. Each click asks exactly one
            ' question.
            For Each answer As DialogResult In {DialogResult.No, DialogResult.Yes}
                Using w As New Watcher(answer)
                    ClickItem(f, "BILogoff")
                    Assert.Single(w.Messages)
                End Using
            Next
            Assert.Equal({"Beta Tool"}, Names(f.livUninstaller))
            Assert.Null(Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Uninstall\Alpha"))
            ' Once the selected row is removed, the selection moves to the remaining row.
            Assert.Equal("Beta Tool", f.livUninstaller.SelectedItems(0).Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Analysis_FindsLeftovers_SelectAll_RemovesChecked()
        ' Leftovers are planted: an install folder with two files, a desktop shortcut named like
        ' the display name, a ClassesRoot key named like the exe, and a user key whose value
        ' points into the folder.
        Dim dir As String = Path.Combine(NewTempDir, "FooTool")
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, "foo.exe"), "MZ")
        File.WriteAllText(Path.Combine(dir, "readme.txt"), "readme")
        Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Directory.CreateDirectory(desktop)
        File.WriteAllText(Path.Combine(desktop, "Foo Tool.lnk"), "")
        Registry.ClassesRoot.CreateSubKey("foo").SetValue("", "Foo document")
        Registry.CurrentUser.CreateSubKey("Software\FooSoft\Settings").SetValue("Path", dir & "/foo.exe")
        SetPrograms({"FooTool", "DisplayName", "Foo Tool", "UninstallString", "/bin/true", "InstallLocation", dir, "DisplayIcon", dir & "/foo.exe"})
        Dim f As frmMain = OpenMain()
        Dim frmA As New frmAnalyze
        Try
            SelectItem(f, "Foo Tool")
            frmA.Show()
            frmA.btnAnalyze.PerformClick()
            ' The scan is over once the button reads "分析" again and Remove is enabled.
            WaitFor(Function() frmA.btnAnalyze.Text = "分析" AndAlso frmA.btnRemove.Enabled)
            Dim found As String() = frmA.livSummary.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & i.SubItems(2).Text).ToArray
            ' Both lists are sorted before comparing, because the search order is not fixed. The
            ' shortcut is expected twice, which makes eight rows.
            Assert.Equal({dir & "/foo.exe|文件信息", dir & "/readme.txt|文件信息", dir & "|文件夹信息",
                          desktop & "/Foo Tool.lnk|快捷方式", desktop & "/Foo Tool.lnk|快捷方式",
                          "HKEY_CLASSES_ROOT\foo|注册表信息", "HKEY_CURRENT_USER\software\foosoft\settings|注册表信息",
                          "HKEY_LOCAL_MACHINE\software\microsoft\windows\currentversion\uninstall\footool|注册表信息"}.OrderBy(Function(x) x), found.OrderBy(Function(x) x))
            ' The status bar's count equals the number of rows.
            Assert.Equal("项目数：8", Status(frmA.DotNetBarManager1.Bars))

            ' Select-all toggles the check on every row.
            frmA.chkSelectAll.Checked = False
            Assert.Equal(0, frmA.livSummary.CheckedItems.Count)
            frmA.chkSelectAll.Checked = True
            Assert.Equal(8, frmA.livSummary.CheckedItems.Count)

            ' Remove first asks whether to back up the registry; answering No goes on without a
            ' backup.
            Using w As New Watcher(DialogResult.No)
                frmA.btnRemove.PerformClick()
                Assert.Equal("您想要备份注册表以便可以恢复一些错误的更改吗？", w.Messages(0))
            End Using
            Assert.False(Directory.Exists(dir))
            Assert.False(File.Exists(Path.Combine(desktop, "Foo Tool.lnk")))
            ' readme.txt is expected under the user's Trash files folder in LocalApplicationData,
            ' even though the install folder itself no longer exists.
            Dim trash As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Trash", "files")
            Assert.True(File.Exists(Path.Combine(trash, "readme.txt")))
            Assert.Null(Registry.ClassesRoot.OpenSubKey("foo"))
            Assert.Null(Registry.CurrentUser.OpenSubKey("Software\FooSoft\Settings"))
            Assert.Null(Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Uninstall\FooTool"))
            'what is left is what could not be removed (the shortcut's second row: it is gone already)
            Dim left As Integer = frmA.livSummary.CheckedItems.Count
            Assert.InRange(left, 0, 1)
            ' The status bar reports either that everything was removed or how many checked rows
            ' are left.
            Assert.Equal(If(left = 0, "所选项目已全部删除", left & "个项目未被删除！"), Status(frmA.DotNetBarManager1.Bars))
        Finally
            frmA.Dispose()
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Backup is tried on a small and on a large registry, then a valid and an invalid .reg file
    ''' are restored.
    ''' </summary>
    <Fact>
    Public Sub BackupRegistry_OnlyAbove30MB_AndRestore()
        Dim dir As String = NewTempDir()
        For Each big As Boolean In {False, True}
            If big Then
                Using k As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\BigData")
                    ' 16 Mi characters, which is 32 MiB as UTF-16. Only with this value present
                    ' does the backup report success.
                    k.SetValue("Blob", New String("x"c, 16 * 1024 * 1024))
                End Using
            End If
            Dim f As frmMain = OpenMain()
            ' The file name comes from the Boolean ("False.reg" / "True.reg"), so each run writes
            ' its own file.
            Dim backup As String = Path.Combine(dir, big & ".reg")
            Try
                Using w As New Watcher(DialogResult.No, Sub(frm)
                                                            ' When the save dialog shows, ChooseFile enters the
                                                            ' backup path into it.
                                                            If frm.Visible AndAlso frm.Text = "备份注册表" Then ChooseFile(f.SaveFileDialog1, backup)
                                                        End Sub)
                    ClickItem(f, "BIBackupRegistry")
                    Assert.Equal({If(big, "注册表备份完成，您想查看它吗？", "备份注册表失败！")}, w.Messages)
                End Using
                ' Both runs leave a file with the registry-script header, including the run
                ' reported as failed.
                Assert.StartsWith("Windows Registry Editor Version 5.00", File.ReadAllText(backup))
                ' Only the large run shows the completed status; the small run keeps the waiting
                ' text.
                Assert.Equal(If(big, "注册表已成功备份！", "正在备份注册表，请稍等..."), Status(f.DotNetBarManager1.Bars))
            Finally
                f.Dispose()
                ' The False argument stops DeleteSubKeyTree from throwing in the first run, where
                ' the key was never created.
                Registry.CurrentUser.DeleteSubKeyTree("Software\BigData", False)
            End Try
        Next

        SetPrograms({"Alpha", "DisplayName", "Alpha Editor", "UninstallString", "/bin/true"})
        Dim restore As String = Path.Combine(dir, "restore.reg")
        ' A valid script that adds a "Restored" uninstall key.
        File.WriteAllText(restore, "Windows Registry Editor Version 5.00" & vbCrLf & vbCrLf &
                          "[HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Restored]" & vbCrLf &
                          """DisplayName""=""Restored App""" & vbCrLf & """UninstallString""=""/bin/true""" & vbCrLf)
        'a file that is no registry script is not imported, and that is said
        Dim notes As String = Path.Combine(dir, "notes.reg")
        ' This file lacks the header line, so it is not imported.
        File.WriteAllText(notes, "[HKEY_CURRENT_USER\Software\Notes]")
        Dim g As frmMain = OpenMain()
        Try
            For Each attempt As String() In {New String() {restore, "已成功还原注册表！"}, New String() {notes, "未能还原注册表！"}}
                Using w As New Watcher(DialogResult.OK, Sub(frm)
                                                            ' When the open dialog shows, ChooseFile enters the
                                                            ' file for this attempt.
                                                            If frm.Visible AndAlso frm.Text = "还原注册表" Then ChooseFile(g.OpenFileDialog1, attempt(0))
                                                        End Sub)
                    ClickItem(g, "BIRestoreRegistry")
                    Assert.Equal({attempt(1)}, w.Messages)
                End Using
                WaitList(g)
                ' Both attempts expect the same list: the failed import adds nothing, and the
                ' restored key stays.
                Assert.Equal({"Alpha Editor", "Restored App"}, Names(g.livUninstaller))
            Next
        Finally
            g.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ForceShowComponents_BackedUp_AndRestored()
        ' sysoc.inf must contain "hide" beforehand, so the forced display makes a visible change.
        Dim sysoc As String = Path.Combine(Environment.GetEnvironmentVariable("WINDIR"), "inf", "sysoc.inf")
        Dim original As String = File.ReadAllText(sysoc)
        Assert.Contains("hide", original)
        Dim f As frmMain = OpenMain()
        Try
            Using w As New Watcher(DialogResult.No)
                ' Answering No declines to view the components right away.
                CallPrivate(f, "EBBIForceShowing_Click", Nothing, EventArgs.Empty)
                Assert.Equal({"已强制显示所有了的组件，是否立即查看及处理这些组件！"}, w.Messages)
            End Using
            ' INIRead with only a section returns the key names separated by null characters. No
            ' key's value may still contain "hide" in any case.
            For Each component As String In PCL.MyClsAccessINI.INIRead(sysoc, "Components").Split(ControlChars.NullChar)
                Assert.DoesNotContain("hide", PCL.MyClsAccessINI.INIRead(sysoc, "Components", component).ToLower)
            Next
            ' The original file is copied unchanged to Backup under the startup path before it is
            ' edited.
            Assert.Equal(original, File.ReadAllText(Path.Combine(Application.StartupPath, "Backup", "sysoc.inf")))
            Using w As New Watcher(DialogResult.OK)
                ' Restore copies that backup over the edited file.
                CallPrivate(f, "EBBIRestoreComponent_Click", Nothing, EventArgs.Empty)
                Assert.Equal({"已成功恢复！"}, w.Messages)
            End Using
            Assert.Equal(original, File.ReadAllText(sysoc))
        Finally
            f.Dispose()
            ' The Backup folder is deleted so that later runs start without it.
            Directory.Delete(Path.Combine(Application.StartupPath, "Backup"), True)
        End Try
    End Sub

    <Fact>
    Public Sub Exit_WritesLastUninstallDat()
        SetPrograms({"Alpha", "DisplayName", "Alpha Editor", "UninstallString", "/bin/true"},
                    {"Beta", "DisplayName", "Beta Tool", "UninstallString", "/bin/true"})
        Dim f As frmMain = OpenMain()
        ' The path is read before Close, through the form's uninstaller object.
        Dim dat As String = Path.Combine(CStr(GetField(GetField(f, "objUninstaller"), "CurrentDirectory")), "LastUninstall.dat")
        f.Close()
        ' The file gets one displayed name per line, in list order.
        Assert.Equal({"Alpha Editor", "Beta Tool"}, File.ReadAllLines(dat))
    End Sub
End Class
