' Reads and writes the registry entries Explorer uses for custom icons and names. It covers system
' icons, stored by Shell Icons ID or by class ID under the current user's Explorer CLSID key, and
' per-drive icons under DriveIcons. It also records which desktop system icons are hidden and
' whether My Documents or My Computer sorts first. Icon locations are stored as "file,index"
' strings and come back from splitPathIndex as a two-element array. Most methods work through the
' shared objRK field, so each call replaces the key the previous call left there. The icon lookups
' swallow failures and return Nothing.
Imports Microsoft.Win32

Module Module2
    ''' <summary>
    ''' Working key shared by most methods below; it holds whichever key the last call opened.
    ''' </summary>
    Private objRK As RegistryKey
    Private eachItem As String

    Public Function getShellIconInfo(ByVal IconID As String) As String()
        Try
            objRK = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Icons")
            ' Scans value names in order and returns the first exact match; a missing key leaves
            ' objRK Nothing, the loop throws, and the Catch leads to Nothing.
            For Each eachItem In objRK.GetValueNames
                If eachItem = IconID Then
                    Return splitPathIndex(objRK.GetValue(eachItem))
                End If
            Next
        Catch
        End Try
        Return Nothing
    End Function

    Public Function getCUCLSIDInfo(ByVal valueName As String, ByVal classID As String) As String()
        Try
            ' Without a DefaultIcon key OpenSubKey returns Nothing, the next call throws, and the
            ' Catch leads to Nothing.
            objRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + classID + "\DefaultIcon")
            If objRK.GetValue(valueName) <> "" Then
                Return splitPathIndex(objRK.GetValue(valueName))
            End If
        Catch
        End Try
        Return Nothing
    End Function

    Public Function GetCUCLSIDName(ByVal classID As String) As String
        Try
            ' CreateSubKey makes the class key when it is missing, so merely reading a name can
            ' leave an empty key behind.
            Return Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + classID).GetValue("")
        Catch ex As Exception
        End Try
        Return ""
    End Function

    Public Function getDefaultDriveIconInfo(ByVal driveName As String) As String()
        Dim defaultIcon(1) As String
        defaultIcon(0) = "shell32.dll"
        ' Maps the drive type to a fixed shell32.dll index, e.g. "A:\" as a removable disk gives
        ' {"shell32.dll","6"} and any other removable letter "7". A code outside the enum leaves
        ' the index Nothing.
        Select Case GetDriveType(driveName)
            Case DriveType.Unknown
                defaultIcon(1) = "0"
            Case DriveType.NoRootDirectory
                defaultIcon(1) = "8"
            Case DriveType.RemoveableDisk
                If CStr(driveName(0)).ToUpper = "A" Then
                    defaultIcon(1) = "6"
                Else
                    defaultIcon(1) = "7"
                End If
            Case DriveType.LocalDisk
                defaultIcon(1) = "8"
            Case DriveType.NetworkDrive
                defaultIcon(1) = "9"
            Case DriveType.CompactDisk
                defaultIcon(1) = "11"
            Case DriveType.RamDisk
                defaultIcon(1) = "12"
        End Select
        Return defaultIcon
    End Function

    ''' <summary>
    ''' Splits at every comma. With two parts, a leading minus is dropped and one is subtracted, so
    ''' "shell32.dll,-5" gives "4". One part such as "explorer.exe" is grown to two with index "0".
    ''' Three or more parts keep their length, but the index is set to "0". An empty part after the
    ''' comma makes the character lookup throw, and each caller catches that.
    ''' </summary>
    Private Function splitPathIndex(ByVal PathIndex As String) As String()
        Dim tmparr() As String = PathIndex.Split(New Char() {","c})
        If tmparr.Length = 2 Then
            If tmparr(1)(0) = "-"c Then
                tmparr(1) = tmparr(1).Remove(0, 1) - 1
            End If
            Return tmparr
        Else
            If tmparr.Length < 2 Then ReDim Preserve tmparr(1)
            tmparr(1) = "0"
            Return tmparr
        End If
    End Function
    'save SystemIcon
    Public Sub saveSystemIcon(ByVal Name As String, ByVal className As String, ByVal shellID As String, _
    ByVal valueName As String, ByVal iconFile As String, ByVal iconIndex As String)
        ' With valueName empty, only shellID set writes the machine-wide Shell Icons value of that
        ' ID, and only className set writes the class's DefaultIcon default. With both or neither
        ' set, nothing is written.
        If valueName = "" Then
            If className = "" And shellID <> "" Then
                objRK = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Icons")
                objRK.SetValue(shellID, iconFile + "," + iconIndex)
            ElseIf shellID = "" And className <> "" Then
                objRK = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + className + "\DefaultIcon")
                objRK.SetValue(valueName, iconFile + "," + iconIndex)
            End If
        Else
            objRK = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + className + "\DefaultIcon")
            ' The comparison runs before the named value is overwritten: if the default equalled
            ' it, the default moves along too, so the two stay in step.
            If objRK.GetValue("") = objRK.GetValue(valueName) Then objRK.SetValue("", iconFile + "," + iconIndex)
            objRK.SetValue(valueName, iconFile + "," + iconIndex)
        End If
    End Sub
    'del SystemIcon
    Public Sub delSystemIcon(ByVal className As String, ByVal shellID As String, ByVal valueName As String)
        Try
            ' Mirrors saveSystemIcon's cases; any exception, such as deleting a value that does
            ' not exist, is swallowed.
            If valueName = "" Then
                If className = "" And shellID <> "" Then
                    objRK = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Shell Icons", True)
                    objRK.DeleteValue(shellID)
                ElseIf className <> "" And shellID = "" Then
                    objRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + className)
                    If Not objRK Is Nothing Then
                        ' A class with no custom name loses its whole key; one with a name keeps
                        ' the key and only drops DefaultIcon, so the name survives.
                        If objRK.GetValue("", "") = "" Then
                            Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + className)
                        Else
                            If Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + className + "\DefaultIcon") Is Nothing = False Then
                                Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + className + "\DefaultIcon")
                            End If
                        End If
                    End If
                End If
            Else
                objRK = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + className + "\DefaultIcon")
                ' If the default pointed at the value being removed, it is reset to shell32.dll
                ' index 31 for "Empty" and 32 otherwise before the value is deleted.
                If objRK.GetValue("") = objRK.GetValue(valueName) Then
                    If valueName = "Empty" Then
                        objRK.SetValue("", "shell32.dll,31")
                    Else
                        objRK.SetValue("", "shell32.dll,32")
                    End If
                End If
                objRK.DeleteValue(valueName)
            End If
        Catch
        End Try
    End Sub

    'Del SystemIcon name
    Public Sub DelSystemIconName(ByVal className As String)
        ' With a DefaultIcon subkey the class key stays and only its name is blanked, keeping the
        ' icon; otherwise the whole class key is deleted.
        If Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + className + "\DefaultIcon") Is Nothing = False Then
            Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + className, True).SetValue("", "")
        ElseIf Not Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + className) Is Nothing Then
            Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + className)
        End If
        If Not Registry.CurrentUser.OpenSubKey("Software\Classes\CLSID\" + className) Is Nothing Then
            ' For these three class IDs the Classes key is kept and only its name cleared; any
            ' other class loses the whole key.
            If className <> "{20D04FE0-3AEA-1069-A2D8-08002B30309D}" AndAlso className <> "{208D2C60-3AEA-1069-A2D7-08002B30309D}" AndAlso className <> "{645FF040-5081-101B-9F08-00AA002F954E}" Then
                Registry.CurrentUser.DeleteSubKeyTree("Software\Classes\CLSID\" + className)
            Else
                objRK = Registry.CurrentUser.OpenSubKey("Software\Classes\CLSID\" + className, True)
                objRK.SetValue("", "")
            End If
        End If
    End Sub

    'save SystemIcon name
    Public Sub SaveSystemIconName(ByVal className As String, ByVal rename As String)
        ' The same name goes to both the Explorer CLSID key and the Classes CLSID key, the two
        ' places DelSystemIconName clears.
        objRK = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + className)
        objRK.SetValue("", rename)
        objRK = Registry.CurrentUser.CreateSubKey("Software\Classes\CLSID\" + className)
        objRK.SetValue("", rename)
    End Sub

    'Get DriveName's iconFile, iconIndex
    Public Function getDriveIconInfo(ByVal DriveName As String) As String()
        Try
            ' Only the first character is used, so "C:\" reads DriveIcons\C\DefaultIcon; a missing
            ' key or an empty default gives Nothing.
            objRK = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons\" + DriveName(0) + "\DefaultIcon")
            If Not objRK Is Nothing Then
                If objRK.GetValue("") <> "" Then
                    Return splitPathIndex(objRK.GetValue(""))
                End If
            End If
            Return Nothing
        Catch
            Return Nothing
        End Try
    End Function

    'save CustomDrive
    Public Sub saveCustomDrive(ByVal Name As String, ByVal iconFile As String, ByVal iconIndex As String)
        Try
            ' If the key is missing or cannot be opened writable, it is created, closed and
            ' reopened writable before the value is set.
            objRK = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons\" + Name(0) + "\DefaultIcon", True)
        Catch
            objRK = Nothing
        End Try
        If objRK Is Nothing Then
            Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons\" + Name(0) + "\DefaultIcon").Close()
            objRK = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons\" + Name(0) + "\DefaultIcon", True)
        End If
        objRK.SetValue("", iconFile + "," + iconIndex)
    End Sub
    'Del CustomDrive
    Public Sub delCustomDrive(ByVal name As String)
        Try
            ' Removes the letter's whole subtree; a letter with no entry throws and is ignored.
            Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons\" + name(0))
        Catch
        End Try
    End Sub
    'Del All CustomDrive
    Public Sub delAllCustomDrive()
        Try
            ' Clears every drive's custom icon at once; errors, including a missing DriveIcons
            ' key, are ignored.
            Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\DriveIcons")
        Catch
        End Try
    End Sub

    Private Const HideDesktopIconsKey As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\HideDesktopIcons\NewStartPanel"
    Private Const MyDocumentsCLSID As String = "{450D8FBA-AD25-11D0-98A8-0800361B1103}"

    'Get DesktopSystemIcons: name, icon, CLSID in the second column, checked when shown
    Public Sub GetDesktopSystemIcons(ByVal lv As ListView, ByVal il As ImageList)
        ' The four arrays are parallel, so entry i of each describes one icon; because the
        ' ImageList is cleared first, image i matches item i.
        Dim names() As String = {"我的电脑", "我的文档", "网上邻居", "Internet Explorer"}
        Dim classIDs() As String = {"{20D04FE0-3AEA-1069-A2D8-08002B30309D}", MyDocumentsCLSID, "{208D2C60-3AEA-1069-A2D7-08002B30309D}", "{871C5380-42A0-1069-A2EA-08002B30309D}"}
        Dim iconFiles() As String = {"explorer.exe", "shell32.dll", "shell32.dll", "shell32.dll"}
        Dim iconIndexes() As Integer = {0, 126, 17, 13}
        Dim lvItem As ListViewItem
        lv.Items.Clear()
        il.Images.Clear()
        For i As Integer = 0 To names.Length - 1
            lvItem = New ListViewItem(New String() {names(i), classIDs(i)})
            il.Images.Add(PCL.MyClsIcon.ExtractIcons(iconFiles(i), iconIndexes(i)))
            lvItem.ImageIndex = i
            ' A missing value or key reads as 0, shown.
            lvItem.Checked = CInt(Registry.GetValue("HKEY_CURRENT_USER\" + HideDesktopIconsKey, classIDs(i), 0)) = 0
            lv.Items.Add(lvItem)
        Next
    End Sub

    'Save DesktopSystemIcons: 0 shown, 1 hidden
    Public Sub SaveDesktopSystemIcons(ByVal lv As ListView)
        objRK = Registry.CurrentUser.CreateSubKey(HideDesktopIconsKey)
        For Each lvItem As ListViewItem In lv.Items
            ' The class ID comes from the second column that GetDesktopSystemIcons fills; a
            ' checked item writes DWORD 0 and an unchecked one writes 1.
            objRK.SetValue(lvItem.SubItems(1).Text, IIf(lvItem.Checked, 0, 1), RegistryValueKind.DWord)
        Next
    End Sub

    'The first desktop icon: My Documents' SortOrderIndex &H48 puts it first, &H54 after My Computer
    Public Property GetSetFirstIcon() As String
        Get
            ' Any other SortOrderIndex, including a missing value read as 0, reports My Computer
            ' first.
            If CInt(Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + MyDocumentsCLSID, "SortOrderIndex", 0)) = &H48 Then Return "我的文档"
            Return "我的电脑"
        End Get
        Set(ByVal value As String)
            objRK = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\CLSID\" + MyDocumentsCLSID)
            ' Any value other than "我的文档" writes &H54.
            objRK.SetValue("SortOrderIndex", IIf(value = "我的文档", &H48, &H54), RegistryValueKind.DWord)
        End Set
    End Property
End Module
