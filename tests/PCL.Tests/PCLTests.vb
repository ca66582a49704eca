Imports Microsoft.Win32
Imports PCL

Public Class PCLTests
    Private Shared Function NewTempDir() As String
        ' A fresh folder on each call, so tests never share files.
        Dim d As String = Path.Combine(Path.GetTempPath, "pcltest-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    Private Shared Function ProgramKey() As RegistryKey
        Return MyClsDetermineRegister.ProgramKey("")     'the key of the product that calls DetermineRegistered
    End Function

    <Fact>
    Public Sub Trial_StartsAt30_AndRefusesStoredRegistration()
        ' Without FirstRun the trial counts from today and reports 30 days left.
        ProgramKey().DeleteValue("FirstRun", False)
        Assert.Equal("30", MyClsDetermineRegister.DetermineRegistered(""))
        ' A stored name and code leave the answer unchanged; the trial count is still returned.
        ProgramKey().SetValue("RegName", "someone")
        ProgramKey().SetValue("RegCode", "1234-5678")
        Assert.Equal("30", MyClsDetermineRegister.DetermineRegistered(""))
    End Sub

    <Fact>
    Public Sub Trial_ExpiresAfter30Days()
        ' A first run 29 days ago leaves 30 - 29 = 1 day.
        ProgramKey().SetValue("FirstRun", Date.Today.AddDays(-29).ToString("yyyy-MM-dd"))
        Assert.Equal("1", MyClsDetermineRegister.DetermineRegistered(""))
        ' A first run 31 days ago is past the trial and gives 已过期.
        ProgramKey().SetValue("FirstRun", Date.Today.AddDays(-31).ToString("yyyy-MM-dd"))
        Assert.Equal("已过期", MyClsDetermineRegister.DetermineRegistered(""))
        ' A first-run date in the future also counts as expired, as does one that does not parse.
        ProgramKey().SetValue("FirstRun", Date.Today.AddDays(10).ToString("yyyy-MM-dd"))
        Assert.Equal("已过期", MyClsDetermineRegister.DetermineRegistered(""))
        ProgramKey().SetValue("FirstRun", "not-a-date")
        Assert.Equal("已过期", MyClsDetermineRegister.DetermineRegistered(""))
    End Sub

    <Fact>
    Public Sub INI_WriteKeepsOtherLines_AndReadsKeyList()
        Dim file As String = Path.Combine(NewTempDir, "sysoc.inf")
        ' The file mixes a comment, a quoted value, blank lines and several sections, so the
        ' writes can be checked to keep every line they do not change.
        IO.File.WriteAllLines(file, {"; comment", "[Version]", "Signature=""$Windows NT$""", "", "[Components]", "NetOC=netoc.dll,NetOcSetupProc,netoc.inf,,7", "Games=ocgen.dll,OcEntry,games.inf,HIDE,7", "", "[Other]", "a=1"})
        ' Section names match without regard to case; with no key given, the read returns the
        ' section's key names joined by vbNullChar.
        Assert.Equal("NetOC" & vbNullChar & "Games", MyClsAccessINI.INIRead(file, "components"))
        ' Key names also match without regard to case.
        Assert.Equal("ocgen.dll,OcEntry,games.inf,HIDE,7", MyClsAccessINI.INIRead(file, "Components", "games"))
        ' An existing key is replaced in place, a new key goes after the section's last key and
        ' before its blank line, and a new section is added at the end of the file.
        MyClsAccessINI.INIWrite(file, "Components", "Games", "ocgen.dll,OcEntry,games.inf,,7")
        MyClsAccessINI.INIWrite(file, "Components", "New", "x")
        MyClsAccessINI.INIWrite(file, "Added", "k", "v")
        Assert.Equal({"; comment", "[Version]", "Signature=""$Windows NT$""", "", "[Components]", "NetOC=netoc.dll,NetOcSetupProc,netoc.inf,,7", "Games=ocgen.dll,OcEntry,games.inf,,7", "New=x", "", "[Other]", "a=1", "[Added]", "k=v"}, IO.File.ReadAllLines(file))
        ' A missing key, section or file each read as an empty string.
        Assert.Equal("", MyClsAccessINI.INIRead(file, "Components", "Missing"))
        Assert.Equal("", MyClsAccessINI.INIRead(file, "Missing", "a"))
        Assert.Equal("", MyClsAccessINI.INIRead(file & ".none", "Other", "a"))
        Assert.Equal("", MyClsAccessINI.INIRead(file, "Missing"))
    End Sub

    <Fact>
    Public Sub ExtractIcons_ReadsPEIconResources()
        ' The test assembly itself carries the icon, with a red 16-pixel image and a blue 32-pixel
        ' image.
        Dim dll As String = GetType(PCLTests).Assembly.Location
        Dim objIcon As Icon = MyClsIcon.ExtractIcons(dll, 0)
        Assert.NotNull(objIcon)
        Assert.Equal(Color.FromArgb(255, 255, 0, 0), New Icon(objIcon, 16, 16).ToBitmap.GetPixel(8, 8))
        Assert.Equal(Color.FromArgb(255, 0, 0, 255), New Icon(objIcon, 32, 32).ToBitmap.GetPixel(8, 8))
        ' A negative number also finds an icon, while position 1 finds none, since the file holds
        ' just that one icon.
        Assert.NotNull(MyClsIcon.ExtractIcons(dll, -32512))
        Assert.Null(MyClsIcon.ExtractIcons(dll, 1))
        Assert.Null(MyClsIcon.ExtractIcons(dll & ".missing", 0))
        ' The small default icon is 16 pixels wide; a missing file gives Nothing.
        Assert.Equal(16, MyClsIcon.GetDefaultIcon(dll, MyClsIcon.IconSize.Small, "").Width)
        Assert.Null(MyClsIcon.GetDefaultIcon(dll & ".missing", MyClsIcon.IconSize.Small, ""))
    End Sub

    <Fact>
    Public Sub ExtractIcons_FindsBareNameInWinDirSystem32_AnyCase()
        ' WINDIR belongs to the whole process, so its old value is restored in Finally whatever
        ' the assert does.
        Dim oldWinDir As String = Environment.GetEnvironmentVariable("WINDIR")
        Dim winDir As String = NewTempDir()
        Directory.CreateDirectory(Path.Combine(winDir, "system32"))
        ' The copy has a lower-case name and the lookup uses mixed case, so the search under
        ' WINDIR\system32 must ignore case.
        IO.File.Copy(GetType(PCLTests).Assembly.Location, Path.Combine(winDir, "system32", "testicons.dll"))
        Try
            Environment.SetEnvironmentVariable("WINDIR", winDir)
            Assert.NotNull(MyClsIcon.ExtractIcons("TestIcons.DLL", 0))
        Finally
            Environment.SetEnvironmentVariable("WINDIR", oldWinDir)
        End Try
    End Sub

    <Fact>
    Public Sub PickIconDlg_OKReturnsFileAndIndex_CancelReturnsZero()
        Dim dll As String = GetType(PCLTests).Assembly.Location
        For Each result As DialogResult In {DialogResult.OK, DialogResult.Cancel}
            ' The builder starts out holding the file name, and its capacity is passed as the
            ' buffer size.
            Dim sb As New Text.StringBuilder(dll, 500)
            Dim index As Integer = 5
            ' The timer fires inside the dialog's modal loop, finds the dialog by its title and
            ' answers it, stopping first so that it answers only once.
            Dim timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Text = "更改图标")
                                       If f IsNot Nothing Then timer.Stop() : f.DialogResult = result
                                   End Sub
            timer.Start()
            Dim ret As Integer = MyClsIcon.PickIconDlg(IntPtr.Zero, sb, sb.Capacity, index)
            If result = DialogResult.OK Then
                ' OK returns non-zero and replaces index 5 with 0; Cancel returns 0; the file name
                ' stays either way.
                Assert.NotEqual(0, ret)
                Assert.Equal(0, index)      'only icon, selected in place of 5
            Else
                Assert.Equal(0, ret)
            End If
            Assert.Equal(dll, sb.ToString)
        Next
    End Sub

    <Fact>
    Public Sub Sorter_ReversesOnSecondClickOfSameColumn()
        Dim lv As New ListView, h As IntPtr = lv.Handle     'Mono sorts and selects only once the handle exists
        lv.Columns.Add("名称") : lv.Columns.Add("大小")
        For Each r As String() In {New String() {"b", "10"}, New String() {"a", "9"}, New String() {"c", "100"}}
            lv.Items.Add(New ListViewItem(r))
        Next
        Dim order = Function() String.Join(",", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' Column 1 sorts as numbers, so 9, 10 and 100 give a,b,c, where a text sort (10, 100, 9)
        ' would give b,c,a.
        clsListViewItemSorter.sortListView(lv, New ColumnClickEventArgs(1))
        Assert.Equal("a,b,c", order())
        ' A second click on the same column reverses the order.
        clsListViewItemSorter.sortListView(lv, New ColumnClickEventArgs(1))
        Assert.Equal("c,b,a", order())
        ' Clicking another column starts it ascending again.
        clsListViewItemSorter.sortListView(lv, New ColumnClickEventArgs(0))
        Assert.Equal("a,b,c", order())
    End Sub

    <Fact>
    Public Sub DeleteMoveToNext_AtEndSelectsNewLast()
        Dim lv As New ListView, h As IntPtr = lv.Handle     'Mono sorts and selects only once the handle exists
        lv.Items.Add("a") : lv.Items.Add("b") : lv.Items.Add("c")
        lv.Items(0).Selected = True
        ' Deleting the selected first row selects the row that moves into its place.
        ListViewMoveToNext.DeleteMoveToNext(lv)
        Assert.Equal("b", lv.SelectedItems(0).Text)
        lv.Items(1).Selected = True : lv.Items(0).Selected = False
        ' Deleting the last row selects the new last row, b.
        ListViewMoveToNext.DeleteMoveToNext(lv)
        Assert.Equal(1, lv.Items.Count)
        Assert.Equal("b", lv.SelectedItems(0).Text)
    End Sub

    <Fact>
    Public Sub ShellDelToRecycled_MovesFileAndFolderToTrash()
        Dim dir As String = NewTempDir(), trash As String = Path.Combine(dir, "data", "Trash")
        ' XDG_DATA_HOME points the trash into the temp folder, under data/Trash.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(dir, "data"))
        IO.File.WriteAllText(Path.Combine(dir, "my file.txt"), "x")
        Directory.CreateDirectory(Path.Combine(dir, "folder", "sub"))
        ' A backslash path is accepted too.
        Assert.True(FileOperate.ShellDelToRecycled(dir & "\my file.txt", True))
        Assert.True(FileOperate.ShellDelToRecycled(Path.Combine(dir, "folder"), True))
        Assert.False(IO.File.Exists(Path.Combine(dir, "my file.txt")))
        Assert.Equal("x", IO.File.ReadAllText(Path.Combine(trash, "files", "my file.txt")))
        ' The .trashinfo file records the original path with the space written as %20.
        Assert.Contains("Path=" & dir & "/my%20file.txt", IO.File.ReadAllText(Path.Combine(trash, "info", "my file.txt.trashinfo")))
        Assert.True(Directory.Exists(Path.Combine(trash, "files", "folder", "sub")))
        Assert.True(IO.File.Exists(Path.Combine(trash, "info", "folder.trashinfo")))
    End Sub
End Class
