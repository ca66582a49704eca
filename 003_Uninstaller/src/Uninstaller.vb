' Lists the programs registered under the machine-wide uninstall registry key in a ListView, one
' row per entry, and also answers follow-up queries about one entry: its size, links, extra
' details and deletion. Each row's install folder, date and icon come from the entry's own values
' first, then from fallbacks: a matching Start menu shortcut (GetStartMenuFiles feeding
' GetAppPath), Windows Installer product keys, the uninstall command, or the largest executable in
' the folder. A text file in the startup folder keeps the display names from the last listing.
' When the MarkedRED setting is on, names missing from that file are painted red. The uninstall
' key is opened once as a field and shared by every member until CloseReg closes it.
Imports Microsoft.Win32
Imports System.Drawing
Imports System.Windows.Forms
Public Class Uninstaller

#Region " 新的函数（3.20） "
    ''' <summary>
    ''' Opened with write access because RemoveRegSubKey deletes entries through this same handle.
    ''' Every other member only reads through it.
    ''' </summary>
    Dim objRK As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\windows\CurrentVersion\uninstall", True)
    '获取卸载程序列表
    Public Sub GetUnistallItems(ByVal listViewName As ListView, ByVal imageListName As ImageList, ByVal imageListName32 As ImageList)
        ' Row columns by index: 0 display name, 1 never assigned here so it stays blank, 2 install
        ' date, 3 uninstall command, 4 subkey name, 5 install folder, 6 executable name. The array
        ' is reused across entries; each used slot is reassigned or reset on every pass.
        Dim strArr(6), arrDatFileApps() As String

        ' Built once per listing and kept in a field, because GetAppPath walks this list again for
        ' every entry.
        arrStartMenuFiles = GetStartMenuFiles
        arrDatFileApps = Nothing
        ' If marking is off or the file is absent, arrDatFileApps stays Nothing and no row is
        ' coloured.
        If MarkedRED = True AndAlso IO.File.Exists(CurrentDirectory & "\LastUninstall.dat") Then arrDatFileApps = DatFileApps
        Dim objSubRK As RegistryKey
        Dim objLVItem As ListViewItem
        Dim strSubKey, IconFilePath As String
        Dim objIcon As System.Drawing.Icon
        Dim objShellShortcut As clsShortcut.ShellShortcut
        Dim FileLocation, IconIndex, FileName As String
        ' The empty Catch below means a failure on one entry drops only that row and the loop
        ' moves on.
        For Each strSubKey In objRK.GetSubKeyNames
            Try
                ' Subkeys starting with "KB" (in any case: key names are case-insensitive, and Mono
                ' gives them in lower case) are treated as hotfixes and skipped when NoShowHotFix
                ' is set.
                If NoShowHotFix = True AndAlso strSubKey.ToUpper.StartsWith("KB") Then Exit Try
                objSubRK = objRK.OpenSubKey(strSubKey)
                If objSubRK.GetValueNames Is Nothing Then Exit Try

                strArr(4) = strSubKey
                strArr(0) = objSubRK.GetValue("DisplayName", "")
                strArr(3) = objSubRK.GetValue("UninstallString", "")
                ' An entry is listed only when it has both a display name and an uninstall
                ' command.
                If strArr(0) = "" OrElse strArr(3) = "" Then Exit Try

                ' The shortcut found by display name supplies the WorkingDirectory, Path and
                ' IconPath fallbacks used for the folder and the icon.
                objShellShortcut = New clsShortcut.ShellShortcut(GetAppPath(strArr(0)))
                strArr(5) = String.Empty
                ' Folder sources, in priority order: InstallLocation, the Inno Setup path value,
                ' the shortcut's working directory, the folder of its target, then the folder
                ' parsed from the uninstall command. That last source is skipped for subkeys whose
                ' names start with a brace.
                If objSubRK.GetValue("InstallLocation", "") <> "" Then
                    strArr(5) = objSubRK.GetValue("InstallLocation")
                ElseIf objSubRK.GetValue("Inno Setup: App Path", "") <> "" Then
                    strArr(5) = objSubRK.GetValue("Inno Setup: App Path")
                ElseIf objShellShortcut.WorkingDirectory <> "" Then
                    strArr(5) = objShellShortcut.WorkingDirectory
                ElseIf objShellShortcut.Path <> "" Then
                    strArr(5) = System.IO.Path.GetDirectoryName(objShellShortcut.Path)
                ElseIf Not strSubKey.StartsWith("{") AndAlso GetAppDirectory(strArr(3)) <> "" Then
                    strArr(5) = GetAppDirectory(strArr(3))
                End If

                ' InstallDate is taken as yyyyMMdd, so "20080315" becomes "2008-03-15". Without
                ' it, the date the install folder was created is used instead.
                strArr(2) = parDate(objSubRK.GetValue("InstallDate", ""))
                If strArr(2) = "" AndAlso strArr(5) <> "" Then strArr(2) = New IO.DirectoryInfo(strArr(5)).CreationTime.Date

                IconFilePath = String.Empty : objIcon = Nothing
                ' DisplayIcon may be "path,index", so only the part before the comma has to exist.
                ' Icon sources are tried in this order: DisplayIcon, an Installer ProductIcon, the
                ' shortcut's icon, the shortcut's target, the largest exe in the folder.
                If objSubRK.GetValue("DisplayIcon", "") <> "" AndAlso IO.File.Exists(objSubRK.GetValue("DisplayIcon").Split(",")(0)) Then IconFilePath = objSubRK.GetValue("DisplayIcon")
                If IconFilePath = "" AndAlso strArr(4).StartsWith("{") Then IconFilePath = GetIDIconPath(strArr(4))
                If IconFilePath = "" AndAlso objShellShortcut.IconPath <> "" Then IconFilePath = objShellShortcut.IconPath
                If IconFilePath = "" AndAlso objShellShortcut.Path <> "" Then IconFilePath = objShellShortcut.Path
                If IconFilePath = "" AndAlso strArr(5) <> "" AndAlso IO.Directory.Exists(strArr(5)) Then IconFilePath = GetExeIconPath(strArr(5))

                strArr(6) = String.Empty
                If IconFilePath <> "" Then
                    ' For "C:\App\app.exe,0" the icon is extracted from "C:\App\app.exe" at index
                    ' "0". With no comma, or if extraction yields Nothing, the default icon of the
                    ' whole string is used.
                    If InStr(IconFilePath, ",") > 0 Then
                        FileLocation = IconFilePath.Split(",")(0)
                        IconIndex = IconFilePath.Split(",")(1)
                        objIcon = PCL.MyClsIcon.ExtractIcons(FileLocation, IconIndex)
                    End If
                    If objIcon Is Nothing Then objIcon = PCL.MyClsIcon.GetDefaultIcon(IconFilePath, PCL.MyClsIcon.IconSize.Large, "")

                    ' InStr is 1-based, so a result of 3 means the path starts
                    ' "x:\windows\system32". Executables there never fill column 6.
                    If IO.Path.GetExtension(IconFilePath.Split(",")(0)).ToLower = ".exe" AndAlso InStr(IconFilePath.ToLower, "\windows\system32") <> 3 Then
                        ' For "C:\App\app.exe,0" this gives "app", because ".exe,0" counts as the
                        ' extension.
                        FileName = IO.Path.GetFileNameWithoutExtension(IconFilePath)
                        ' Any of these generic installer names leaves column 6 empty.
                        If FileName.ToLower <> "setup" AndAlso _
                            FileName.ToLower <> "uninstall" AndAlso _
                            FileName.ToLower <> "misc" AndAlso _
                            FileName.ToLower <> "unwise" AndAlso _
                            FileName.ToLower <> "arpproducticon" AndAlso _
                            FileName.ToLower <> "extension manager" AndAlso _
                            FileName.ToLower <> "unins000" Then strArr(6) = FileName
                    End If
                End If

                objLVItem = New ListViewItem(strArr)

                ' Both image lists receive the icon at the same position, so one ImageIndex fits
                ' either list. Rows without an icon use index 0, so the lists are expected to hold
                ' a default image there.
                If objIcon IsNot Nothing Then
                    imageListName.Images.Add(objIcon)
                    imageListName32.Images.Add(objIcon)
                    objLVItem.ImageIndex = imageListName.Images.Count - 1
                Else
                    objLVItem.ImageIndex = 0
                End If

                ' Array.IndexOf needs an exact, case-sensitive match with a saved display name
                ' before a row is left uncoloured.
                If Not arrDatFileApps Is Nothing AndAlso Array.IndexOf(arrDatFileApps, strArr(0)) < 0 Then
                    objLVItem.BackColor = Color.Red
                    objLVItem.ForeColor = Color.White
                End If
                listViewName.Items.Add(objLVItem)

            Catch ex As Exception

            End Try
            If objSubRK IsNot Nothing Then objSubRK.Close()
            ' Lets the form repaint and handle input during a listing that may be long.
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Reapplies the red marking to rows already listed, comparing each row's Text (the display
    ''' name) with the saved file. With marking off, every row is reset to black on white.
    ''' </summary>
    Public Sub IsNewApp(ByVal ListViewName As ListView)
        If MarkedRED Then
            If IO.File.Exists(CurrentDirectory & "\LastUninstall.dat") Then
                Dim arrDatFileApps() As String = DatFileApps
                If Not arrDatFileApps Is Nothing Then
                    Dim objLVItem As ListViewItem
                    For Each objLVItem In ListViewName.Items
                        If Array.IndexOf(arrDatFileApps, objLVItem.Text) < 0 Then
                            objLVItem.BackColor = Color.Red
                            objLVItem.ForeColor = Color.White
                        End If
                    Next
                End If
            End If
        Else
            Dim objLVItem As ListViewItem
            For Each objLVItem In ListViewName.Items
                objLVItem.BackColor = Color.White : objLVItem.ForeColor = Color.Black
            Next
        End If
    End Sub

    '日期格式转换
    Private Function parDate(ByVal strDate As String) As String
        If strDate <> "" Then
            Return strDate.Substring(0, 4) & "-" & strDate.Substring(4, 2) & "-" & strDate.Substring(6, 2)
        Else
            Return ""
        End If
    End Function

    '返回目录的大小
    Private Function GetDirSize(ByVal dirInfo As IO.DirectoryInfo) As Long
        Dim dirSize As Long = 0
        Dim eInfo As IO.FileInfo
        For Each eInfo In dirInfo.GetFiles
            dirSize += eInfo.Length
        Next
        Dim sDirInfo As IO.DirectoryInfo
        For Each sDirInfo In dirInfo.GetDirectories
            dirSize += GetDirSize(sDirInfo)
        Next
        Return dirSize
    End Function

    '获取应用程序的大小
    Public Function GetAppSize(ByVal AppName As String, ByVal DirLocation As String) As String
        GetAppSize = objRK.OpenSubKey(AppName).GetValue("EstimatedSize", "")
        If DirLocation <> "" AndAlso GetAppSize = "" Then
            Try
                GetAppSize = Format((GetDirSize(New IO.DirectoryInfo(DirLocation)) / 1024), "###,###,##0.00")
            Catch ex As Exception
            End Try
        End If
        If GetAppSize <> "" Then GetAppSize = Format(GetAppSize / 1024, "###,###,##0.00")
    End Function

    '获取子键的HelpLink,URLInfoAbout,URLUpdateInfo
    Default Public ReadOnly Property GetLinkDetails(ByVal subKeyName As String) As String()
        Get
            Dim strArr(2) As String
            Dim objRegistryKey As RegistryKey = objRK.OpenSubKey(subKeyName)
            If objRegistryKey.GetValue("HelpLink", "") <> "" Then
                strArr(0) = objRegistryKey.GetValue("HelpLink")
            Else
                strArr(0) = "[无信息]"
            End If
            If objRegistryKey.GetValue("URLInfoAbout", "") <> "" Then
                strArr(1) = objRegistryKey.GetValue("URLInfoAbout")
            Else
                strArr(1) = "[无信息]"
            End If
            If objRegistryKey.GetValue("URLUpdateInfo", "") <> "" Then
                strArr(2) = objRegistryKey.GetValue("URLUpdateInfo")
            Else
                strArr(2) = "[无信息]"
            End If
            objRegistryKey.Close()
            Return strArr
        End Get
    End Property

    '其他信息(3.11)
    Public Sub AddOtherDetails(ByVal subKeyName As String, ByVal ListViewName As ListView)
        Dim objRegistryKey As RegistryKey = objRK.OpenSubKey(subKeyName)
        Dim i As Byte = 0
        If objRegistryKey.GetValue("DisplayVersion", "") <> "" Then
            ListViewName.Items.Add("版本")
            ListViewName.Items(i).SubItems.Add(objRegistryKey.GetValue("DisplayVersion"))
            i += 1
        End If
        ListViewName.Items.Add("系统组件")
        ' A missing SystemComponent value defaults to 0 and therefore shows as no.
        If objRegistryKey.GetValue("SystemComponent", 0) = 1 Then
            ListViewName.Items(i).SubItems.Add("是")
        Else
            ListViewName.Items(i).SubItems.Add("否")
        End If
        i += 1
        If objRegistryKey.GetValue("Language") IsNot Nothing Then
            ListViewName.Items.Add("语言")
            ListViewName.Items(i).SubItems.Add(objRegistryKey.GetValue("Language"))
            i += 1
        End If
        If objRegistryKey.GetValue("Publisher", "") <> "" Then
            ListViewName.Items.Add("发行者")
            ListViewName.Items(i).SubItems.Add(objRegistryKey.GetValue("Publisher"))
            i += 1
        End If
        If objRegistryKey.GetValue("HelpTelephone", "") <> "" Then
            ListViewName.Items.Add("帮助电话")
            ListViewName.Items(i).SubItems.Add(objRegistryKey.GetValue("HelpTelephone"))
            i += 1
        End If
        If objRegistryKey.GetValue("Contact", "") <> "" Then
            ListViewName.Items.Add("联系")
            ListViewName.Items(i).SubItems.Add(objRegistryKey.GetValue("Contact"))
            i += 1
        End If
        If objRegistryKey.GetValue("InstallSource", "") <> "" Then
            ListViewName.Items.Add("安装源")
            ListViewName.Items(i).SubItems.Add(objRegistryKey.GetValue("InstallSource"))
            i += 1
        End If
        If objRegistryKey.GetValue("Comments", "") <> "" Then
            ListViewName.Items.Add("备注")
            ListViewName.Items(i).SubItems.Add(objRegistryKey.GetValue("Comments"))
        End If
    End Sub

    ''' <summary>
    ''' Picks the largest .exe in the folder itself, without searching subfolders. On equal sizes
    ''' the first file found is kept. Returns "" when the folder has no exe.
    ''' </summary>
    Private Function GetExeIconPath(ByVal PathIcon As String) As String
        If IO.Directory.GetFiles(PathIcon, "*.exe").Length > 0 Then
            GetExeIconPath = ""
            Dim strFile As String
            For Each strFile In IO.Directory.GetFiles(PathIcon, "*.exe")
                If GetExeIconPath <> "" Then
                    Dim NewFileInfo As New IO.FileInfo(strFile)
                    Dim OldFileInfo As New IO.FileInfo(GetExeIconPath)
                    If NewFileInfo.Length > OldFileInfo.Length Then GetExeIconPath = strFile
                Else
                    GetExeIconPath = strFile
                End If
            Next
            Return GetExeIconPath
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Searches five Installer\Products locations and returns the first ProductIcon whose path
    ''' contains the given subkey name, compared case-insensitively, such as an icon stored under a
    ''' folder named after the product code.
    ''' </summary>
    Private Function GetIDIconPath(ByVal classID As String) As String
        Dim objRegistryKeyArr(4), objRegistryKey As RegistryKey
        objRegistryKeyArr(0) = Registry.ClassesRoot.OpenSubKey("Installer\Products")
        objRegistryKeyArr(1) = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Installer\Products")
        objRegistryKeyArr(2) = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Installer\Products")
        objRegistryKeyArr(3) = Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\Installer\Products")
        objRegistryKeyArr(4) = Registry.CurrentUser.OpenSubKey("SOFTWARE\Classes\Installer\Products")
        Dim ii As Byte
        For ii = 0 To 4
            Dim strSubKey, IconFilePath As String
            ' Locations that do not exist come back as Nothing and are skipped.
            If objRegistryKeyArr(ii) IsNot Nothing AndAlso objRegistryKeyArr(ii).GetSubKeyNames.Length > 0 Then
                For Each strSubKey In objRegistryKeyArr(ii).GetSubKeyNames
                    objRegistryKey = objRegistryKeyArr(ii).OpenSubKey(strSubKey)
                    IconFilePath = objRegistryKey.GetValue("ProductIcon", "")
                    If IconFilePath <> "" AndAlso InStr(IconFilePath.ToUpper, classID.ToUpper) > 0 Then Return IconFilePath
                Next
            End If
        Next
        Return ""
    End Function

    '获取应用程序的路径(3.11,收录到PCL库)
    Private ReadOnly Property GetAppPath(ByVal FileName As String) As String
        Get
            ' Three passes, each looser than the last: the shortcut name equals the display name;
            ' the shortcut name contains it; the display name contains the shortcut name. For
            ' example, display name "Foo Editor 2" and shortcut "Foo Editor.lnk" match only in the
            ' third pass. Every pass rejects shortcuts whose working directory or target lies in a
            ' drive's \windows folder.
            Dim i As String
            For Each i In arrStartMenuFiles
                If FileName = IO.Path.GetFileNameWithoutExtension(i) AndAlso _
                    InStr(New clsShortcut.ShellShortcut(i).WorkingDirectory.ToLower, "\windows") <> 3 AndAlso _
                    InStr(New clsShortcut.ShellShortcut(i).Path.ToLower, "\windows") <> 3 Then Return i
            Next
            For Each i In arrStartMenuFiles
                ' InStr returns a position, and any non-zero value counts as a match.
                If InStr(IO.Path.GetFileNameWithoutExtension(i), FileName) AndAlso _
                    InStr(New clsShortcut.ShellShortcut(i).WorkingDirectory.ToLower, "\windows") <> 3 AndAlso _
                    InStr(New clsShortcut.ShellShortcut(i).Path.ToLower, "\windows") <> 3 Then Return i
            Next
            For Each i In arrStartMenuFiles
                If InStr(FileName, IO.Path.GetFileNameWithoutExtension(i)) AndAlso _
                    InStr(New clsShortcut.ShellShortcut(i).WorkingDirectory.ToLower, "\windows") <> 3 AndAlso _
                    InStr(New clsShortcut.ShellShortcut(i).Path.ToLower, "\windows") <> 3 Then Return i
            Next
            Return ""
        End Get
    End Property

    '枚举目录文件
    Private Sub GetEachDirFiles(ByVal path As String, ByVal blnNewList As Boolean, ByVal ScanFileType As String)
        '控制递归次数
        Static counter As Short
        Try
            If blnNewList = True Then counter = 0
            Dim Dir As String
            For Each Dir In System.IO.Directory.GetFiles(path, ScanFileType)
                ReDim Preserve arrEachDirFiles(counter)
                arrEachDirFiles(counter) = Dir
                counter += 1
            Next
            Dim s As String
            For Each s In System.IO.Directory.GetDirectories(path)
                GetEachDirFiles(s, False, ScanFileType)
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private ReadOnly Property GetStartMenuFiles() As String()
        Get
            Dim strDir As String = Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)
            ' No Start menu folder (Mono): the "All Users" path built below would be "\", the root.
            If strDir = "" Then Return New String() {}
            ' The per-user Start menu is scanned first. The all-users one follows with blnNewList
            ' False, so both sets of shortcuts end up in one array.
            GetEachDirFiles(strDir, True, "*.lnk")
            ' The all-users path is made by putting "All Users" in place of the user name. For
            ' example, "C:\Documents and Settings\<user>\Start Menu" becomes "C:\Documents and
            ' Settings\All Users\Start Menu".
            If InStr(strDir, "\" & Environment.UserName & "\") > 0 Then
                strDir = strDir.Replace(Environment.UserName, "All Users")
            Else
                ' Otherwise, any path segment that contains the user name is replaced as a whole.
                ' The rebuilt path ends with a trailing backslash.
                Dim strNewDir As String = ""
                For Each strDir2 As String In strDir.Split("\")
                    If InStr(strDir2, Environment.UserName) > 0 Then
                        strNewDir &= "All Users\"
                    Else
                        strNewDir &= strDir2 & "\"
                    End If
                Next
                strDir = strNewDir
            End If
            GetEachDirFiles(strDir, False, "*.lnk")
            ' No shortcut found: an empty list, which GetAppPath's loops can walk.
            If arrEachDirFiles Is Nothing Then Return New String() {}
            Return arrEachDirFiles
        End Get
    End Property

    ''' <summary>
    ''' Derives a folder from an uninstall command. It returns "" for msiexec commands and for
    ''' results that are not a drive path, or that lie in a drive's \windows or \program
    ''' files\common files folder.
    ''' </summary>
    Private Function GetAppDirectory(ByVal strUninstaller As String) As String
        strUninstaller = strUninstaller.ToLower
        If InStr(strUninstaller, "msiexec") Then Return ""
        strUninstaller = Environment.ExpandEnvironmentVariables(strUninstaller)
        If strUninstaller = "" Then Return ""
        Dim FilePath As String
        If strUninstaller.Split(Chr(34)).Length > 1 Then
            FilePath = strUninstaller.Split(Chr(34))(1)
        Else
            Dim counts As Byte
            If InStr(strUninstaller, "exe"" /") > 0 Then
                counts = InStr(strUninstaller, "exe"" /")
                FilePath = strUninstaller.Substring(1, counts + 3)
            ElseIf InStr(strUninstaller, "exe /") > 0 Then
                counts = InStr(strUninstaller, "exe /")
                FilePath = strUninstaller.Substring(0, counts + 2)
            ElseIf InStr(strUninstaller, "exe ") > 0 Then
                ' For "rundll32.exe c:\app\setup.dll,x", InStr returns 10, so the text after "exe
                ' " is kept. That text is then cut to start at its drive letter.
                counts = InStr(strUninstaller, "exe ")
                FilePath = strUninstaller.Substring(counts + 3, strUninstaller.Length - counts - 3)
                If InStr(FilePath, ":\") > 0 Then counts = InStr(FilePath, ":\") : FilePath = FilePath.Substring(counts - 2)
            Else
                FilePath = strUninstaller
            End If
        End If
        ' The path has already been lowercased and expanded, so the folder checks below are
        ' case-free and work on real paths.
        FilePath = IO.Path.GetDirectoryName(FilePath)
        If InStr(FilePath, "\windows") <> 3 AndAlso InStr(FilePath, "\program files\common files") <> 3 AndAlso InStr(FilePath, ":\") = 2 Then Return FilePath
        Return ""
    End Function

    '判断注册表子项是否存在
    Public ReadOnly Property IsExistSubKey(ByVal SubKeyName As String) As Boolean
        Get
            ' The key list is read afresh: Mono's OpenSubKey still finds a key this process has
            ' opened before after another process (the uninstaller) deleted it.
            If Not objRK.GetSubKeyNames.Contains(SubKeyName, StringComparer.OrdinalIgnoreCase) Then Return 0
            Return 1
        End Get
    End Property

    '删除子项
    Public Function RemoveRegSubKey(ByVal DelSubKey As String) As Boolean
        Try
            objRK.DeleteSubKeyTree(DelSubKey)
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    '写入DAT文件
    Public Sub WriteDatFile(ByVal ListViewName As ListView)
        Dim objStreamWriter As New IO.StreamWriter(CurrentDirectory & "\LastUninstall.dat", 0)
        Try
            Dim objLVItem As ListViewItem
            For Each objLVItem In ListViewName.Items
                objStreamWriter.WriteLine(objLVItem.Text)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "信息", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            objStreamWriter.Close()
        End Try
    End Sub

    '读取DAT文件
    Private ReadOnly Property DatFileApps() As String()
        Get
            Dim objStreamReader As New IO.StreamReader(CurrentDirectory & "\LastUninstall.dat")
            Dim LastApp() As String, counter As Short
            Try
                Do While objStreamReader.Peek >= 0
                    ReDim Preserve LastApp(counter)
                    LastApp(counter) = objStreamReader.ReadLine
                    counter += 1
                Loop
            Catch ex As Exception
                MessageBox.Show(ex.Message, "信息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Finally
                objStreamReader.Close()
            End Try
            Return LastApp
        End Get
    End Property

    '关闭注册表
    Public Sub CloseReg()
        objRK.Close()
        Registry.ClassesRoot.Close()
        Registry.LocalMachine.Close()
        Registry.CurrentUser.Close()
    End Sub

    '程序目录
    Private CurrentDirectory As String = Application.StartupPath

    '是否标记新出现的应用程序
    Public Property MarkedRED As Boolean
        Get
            Try
                Return Registry.CurrentUser.OpenSubKey("Software\Quanoren\WinXP Manager\Smart Uninstaller").GetValue("MarkedRED", False)
            Catch ex As Exception
            End Try
        End Get
        Set(ByVal value As Boolean)
            Try
                Registry.CurrentUser.CreateSubKey("Software\Quanoren\WinXP Manager\Smart Uninstaller").SetValue("MarkedRED", value)
            Catch ex As Exception
            End Try
        End Set
    End Property

    '不显示操作系统更新补丁
    Public Property NoShowHotFix As Boolean
        Get
            Try
                Return Registry.CurrentUser.OpenSubKey("Software\Quanoren\WinXP Manager\Smart Uninstaller").GetValue("NoShowHotFix", False)
            Catch ex As Exception
            End Try
        End Get
        Set(ByVal value As Boolean)
            Try
                Registry.CurrentUser.CreateSubKey("Software\Quanoren\WinXP Manager\Smart Uninstaller").SetValue("NoShowHotFix", value)
            Catch ex As Exception
            End Try
        End Set
    End Property

#End Region

#Region " 变量，类 "
    '用于遍历目录的数组
    Private arrStartMenuFiles() As String
    '第二个数组
    Private arrEachDirFiles() As String
#End Region

End Class
