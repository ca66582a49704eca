' Finds the registry keys, files, folders, Start menu entries and shortcuts that belong to one
' installed program, and lists each hit as a checked row on the shared frmAnalyze form. The
' constructor stores four search terms. SearchRegistry and SearchFilesAndDirectorys then walk the
' registry and the file system recursively, and every match is added through AddListViewItem,
' which moves itself to the form's thread when called from another one. Most walking steps first
' show their current path in the status bar, shortened by CompactPath to the form's width.
' RemoveRegSubKey takes a full key name in the same form that the registry rows carry and deletes
' that subtree.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.IO

Public Class Analyze

    ''' <summary>
    ''' Must be set before any Analyze is created, because the initializers of g and txtStatusWidth
    ''' read it while the instance is being constructed.
    ''' </summary>
    Public Shared objFrmAnalyze As frmAnalyze               '定义主窗体变量

    Dim ItemFileName As String = String.Empty               '定义程序名称变量
    Dim ItemSubKey As String = String.Empty                 '定义程序注册表信息变量
    Dim ItemName As String = String.Empty                   '定义程序名称变量
    Dim ItemInstallLocation As String = String.Empty        '定义程序安装路径变量

    ''' <summary>
    ''' Created once per instance; CompactPath borrows its device context so the path is measured
    ''' with the form's font.
    ''' </summary>
    Dim g As Graphics = objFrmAnalyze.CreateGraphics
    ''' <summary>
    ''' The form width in pixels, used as the maximum pixel width for every compacted status path.
    ''' </summary>
    Dim txtStatusWidth As Short = objFrmAnalyze.Width

    ''' <summary>
    ''' Shortens the path held in lpszPath so that it fits in dx pixels when drawn with hDC's font,
    ''' putting an ellipsis in place of middle parts; it returns False on failure.
    ''' </summary>
    Private Declare Auto Function PathCompactPath Lib "shlwapi.dll" (ByVal hDC As IntPtr, ByVal lpszPath As String, ByVal dx As Integer) As Boolean

    ''' <summary>
    ''' 初始化程序信息
    ''' </summary>
    ''' <param name="ItemNameValue">程序名称</param>
    ''' <param name="ItemFileNameValue">程序文件名称</param>
    ''' <param name="ItemSubKeyValue">程序注册表信息</param>
    ''' <param name="ItemInstallLocationValue">程序安装路径</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ItemNameValue As String, ByVal ItemFileNameValue As String, ByVal ItemSubKeyValue As String, ByVal ItemInstallLocationValue As String)

        ItemName = ItemNameValue
        ItemFileName = ItemFileNameValue
        ItemSubKey = ItemSubKeyValue
        ' An empty location leaves ItemInstallLocation empty, so the install folder scan finds no
        ' folder and the location test in ScanRegistry is skipped.
        If ItemInstallLocationValue <> String.Empty Then
            '去掉安装路径末尾的"\"
            If ItemInstallLocationValue.Substring(ItemInstallLocationValue.Length - 1) = "\" Then
                ' GetDirectoryName drops the final separator, e.g. "C:\Program Files\Foo\" becomes
                ' "C:\Program Files\Foo", so the value also matches registry strings that name the
                ' folder without a trailing backslash.
                ItemInstallLocation = Path.GetDirectoryName(ItemInstallLocationValue)
            Else
                ItemInstallLocation = ItemInstallLocationValue
            End If
        End If

    End Sub

    ''' <summary>
    ''' 对字符串(大路径)进行切割
    ''' </summary>
    ''' <param name="Path">路径</param>
    ''' <param name="Destination">输出缓冲区</param>
    ''' <param name="MaxWidth">需要显示的最大宽度</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CompactPath(ByVal Path As String, ByVal Destination As System.Drawing.Graphics, ByVal MaxWidth As Integer) As String

        ' Kept so that a failed call returns the path exactly as it was passed in.
        Dim pathSource As String = Path
        ' The HDC is released right after the call, because the Graphics cannot be used again
        ' while its HDC is held.
        Dim hDC As IntPtr = Destination.GetHdc
        Dim blnSuccess As Boolean = PathCompactPath(hDC, Path, MaxWidth)
        Destination.ReleaseHdc(hDC)
        If blnSuccess Then
            ' The API ends the shortened text with a null character, and the result is everything
            ' before the first Chr(0). When none is found, InStr gives 0 and LenFinal is -1, so
            ' the whole string is returned.
            Dim LenFinal As Integer = InStr(Path, Chr(0)) - 1
            If LenFinal > 0 Then Return Left(Path, LenFinal) Else Return Path
        Else
            Return pathSource
        End If

    End Function

    ''' <summary>
    ''' 搜索注册表信息
    ''' </summary>
    ''' <remarks></remarks>
    Sub SearchRegistry()

        '遍历HKEY_CLASSES_ROOT注册表信息
        ScanRegistry(Registry.ClassesRoot, String.Empty, False)

        '遍历HKEY_CURRENT_USER\SOFTWARE注册表信息
        ScanRegistry(Registry.CurrentUser, "SOFTWARE", False)

        '遍历HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths注册表信息
        ScanRegistry(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths", False)

        '遍历HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall注册表信息
        ScanRegistry(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall", True)

    End Sub

    ''' <summary>
    ''' 搜索文件或文件夹
    ''' </summary>
    ''' <remarks></remarks>
    Sub SearchFilesAndDirectorys()

        '扫描程序安装目录
        If Directory.Exists(ItemInstallLocation) Then
            ' Every file and folder under the install location becomes a row, whatever its name.
            ScanEachDirFiles(ItemInstallLocation)
        End If
        '-----------------------------------------------------------------------
        '扫描开始菜单Programs目录
        '-----------------------------------------------------------------------
        Dim StartMenuArray(1) As String
        StartMenuArray(0) = System.Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)
        ' The All Users copy is made by replacing the user name in the path, e.g.
        ' "...\<user>\Start Menu" becomes "...\All Users\Start Menu"; a path that does not exist
        ' is skipped by the Exists test.
        StartMenuArray(1) = StartMenuArray(0).Replace(System.Environment.UserName, "All Users")
        For Item As Byte = 0 To StartMenuArray.Length - 1
            If Directory.Exists(StartMenuArray(Item)) Then GetStartMenuFile(StartMenuArray(Item))
        Next
        '-----------------------------------------------------------------------
        '扫描桌面快捷方式
        '-----------------------------------------------------------------------
        Dim ShortcutArray(3) As String
        ' Four places are checked: the desktop and Quick Launch, each for the current user and for
        ' All Users.
        ShortcutArray(0) = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        ShortcutArray(1) = ShortcutArray(0).Replace(System.Environment.UserName, "All Users")
        ShortcutArray(2) = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Internet Explorer\Quick Launch"
        ShortcutArray(3) = ShortcutArray(2).Replace(System.Environment.UserName, "All Users")
        For Item As Byte = 0 To ShortcutArray.Length - 1
            ' A failure in one folder is caught here, so the remaining folders are still scanned.
            Try
                objFrmAnalyze.DotNetBarManager1.Bars("statusBar1").Items("LIStatus").Text = CompactPath(ShortcutArray(Item), g, txtStatusWidth) '显示状态信息
                Application.DoEvents()
                If Directory.Exists(ShortcutArray(Item)) Then
                    For Each StrItem As String In Directory.GetFiles(ShortcutArray(Item))
                        Dim strTemp As String = Path.GetFileNameWithoutExtension(StrItem)
                        ' InStr results are used as Booleans, where nonzero means True. With
                        ' ItemName "Foo", the files "Foo.lnk", "Foo Help.lnk" and "Fo.lnk" all
                        ' match, the last because ItemName contains "Fo".
                        If strTemp = ItemName OrElse InStr(strTemp, ItemName) OrElse InStr(ItemName, strTemp) Then
                            AddListViewItem(StrItem, String.Empty, "快捷方式")
                        End If
                    Next
                End If
            Catch ex As Exception

            End Try
        Next
        '-----------------------------------------------------------------------
        '遍历Microsoft\Installer或%WinDir%\Installer安装目录
        '-----------------------------------------------------------------------
        If (ItemSubKey.StartsWith("{") = True) Then
            ' Reached only when ItemSubKey begins with "{", as a braced product code does; these
            ' are the per-user, All Users and Windows Installer folders.
            Dim InstallDirArray(2) As String
            InstallDirArray(0) = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Installer"
            InstallDirArray(1) = InstallDirArray(0).Replace(System.Environment.UserName, "All Users")
            InstallDirArray(2) = Environment.ExpandEnvironmentVariables("%WinDir%") & "\Installer"
            For Item As Byte = 0 To InstallDirArray.Length - 1
                Try
                    If Directory.Exists(InstallDirArray(Item)) Then
                        For Each StrItem As String In Directory.GetDirectories(InstallDirArray(Item))
                            ' The test runs on the whole lowercased path, so a subfolder matches
                            ' when its path contains the subkey anywhere, without regard to case.
                            If InStr(StrItem.ToLower, ItemSubKey.ToLower) Then
                                ScanEachDirFiles(StrItem)
                            End If
                        Next
                    End If
                Catch ex As Exception

                End Try
            Next
        End If

    End Sub

    ''' <summary>
    ''' 遍历注册表
    ''' </summary>
    ''' <param name="MainKey">主键目录（如：Registry.LocalMachine等）</param>
    ''' <param name="CurrentSubKey">次主键目录（如：Software\Microsoft\Windows\CurrentVersion\App Paths\iexplore.exe）</param>
    ''' <param name="IsOnlyGetSubKey"></param>
    ''' <remarks></remarks>
    Private Sub ScanRegistry(ByVal MainKey As Microsoft.Win32.RegistryKey, ByVal CurrentSubKey As String, ByVal IsOnlyGetSubKey As Boolean)

        Dim reg As Microsoft.Win32.RegistryKey
        If CurrentSubKey = String.Empty Then
            reg = MainKey
        Else
            reg = MainKey.OpenSubKey(CurrentSubKey)
        End If
        '检测主键下面包含的所有值名
        If Not IsOnlyGetSubKey Then

            objFrmAnalyze.DotNetBarManager1.Bars("statusBar1").Items("LIStatus").Text = CompactPath(reg.Name, g, txtStatusWidth) '显示状态信息
            Application.DoEvents()
            Try
                ' Each value is tested in a fixed order: file name, program name, install location
                ' as a substring, then subkey. The first hit adds the key once and stops reading
                ' its values. For example, "c:\program files\foo\foo.exe" matches the location
                ' "C:\Program Files\Foo" in the third test.
                For Each i As String In reg.GetValueNames()
                    Try
                        ' Data that CType cannot turn into a String throws inside the inner Try,
                        ' so only that value is skipped.
                        Dim RegValue As String = CType(reg.GetValue(i, ""), String).ToLower
                        If ItemFileName IsNot String.Empty AndAlso RegValue = ItemFileName.ToLower Then
                            AddListViewItem(reg.Name, ItemFileName, "Registry")
                            Exit For
                        ElseIf ItemName IsNot String.Empty AndAlso RegValue = ItemName.ToLower Then
                            AddListViewItem(reg.Name, ItemName, "Registry")
                            Exit For
                        ElseIf ItemInstallLocation IsNot String.Empty AndAlso InStr(RegValue, ItemInstallLocation.ToLower) <> 0 Then
                            AddListViewItem(reg.Name, ItemInstallLocation, "Registry")
                            Exit For
                        ElseIf RegValue = ItemSubKey.ToLower Then
                            AddListViewItem(reg.Name, ItemSubKey, "Registry")
                            Exit For
                        End If
                    Catch ex As Exception

                    End Try
                Next
            Catch ex As Exception

            End Try
        End If
        '遍历主键下面所包含的所有次主键
        Try
            For Each j As String In reg.GetSubKeyNames()
                Try
                    ' A subkey named exactly "Interface" is never entered, at any depth.
                    If j <> "Interface" Then
                        ' A subkey named like ItemSubKey (case-sensitive) or ItemFileName
                        ' (case-insensitive) becomes one row and is not descended into, because
                        ' RemoveRegSubKey deletes a whole tree anyway.
                        If (j = ItemSubKey) OrElse (ItemFileName IsNot String.Empty AndAlso j.ToLower = ItemFileName.ToLower) Then
                            objFrmAnalyze.DotNetBarManager1.Bars("statusBar1").Items("LIStatus").Text = CompactPath(reg.Name & "\" & j, g, txtStatusWidth) '显示状态信息
                            Application.DoEvents()
                            If j = ItemSubKey Then
                                AddListViewItem(reg.Name & "\" & j, ItemSubKey, "Registry")
                            Else
                                AddListViewItem(reg.Name & "\" & j, ItemFileName, "Registry")
                            End If
                        Else
                            Dim strSubKey As String = String.Empty
                            ' The path is built relative to MainKey, because each recursive call
                            ' reopens its key starting from the hive.
                            If CurrentSubKey = String.Empty Then
                                strSubKey = j
                            Else
                                strSubKey = CurrentSubKey & "\" & j
                            End If
                            Try
                                ' Acts as a probe: OpenSubKey returns Nothing for a missing key,
                                ' so Close throws, and it throws itself when access is denied. In
                                ' either case the catch skips that subkey.
                                MainKey.OpenSubKey(strSubKey).Close()
                                ScanRegistry(MainKey, strSubKey, IsOnlyGetSubKey)
                            Catch ex As Exception

                            End Try
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
        ' Closes only keys opened in this call, never the shared hive objects.
        If reg IsNot MainKey AndAlso reg IsNot Nothing Then reg.Close()
    End Sub

    ''' <summary>
    ''' 根据目录信息(如：S:\Microsoft Office\Organization Chart 2.0\Office)获取此程序下所有符合条件的文件与目录
    ''' </summary>
    ''' <param name="CurrentDir">目录信息</param>
    ''' <remarks></remarks>
    Private Sub GetStartMenuFile(ByVal CurrentDir As String)

        ' DoEvents lets the form repaint the status text during the long recursive walk.
        objFrmAnalyze.DotNetBarManager1.Bars("statusBar1").Items("LIStatus").Text = CompactPath(CurrentDir, g, txtStatusWidth) '显示状态信息
        Application.DoEvents()

        Try
            '*************************************************************************************************************************************
            'HACK: 判断此目录下包含的文件 
            '*************************************************************************************************************************************
            For Each StrItem As String In Directory.GetFiles(CurrentDir)
                Try
                    Dim strTemp As String = Path.GetFileNameWithoutExtension(StrItem)

                    ' Uses the same name rule as the shortcut scan, applied to the file name
                    ' without its extension.
                    If (strTemp = ItemName OrElse InStr(strTemp, ItemName) OrElse InStr(ItemName, strTemp)) Then
                        ' Example: for "...\程序\Office\x.lnk" the grandparent is "...\程序", so
                        ' GetDirParent("...\程序\Office") returns that folder and the whole folder
                        ' is listed. For "...\程序\x.lnk" the grandparent lacks "\程序", so only the
                        ' file is added.
                        If (InStr((Directory.GetParent(Path.GetDirectoryName(StrItem))).ToString, "\程序") = 0) Then
                            AddListViewItem(StrItem, String.Empty, "开始菜单")
                        Else
                            '遍历开始菜单文件
                            ScanEachDirFiles(GetDirParent(Path.GetDirectoryName(StrItem)), "开始菜单")
                        End If
                        ' The first match ends this call, including the directory pass below; a
                        ' caller one level up still goes on with its own loop.
                        Return
                    End If
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try

        Try
            '*************************************************************************************************************************************
            'HACK: 判断此目录下包含的目录
            '*************************************************************************************************************************************
            For Each StrItem As String In Directory.GetDirectories(CurrentDir)
                Try
                    ' The last path segment, i.e. the folder's own name.
                    Dim strTemp As String = StrItem.Split("\"c)(StrItem.Split("\"c).Length - 1)
                    If strTemp = ItemName OrElse InStr(strTemp, ItemName) OrElse InStr(ItemName, strTemp) Then
                        '遍历开始菜单文件
                        ScanEachDirFiles(GetDirParent(StrItem), "开始菜单")
                        Return
                    Else
                        ' Non-matching folders are searched depth first until a match returns.
                        GetStartMenuFile(StrItem)
                    End If
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' 根据目录信息(如:S:\Microsoft Office\Organization Chart 2.0\Office\Bin)获取最终存在程序的父目录。此例是获取"Office"目录
    ''' </summary>
    ''' <param name="DirName">目录信息</param>
    ''' <returns>最终结果</returns>
    ''' <remarks></remarks>
    Private Function GetDirParent(ByVal DirName As String) As String

        ' Example: "...\程序\Office" has parent "...\程序" and is returned as it is. "...\开始菜单" keeps
        ' climbing until Directory.GetParent returns Nothing at the root; ToString then throws,
        ' and "" is returned.
        Try
            ' DirName is returned only when its parent's path contains "\程序"; otherwise the parent
            ' is tried. Any exception gives "".
            If (InStr((Directory.GetParent(DirName)).ToString, "\程序") = 0) Then
                Return GetDirParent(Directory.GetParent(DirName).ToString)
            Else
                Return DirName
            End If
        Catch ex As Exception

        End Try

        Return ""
    End Function

    ''' <summary>
    ''' 遍历文件或文件夹
    ''' </summary>
    ''' <param name="CurrentDir">文件夹信息</param>
    ''' <remarks></remarks>
    Private Sub ScanEachDirFiles(ByVal CurrentDir As String)

        objFrmAnalyze.DotNetBarManager1.Bars("statusBar1").Items("LIStatus").Text = CompactPath(CurrentDir, g, txtStatusWidth) '显示状态信息
        Application.DoEvents()

        Try
            '判断此目录下包含的文件
            For Each strItem As String In Directory.GetFiles(CurrentDir)
                ' Files are added before their folder's own row, and subfolders follow, so the
                ' list reads each folder's files, then the folder, then its subtree.
                AddListViewItem(strItem, String.Empty, "File")
            Next
            AddListViewItem(CurrentDir, String.Empty, "Folder")
            '判断此目录下包含的目录
            For Each strItem As String In Directory.GetDirectories(CurrentDir)
                ScanEachDirFiles(strItem)
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' 遍历文件或文件夹
    ''' </summary>
    ''' <param name="CurrentDir">文件夹信息</param>
    ''' <param name="ShortcutOrStartMenu">快捷方式或开始菜单标志</param>
    ''' <remarks></remarks>
    Private Sub ScanEachDirFiles(ByVal CurrentDir As String, ByVal ShortcutOrStartMenu As String)

        objFrmAnalyze.DotNetBarManager1.Bars("statusBar1").Items("LIStatus").Text = CompactPath(CurrentDir, g, txtStatusWidth) '显示状态信息
        Application.DoEvents()

        Try
            '判断此目录下包含的文件
            For Each strItem As String In Directory.GetFiles(CurrentDir)
                ' Files are tagged with the caller's label instead of "File", so they get that
                ' label's fixed image; the folder row is still tagged "Folder".
                AddListViewItem(strItem, String.Empty, ShortcutOrStartMenu)
            Next
            AddListViewItem(CurrentDir, String.Empty, "Folder")
            '判断此目录下包含的目录
            For Each strItem As String In Directory.GetDirectories(CurrentDir)
                ScanEachDirFiles(strItem, ShortcutOrStartMenu)
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' 删除注册表信息
    ''' </summary>
    ''' <param name="subKeyName">注册表信息</param>
    ''' <returns>删除成功：True删除失败：False</returns>
    ''' <remarks></remarks>
    Function RemoveRegSubKey(ByVal subKeyName As String) As Boolean

        Dim regArr() As String
        Dim reg As Microsoft.Win32.RegistryKey = Nothing
        '取次主键:如SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\ENVI 4.1.0
        regArr = subKeyName.Split("\"c)
        '取主键:如HKEY_LOCAL_MACHINE
        Dim MainKey As String = subKeyName.Split("\"c)(0)
        Dim secKey As String = regArr(1)
        If regArr.Length > 2 Then
            For i As Byte = 2 To regArr.Length - 1
                secKey = secKey & "\" & regArr(i)
            Next
        End If

        ' Only the three hives that SearchRegistry scans are mapped here.
        Select Case MainKey
            Case Registry.ClassesRoot.Name
                reg = Registry.ClassesRoot

            Case Registry.CurrentUser.Name
                reg = Registry.CurrentUser

            Case Registry.LocalMachine.Name
                reg = Registry.LocalMachine

        End Select

        ' A key that no longer exists counts as removed, so True is returned.
        If Not reg.OpenSubKey(secKey) Is Nothing Then
            Try
                reg.DeleteSubKeyTree(secKey)
                Return True
            Catch ex As Exception
                ' On a failed deletion the message is shown and False is returned, so the caller
                ' can keep the row.
                MessageBox.Show(ex.Message, "信息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End Try
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' 在ListView中添加匹配的文件与文件夹
    ''' </summary>
    ''' <param name="AddItemName">路径名称</param>
    ''' <param name="SearchItem">搜索子项</param>
    ''' <param name="Description">来源描述</param>
    ''' <remarks></remarks>
    Private Sub AddListViewItem(ByVal AddItemName As String, ByVal SearchItem As String, ByVal Description As String)
        ' Called on the scan thread: the row is added on the form's own thread (see frmAnalyze.Search).
        If objFrmAnalyze.InvokeRequired Then objFrmAnalyze.Invoke(New Action(Of String, String, String)(AddressOf AddListViewItem), AddItemName, SearchItem, Description) : Return
        Dim arrTemp(2) As String
        Dim lstItem As ListViewItem = Nothing
        '************************************************************
        arrTemp(0) = AddItemName
        arrTemp(1) = SearchItem
        '************************************************************
        Select Case Description
            ' Fixed image slots: registry 0, folder 1, shortcut 2, start menu 3.
            Case "Registry"
                arrTemp(2) = "注册表信息"
                lstItem = New ListViewItem(arrTemp)
                lstItem.ImageIndex = 0
            Case "File"
                arrTemp(2) = "文件信息"
                lstItem = New ListViewItem(arrTemp)
                ' Each file gets its own icon appended to ILAnalyze, and the row points to that
                ' last index, so the list grows by one image per file row.
                objFrmAnalyze.ILAnalyze.Images.Add(PCL.MyClsIcon.GetDefaultIcon(arrTemp(0), PCL.MyClsIcon.IconSize.Small, ""))
                lstItem.ImageIndex = objFrmAnalyze.ILAnalyze.Images.Count - 1
            Case "Folder"
                arrTemp(2) = "文件夹信息"
                lstItem = New ListViewItem(arrTemp)
                lstItem.ImageIndex = 1
            Case "开始菜单"
                arrTemp(2) = "开始菜单"
                lstItem = New ListViewItem(arrTemp)
                lstItem.ImageIndex = 3
            Case "快捷方式"
                arrTemp(2) = "快捷方式"
                lstItem = New ListViewItem(arrTemp)
                lstItem.ImageIndex = 2
        End Select
        '************************************************************
        objFrmAnalyze.livSummary.Items.Add(lstItem).Checked = True
        lstItem.EnsureVisible()
    End Sub

End Class
