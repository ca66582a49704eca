''' <summary>One test for each thing the program does, through the forms as the program opens them.</summary>
Public Class FormTests
    ''' <summary>
    ''' MyComputer, MyDocuments and RecycleBin are used below both as subkey names under the class
    ''' keys and as value names under NewStartPanel.
    ''' </summary>
    Private Const MyComputer As String = "{20D04FE0-3AEA-1069-A2D8-08002B30309D}"
    Private Const MyDocuments As String = "{450D8FBA-AD25-11D0-98A8-0800361B1103}"
    Private Const RecycleBin As String = "{645FF040-5081-101B-9F08-00AA002F954E}"
    Private Const ShellIcons As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Icons"
    Private Const DriveIcons As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons"
    Private Const Metrics As String = "Control Panel\Desktop\WindowMetrics"

    <Fact>
    Public Sub DesktopItemsAndFirstIconAreSavedAndShownAgain()
        ' Removes the icon settings of earlier tests, so every value asserted below was written by
        ' this test alone.
        ClearIconKeys()
        ' Windows' default: no icon size of the user's own, which the refresh leaves as it is.
        Registry.CurrentUser.CreateSubKey(Metrics).DeleteValue("Shell Icon Size", False)
        ' Show runs the form's Load, which fills the list and the radio buttons from the registry;
        ' without it the list would be empty.
        Using frm As New frmTweak
            frm.Show()
            ' With the hide keys cleared, all four desktop items come up checked and 我的电脑 is the
            ' first icon.
            Assert.Equal({"我的电脑", "我的文档", "网上邻居", "Internet Explorer"}, frm.livDesktopSystemIcon.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
            Assert.True(frm.livDesktopSystemIcon.Items.Cast(Of ListViewItem)().All(Function(i) i.Checked))
            Assert.True(frm.radMyComputer.Checked)
            ' Unchecking row 1 hides 我的文档, and radMyDoc makes it the first icon; neither is
            ' written until OK.
            frm.livDesktopSystemIcon.Items(1).Checked = False
            frm.radMyDoc.Checked = True
            ' The answer goes to the one modal window the button opens; Answering fails the test
            ' if a queued answer is left unused.
            Answering(Sub() frm.btnTweakOK.PerformClick(), Answer(DialogResult.OK))
        End Using
        Dim panel As String = ExplorerKey & "\HideDesktopIcons\NewStartPanel"
        ' A hidden item is stored as 1 under NewStartPanel and a shown one as 0.
        Assert.Equal(1, HKCU(panel, MyDocuments))
        Assert.Equal(0, HKCU(panel, MyComputer))
        ' Choosing 我的文档 as the first icon writes this SortOrderIndex under its Explorer class key.
        Assert.Equal(&H48, HKCU(ExplorerKey & "\CLSID\" & MyDocuments, "SortOrderIndex"))
        ' The refresh creates no Shell Icon Size value when none existed.
        Assert.Null(HKCU(Metrics, "Shell Icon Size"))
        Using frm As New frmTweak
            frm.Show()
            Assert.False(frm.livDesktopSystemIcon.Items(1).Checked)
            Assert.True(frm.livDesktopSystemIcon.Items(0).Checked)
            Assert.True(frm.radMyDoc.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub SystemIconsAreChangedRenamedAndRestored()
        ClearIconKeys()
        Using frm As New frmSystem
            frm.Show()
            Dim rows As ListView.ListViewItemCollection = frm.livSystem.Items
            ' Row order matters, because the rows below are picked by position: 0 is 我的电脑, 3 the
            ' empty recycle bin and 5 文件夹.
            Assert.Equal({"我的电脑", "我的文档", "网上邻居", "回收站（空）", "回收站（满）", "文件夹", "打开的文件夹"}, rows.Cast(Of ListViewItem)().Select(Function(i) i.Text))
            ' Cancelling the picker leaves row 0 untouched: column 3, the icon file, stays blank,
            ' and column 8 stays "false".
            Answering(Sub() Click(frm, "biChange"), Answer(DialogResult.Cancel))
            Assert.Equal("", rows(0).SubItems(3).Text)
            Assert.Equal("false", rows(0).SubItems(8).Text)
            SelectRow(frm.livSystem, 3)
            ' Item 40 of the picker becomes index 40 of shell32.dll, which Apply saves as
            ' "shell32.dll,40".
            Answering(Sub() Click(frm, "biChange"), Pick(40))
            SelectRow(frm.livSystem, 5)
            Answering(Sub() Click(frm, "biChange"), Pick(7))
            ' A pick puts the file in column 3 and the index in column 4, and sets column 8 to
            ' "true" until Apply writes the row.
            Assert.Equal({"shell32.dll", "7", "true"}, {rows(5).SubItems(3).Text, rows(5).SubItems(4).Text, rows(5).SubItems(8).Text})
            SelectRow(frm.livSystem, 0)
            Answering(Sub() Click(frm, "biRename"), TypeText("我的计算机"))
            Assert.Equal("我的计算机", rows(0).Text)
            ' Apply writes each changed row to its own place: the empty recycle bin to the Empty
            ' value in HKCU, 文件夹 to Shell Icons value "3" in HKLM, and the new name to the class
            ' key's default value.
            Answering(Sub() frm.btnApply.PerformClick(), Answer(DialogResult.OK))
        End Using
        Assert.Equal("shell32.dll,40", HKCU(ExplorerKey & "\CLSID\" & RecycleBin & "\DefaultIcon", "Empty"))
        Assert.Equal("shell32.dll,7", HKLM(ShellIcons, "3"))
        Assert.Equal("我的计算机", HKCU("Software\Classes\CLSID\" & MyComputer, ""))

        ' A second form shows the new name and index 40, so both are read back from the registry
        ' on Load.
        Using frm As New frmSystem
            frm.Show()
            Dim rows As ListView.ListViewItemCollection = frm.livSystem.Items
            Assert.Equal("我的计算机", rows(0).Text)
            Assert.Equal("40", rows(3).SubItems(4).Text)
            SelectRow(frm.livSystem, 3)
            ' biDefault and biDefaultName open no modal window, and this form closes without
            ' Apply, so the deletions asserted after the Using block happen at the clicks
            ' themselves.
            Click(frm, "biDefault")
            SelectRow(frm.livSystem, 5)
            Click(frm, "biDefault")
            SelectRow(frm.livSystem, 0)
            Click(frm, "biDefaultName")
            Assert.Equal("我的电脑", rows(0).Text)
            Assert.Equal("", rows(3).SubItems(3).Text)
        End Using
        Assert.Null(HKCU(ExplorerKey & "\CLSID\" & RecycleBin & "\DefaultIcon", "Empty"))
        Assert.Null(HKLM(ShellIcons, "3"))
        ' For 我的电脑 the name is kept as an empty string and the key stays, as RuleTests requires
        ' for the three desktop classes.
        Assert.Equal("", HKCU("Software\Classes\CLSID\" & MyComputer, ""))
    End Sub

    <Fact>
    Public Sub AppearanceShowsPreviewsAndWritesSizeAndSpacings()
        ' Seeds spacings of 80 and 90 pixels, which the form's Load reads into the two boxes.
        SystemParametersInfo(SPI_ICONHORIZONTALSPACING, 80, 0L, 3)
        SystemParametersInfo(SPI_ICONVERTICALSPACING, 90, 0L, 3)
        ShellIconSize = "32"
        Using frm As New frmAppearance
            frm.Show()
            ' A size of 32 shows as trackbar position 4; position 6 below gives 48-pixel previews.
            Assert.Equal(4, frm.tbIconSize.Value)
            Assert.Equal({80D, 90D}, {frm.nudHorizontalSpacing.Value, frm.nudIconVerticalspacing.Value})
            frm.tbIconSize.Value = 6
            ' Moving the trackbar rebuilds the previews at once: three items with 48 by 48 images.
            Assert.Equal(3, frm.livAppearance.Items.Count)
            Assert.Equal(New Size(48, 48), frm.livAppearance.LargeImageList.ImageSize)
            Assert.Equal(3, frm.livAppearance.LargeImageList.Images.Count)
            ' The numbers are typed key by key, not set through Value, so the boxes go through
            ' their own text handling as they would for a user.
            TypeInto(frm.nudHorizontalSpacing, "50")
            TypeInto(frm.nudIconVerticalspacing, "60")
            Answering(Sub() frm.btnApply.PerformClick(), Answer(DialogResult.OK))
            ' Spacing is stored as -375 - 15 * (pixels - 1): 50 gives -375 - 735 = -1110, and 60
            ' gives -375 - 885 = -1260.
            Assert.Equal({"48", "-1110", "-1260"}, {HKCU(Metrics, "Shell Icon Size"), HKCU(Metrics, "IconSpacing"), HKCU(Metrics, "IconVerticalSpacing")})
            ' Restore sets both boxes to 75; the Apply after it removes both values instead of
            ' writing -1485.
            frm.btnRestoreSpacing.PerformClick()
            Assert.Equal({75D, 75D}, {frm.nudHorizontalSpacing.Value, frm.nudIconVerticalspacing.Value})
            Answering(Sub() frm.btnApply.PerformClick(), Answer(DialogResult.OK))
        End Using
        Assert.Null(HKCU(Metrics, "IconSpacing"))
        Assert.Null(HKCU(Metrics, "IconVerticalSpacing"))
    End Sub

    <Fact>
    Public Sub RepairDeletesIconCacheAndDriveIcons()
        ' Seeds a drive icon, so the repair has a DriveIcons key to remove.
        Registry.LocalMachine.CreateSubKey(DriveIcons & "\C\DefaultIcon").SetValue("", "x.ico,0")
        Dim cache As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "IconCache.db")
        Directory.CreateDirectory(Path.GetDirectoryName(cache))
        ' The file only has to exist; the repair is expected to delete it whatever it holds.
        File.WriteAllText(cache, "")
        Using frm As New frmRepair
            frm.Show()
            ' Checking chkDriveIcon makes the repair remove the whole DriveIcons key as well as
            ' the cache file.
            frm.chkDriveIcon.Checked = True
            Answering(Sub() frm.btnRepair.PerformClick(), Answer(DialogResult.OK))
        End Using
        Assert.False(File.Exists(cache))
        Assert.Null(Registry.LocalMachine.OpenSubKey(DriveIcons))
    End Sub

    ''' <summary>The window's Load needs drive letters, so the drive row is the one initDrvIcon makes for C:.</summary>
    <Fact>
    Public Sub DriveIconIsSavedAndDeleted()
        ClearIconKeys()
        Using frm As New frmCustomExplorer
            ' Columns 5 and 6 hold the drive's default icon, shell32.dll index 8; picking that
            ' same icon later counts as a return to the default.
            frm.livCustomDrive.Items.Add(New ListViewItem(New String() {"C:", "", "", "", "", "shell32.dll", "8", "", "false"}))
            ' Selections need the list's window, which showing the form would make.
            Dim handle As IntPtr = frm.livCustomDrive.Handle
            SelectRow(frm.livCustomDrive, 0)
            ' Picker item 5 is saved on Apply as "shell32.dll,5", and getDriveIconInfo reads it
            ' back split into file and index.
            Answering(Sub() Click(frm, "biDriveChange"), Pick(5))
            Answering(Sub() Click(frm, "btnApply"), Answer(DialogResult.OK))
            Assert.Equal("shell32.dll,5", HKLM(DriveIcons & "\C\DefaultIcon", ""))
            Assert.Equal({"shell32.dll", "5"}, getDriveIconInfo("C:\"))
            ' biDriveDefault opens no modal window; the Apply after it deletes the whole C key.
            Click(frm, "biDriveDefault")
            Answering(Sub() Click(frm, "btnApply"), Answer(DialogResult.OK))
            Assert.Null(Registry.LocalMachine.OpenSubKey(DriveIcons & "\C"))
            ' Picking the default icon again also deletes a stored one.
            Answering(Sub() Click(frm, "biDriveChange"), Pick(5))
            Answering(Sub() Click(frm, "btnApply"), Answer(DialogResult.OK))
            ' Item 8 matches the default in columns 5 and 6, so this Apply removes the key that
            ' the Apply before it wrote.
            Answering(Sub() Click(frm, "biDriveChange"), Pick(8))
            Answering(Sub() Click(frm, "btnApply"), Answer(DialogResult.OK))
            Assert.Null(Registry.LocalMachine.OpenSubKey(DriveIcons & "\C"))
            ' A file typed into the picker that gives no icon shows the list's own drive image.
            Answering(Sub() Click(frm, "biDriveChange"), Sub(f)
                                                             f.Controls.OfType(Of TextBox)().Single().Text = "missing.dll"
                                                             Pick(0)(f)
                                                         End Sub)
            ' Column 3 keeps the typed file name even though that file gives no icon.
            Assert.Equal("missing.dll", frm.livCustomDrive.Items(0).SubItems(3).Text)
        End Using
    End Sub

    <Fact>
    Public Sub FolderSettingsAreReadFromAndWrittenToDesktopIni()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        ' folder.jpg holds text, not a picture, so the preview cannot show it.
        File.WriteAllText(Path.Combine(folder, "folder.jpg"), "no picture")
        File.WriteAllText(Path.Combine(folder, "desktop.ini"), "[.ShellClassInfo]" & vbCrLf & "Infotip=旧提示" & vbCrLf &
                          "[{BE098140-A513-11D0-A3A4-00C04FD706EC}]" & vbCrLf & "IconArea_Text=0x00FF8000" & vbCrLf)
        Using explorer As New frmCustomExplorer
            ' frmFolderChange finds its folder through the shared objFrmCustomFolder, so both must
            ' be set before it is created and shown.
            explorer.selectedFolder = folder
            frmFolderChange.objFrmCustomFolder = explorer
            Using frm As New frmFolderChange
                frm.Show()
                Assert.Equal("旧提示", frm.txtNote.Text)
                Assert.Equal(Color.FromArgb(0, 128, 255).ToArgb(), frm.lblFontCol.ForeColor.ToArgb())
                Dim initialDir As String = Nothing
                ' The dialog is cancelled once its InitialDirectory has been captured, so no
                ' background is chosen.
                Answering(Sub() Click(frm, "biSelBG"), Sub(f)
                                                           initialDir = frm.OpenFileDialog1.InitialDirectory
                                                           f.DialogResult = DialogResult.Cancel
                                                       End Sub)
                Assert.Equal(Environment.GetEnvironmentVariable("WINDIR") & "\web\wallpaper", initialDir)
                frm.txtNote.Text = "新提示"
                frm.lblFontCol.ForeColor = Color.FromArgb(18, 52, 86)
                ' A new picture replaces a folder.jpg that the preview could not show.
                Dim picture As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()), bmp As New Bitmap(4, 4)
                bmp.Save(picture, Imaging.ImageFormat.Jpeg)
                ' Setting the private strThumPath hands Apply a new picture without going through
                ' the file dialog.
                GetType(frmFolderChange).GetField("strThumPath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frm, picture)
                ' The one modal window Apply opens is answered No, and the new picture still
                ' replaces folder.jpg byte for byte.
                Answering(Sub() frm.btnApply.PerformClick(), Answer(DialogResult.No))
                Assert.Equal(File.ReadAllBytes(picture), File.ReadAllBytes(Path.Combine(folder, "folder.jpg")))
            End Using
            Dim ini As String = Path.Combine(folder, "desktop.ini")
            Assert.Equal("新提示", PCL.MyClsAccessINI.INIRead(ini, ".ShellClassInfo", "Infotip"))
            ' Red 18, green 52 and blue 86 are 0x12, 0x34 and 0x56, written lowest byte first as
            ' 0x00563412.
            Assert.Equal("0x00563412", PCL.MyClsAccessINI.INIRead(ini, "{BE098140-A513-11D0-A3A4-00C04FD706EC}", "IconArea_Text"))
            Using frm As New frmFolderChange
                frm.Show()
                Assert.Equal(Color.FromArgb(18, 52, 86).ToArgb(), frm.lblFontCol.ForeColor.ToArgb())
            End Using
        End Using
    End Sub
End Class
