Imports System.IO
Imports System.Text

''' <summary>
''' 图标读取：.ico 文件，以及 .exe/.dll 的图标资源（RT_GROUP_ICON 14 / RT_ICON 3），全部在托管代码中读取。
''' </summary>
Public Class MyClsIcon
    Public Enum IconSize
        Large
        Small
    End Enum

#Region "文件查找"
    ''' <summary>不带目录的文件名按 Windows 的顺序查找（程序目录、系统目录、%WinDir%\system32、%WinDir%、PATH），不区分大小写。</summary>
    Private Shared Function FindFile(ByVal file As String) As String
        ' Nothing or a blank name gives Nothing. Surrounding spaces and double quotes are stripped
        ' first.
        If file Is Nothing OrElse file.Trim = "" Then Return Nothing
        file = file.Trim.Trim(""""c)
        ' A name containing "\" or "/" is treated as a path and only checked for existence, never
        ' searched.
        If file.IndexOfAny(New Char() {"\"c, "/"c}) >= 0 Then
            If IO.File.Exists(file) Then Return file Else Return Nothing
        End If
        Dim dirs As New List(Of String)
        dirs.Add(Application.StartupPath)
        dirs.Add(Environment.SystemDirectory)
        Dim winDir As String = Environment.GetEnvironmentVariable("WINDIR")
        If Not String.IsNullOrEmpty(winDir) Then
            dirs.Add(Path.Combine(winDir, "system32"))
            dirs.Add(winDir)
        End If
        ' Appending "" turns an unset PATH into an empty string; the empty entries this leaves are
        ' skipped below.
        dirs.AddRange((Environment.GetEnvironmentVariable("PATH") & "").Split(Path.PathSeparator))
        For Each dir As String In dirs
            If dir <> "" AndAlso Directory.Exists(dir) Then
                ' Directory listings are compared ignoring case, so "Shell32.dll" finds
                ' "shell32.dll" on a case-sensitive file system. The first directory in list order
                ' that holds the file wins.
                For Each f As String In Directory.GetFiles(dir)
                    If String.Compare(Path.GetFileName(f), file, True) = 0 Then Return f
                Next
            End If
        Next
        Return Nothing
    End Function
#End Region

#Region "读取图标资源"
    ''' <summary>文件中的每个图标组，各为一个完整的 .ico 数据；ids 得到各组的资源 ID（命名资源为 -1）。</summary>
    Private Shared Function ReadIconGroups(ByVal file As String, ByVal ids As List(Of Integer)) As List(Of Byte())
        Dim groups As New List(Of Byte())
        Dim b() As Byte = IO.File.ReadAllBytes(file)
        ' An .ico header starts with reserved 0 and type 1; such a file is returned whole as the
        ' only group, with ID 0.
        If b.Length > 6 AndAlso BitConverter.ToUInt16(b, 0) = 0 AndAlso BitConverter.ToUInt16(b, 2) = 1 Then
            groups.Add(b)       '.ico 文件只有一个图标
            ids.Add(0)
            Return groups
        End If
        ' Otherwise the file must be a PE image: "MZ" at the start, and at &H3C the offset of the
        ' "PE\0\0" signature, read as &H4550.
        If b.Length < 64 OrElse b(0) <> AscW("M"c) OrElse b(1) <> AscW("Z"c) Then Return groups
        Dim pe As Integer = BitConverter.ToInt32(b, &H3C)
        If BitConverter.ToUInt32(b, pe) <> &H4550 Then Return groups
        Dim nSections As Integer = BitConverter.ToUInt16(b, pe + 6)
        ' The optional header starts 24 bytes after the signature, and the section table follows
        ' it at the size stored at pe + 20.
        Dim opt As Integer = pe + 24
        Dim secTable As Integer = opt + BitConverter.ToUInt16(b, pe + 20)
        '资源目录是第 3 个数据目录
        Dim resRva As Integer = BitConverter.ToInt32(b, opt + If(BitConverter.ToUInt16(b, opt) = &H20B, 112, 96) + 16)
        If resRva = 0 Then Return groups
        ' Finds the section whose virtual range holds the RVA, using the larger of VirtualSize and
        ' SizeOfRawData. For example, VA &H1000 with raw pointer &H400 maps RVA &H1234 to &H634.
        ' An RVA in no section throws, and ExtractIcons turns that into Nothing.
        Dim rvaToOffset = Function(rva As Integer) As Integer
                              For s As Integer = secTable To secTable + (nSections - 1) * 40 Step 40
                                  Dim va As Integer = BitConverter.ToInt32(b, s + 12)
                                  If rva >= va AndAlso rva < va + Math.Max(BitConverter.ToInt32(b, s + 8), BitConverter.ToInt32(b, s + 16)) Then
                                      Return rva - va + BitConverter.ToInt32(b, s + 20)
                                  End If
                              Next
                              Throw New BadImageFormatException()
                          End Function
        Dim resBase As Integer = rvaToOffset(resRva)
        '目录项：(ID, 偏移)；命名项在前（ID 为 -1），偏移的最高位表示子目录
        Dim entries = Function(dir As Integer) As List(Of Integer())
                          Dim list As New List(Of Integer())
                          ' The named and ID entry counts at +12 and +14 are summed; entries start
                          ' at +16 and are 8 bytes each.
                          Dim count As Integer = BitConverter.ToUInt16(b, dir + 12) + BitConverter.ToUInt16(b, dir + 14)
                          For e As Integer = dir + 16 To dir + 16 + (count - 1) * 8 Step 8
                              Dim name As Integer = BitConverter.ToInt32(b, e)
                              ' A negative name field has the high bit set, meaning a named entry,
                              ' and is stored as -1. Offsets are relative to resBase.
                              list.Add(New Integer() {If(name < 0, -1, name), resBase + (BitConverter.ToInt32(b, e + 4) And &H7FFFFFFF)})
                          Next
                          Return list
                      End Function
        '取某一资源（第一种语言）的数据
        Dim data = Function(entry As Integer()) As Byte()
                       ' Follows the entry's subdirectory to its first language entry, whose data
                       ' entry holds the RVA at +0 and the size at +4.
                       Dim d As Integer = entries(entry(1))(0)(1)
                       Dim r(BitConverter.ToInt32(b, d + 4) - 1) As Byte
                       Array.Copy(b, rvaToOffset(BitConverter.ToInt32(b, d)), r, 0, r.Length)
                       Return r
                   End Function
        ' icons maps RT_ICON IDs to image bytes. groupEntries keeps the RT_GROUP_ICON entries in
        ' directory order, which fixes the indexes callers use.
        Dim icons As New Dictionary(Of Integer, Byte())
        Dim groupEntries As New List(Of Integer())
        For Each t As Integer() In entries(resBase)
            If t(0) = 3 Then
                For Each e As Integer() In entries(t(1))
                    ' Duplicate IDs overwrite each other, and all named icon entries share the key
                    ' -1.
                    icons(e(0)) = data(e)
                Next
            ElseIf t(0) = 14 Then
                groupEntries = entries(t(1))
            End If
        Next
        For Each g As Integer() In groupEntries
            Dim grp() As Byte = data(g)
            ' The group header holds the count at offset 4, then 14-byte entries. The last two
            ' bytes of each entry (offset 12) are an RT_ICON ID, where an .ico entry has a 4-byte
            ' file offset.
            Dim count As Integer = BitConverter.ToUInt16(grp, 4)
            Dim ico As New MemoryStream
            Dim w As New BinaryWriter(ico)
            w.Write(CShort(0)) : w.Write(CShort(1)) : w.Write(CShort(count))
            ' Image data starts after the 6-byte header and 16 bytes per entry, e.g. with 3 images
            ' the first begins at 54.
            Dim offset As Integer = 6 + 16 * count
            For i As Integer = 0 To count - 1
                ' A group that names an absent icon ID throws KeyNotFoundException, which
                ' ExtractIcons and the dialog's Try blocks absorb.
                Dim img() As Byte = icons(BitConverter.ToUInt16(grp, 6 + i * 14 + 12))
                w.Write(grp, 6 + i * 14, 8)    '宽、高、颜色数、保留、位面、位数
                ' Size and offset are written as Int32, completing the 16-byte .ico entry.
                w.Write(img.Length) : w.Write(offset)
                offset += img.Length
            Next
            For i As Integer = 0 To count - 1
                ' The second pass writes images in the same order, so the offsets written above
                ' match.
                w.Write(icons(BitConverter.ToUInt16(grp, 6 + i * 14 + 12)))
            Next
            groups.Add(ico.ToArray)
            ' ids stays parallel to groups: ids(i) is the resource ID of groups(i).
            ids.Add(g(0))
        Next
        Return groups
    End Function
#End Region

    ''' <summary>取文件中第 index 个图标；index 为负数时表示资源 ID。文件或图标不存在时返回 Nothing。</summary>
    Public Shared Function ExtractIcons(ByVal file As String, ByVal index As Integer) As Icon
        Try
            file = FindFile(file)
            If file Is Nothing Then Return Nothing
            Dim ids As New List(Of Integer)
            Dim groups As List(Of Byte()) = ReadIconGroups(file, ids)
            ' A negative index is a resource ID, so -3 looks up the group with ID 3. If there is
            ' none, IndexOf gives -1 and the next line returns Nothing.
            If index < 0 Then index = ids.IndexOf(-index)
            If index < 0 OrElse index >= groups.Count Then Return Nothing
            Return New Icon(New MemoryStream(groups(index)))
        Catch ex As Exception
            Return Nothing      '不是有效的图标文件
        End Try
    End Function

    Public Shared Function ExtractBitmap(ByVal file As String, ByVal index As Integer) As Bitmap
        Dim objIcon As Icon = ExtractIcons(file, index)
        ' A missing file or icon gives Nothing here as well.
        If objIcon Is Nothing Then Return Nothing
        Return objIcon.ToBitmap
    End Function

    ''' <summary>外壳为该文件显示的图标：.exe/.dll/.ico 取其第一个图标，其他文件取关联图标；文件不存在时返回 Nothing。第三个参数未用。</summary>
    Public Shared Function GetDefaultIcon(ByVal path As String, ByVal size As IconSize, ByVal strReserved As String) As Icon
        Dim file As String = FindFile(path)
        If file Is Nothing Then Return Nothing
        Dim objIcon As Icon = Nothing
        ' Only these extensions try their first icon group. Other files, and these when extraction
        ' fails, use Icon.ExtractAssociatedIcon.
        Select Case IO.Path.GetExtension(file).ToLower
            Case ".exe", ".dll", ".ico"
                objIcon = ExtractIcons(file, 0)
        End Select
        If objIcon Is Nothing Then objIcon = Icon.ExtractAssociatedIcon(file)
        ' The Icon(Icon, width, height) constructor takes the image nearest the requested size.
        If size = IconSize.Small Then Return New Icon(objIcon, 16, 16)
        Return New Icon(objIcon, 32, 32)
    End Function

#Region "更改图标对话框"
    ''' <summary>选择图标：显示 iconPath 中文件的图标，可浏览其他文件。确定时写回文件名和 index 并返回非零，取消返回 0。</summary>
    Public Shared Function PickIconDlg(ByVal hwndOwner As IntPtr, ByVal iconPath As StringBuilder, ByVal capacity As Integer, ByRef index As Integer) As Integer
        ' The dialog is built entirely in code and shown modally by ShowDialog below.
        Dim frm As New Form, txtFile As New TextBox, btnBrowse As New Button, livIcons As New ListView
        Dim btnOK As New Button, btnCancel As New Button, ilIcons As New ImageList
        frm.Text = "更改图标" : frm.FormBorderStyle = FormBorderStyle.FixedDialog
        frm.MinimizeBox = False : frm.MaximizeBox = False : frm.ShowInTaskbar = False
        frm.ClientSize = New Size(400, 300) : frm.StartPosition = FormStartPosition.CenterParent
        txtFile.SetBounds(10, 10, 300, 22) : txtFile.Text = iconPath.ToString
        btnBrowse.SetBounds(315, 9, 75, 24) : btnBrowse.Text = "浏览(&B)..."
        ilIcons.ImageSize = New Size(32, 32) : ilIcons.ColorDepth = ColorDepth.Depth32Bit
        livIcons.SetBounds(10, 40, 380, 215) : livIcons.LargeImageList = ilIcons
        livIcons.MultiSelect = False : livIcons.HideSelection = False
        btnOK.SetBounds(234, 265, 75, 25) : btnOK.Text = "确定" : btnOK.DialogResult = DialogResult.OK
        btnCancel.SetBounds(315, 265, 75, 25) : btnCancel.Text = "取消" : btnCancel.DialogResult = DialogResult.Cancel
        frm.Controls.AddRange(New Control() {txtFile, btnBrowse, livIcons, btnOK, btnCancel})
        frm.AcceptButton = btnOK : frm.CancelButton = btnCancel
        ' Refills the list from the file named in txtFile. selected is clamped into range, so
        ' index 7 in a file with 3 icons selects the third.
        Dim loadIcons = Sub(selected As Integer)
                            livIcons.Items.Clear() : ilIcons.Images.Clear()
                            Dim file As String = FindFile(txtFile.Text)
                            If file Is Nothing Then Return
                            ' The IDs are not needed here: a list position equals the ExtractIcons
                            ' index, since both come from ReadIconGroups order.
                            For Each bytes As Byte() In ReadIconGroups(file, New List(Of Integer))
                                ilIcons.Images.Add(New Icon(New MemoryStream(bytes), 32, 32))
                                livIcons.Items.Add(" ", ilIcons.Images.Count - 1)     'Mono 排列空文本的项时每项占一行
                            Next
                            If livIcons.Items.Count > 0 Then livIcons.Items(Math.Max(0, Math.Min(selected, livIcons.Items.Count - 1))).Selected = True
                        End Sub
        AddHandler btnBrowse.Click, Sub()
                                        Dim dlg As New OpenFileDialog
                                        dlg.Filter = "图标文件 (*.ico;*.exe;*.dll)|*.ico;*.exe;*.dll|所有文件 (*.*)|*.*"
                                        If dlg.ShowDialog(frm) = DialogResult.OK Then
                                            txtFile.Text = dlg.FileName
                                            ' Errors from an unreadable file are swallowed,
                                            ' leaving the list empty or partly filled.
                                            Try : loadIcons(0) : Catch : End Try
                                        End If
                                    End Sub
        AddHandler txtFile.Leave, Sub()
                                      ' Reloads only after a user edit; the flag is cleared, so
                                      ' leaving the box again without edits keeps the current
                                      ' selection.
                                      If Not txtFile.Modified Then Return
                                      txtFile.Modified = False
                                      Try : loadIcons(0) : Catch : End Try
                                  End Sub
        AddHandler livIcons.DoubleClick, Sub() btnOK.PerformClick()
        ' The first load preselects the caller's index.
        Try : loadIcons(index) : Catch : End Try
        ' FromHandle gives Nothing when no WinForms control owns the handle.
        Dim owner As Control = Control.FromHandle(hwndOwner)
        ' OK with no icon selected is treated like Cancel and leaves both outputs untouched.
        If frm.ShowDialog(owner) <> DialogResult.OK OrElse livIcons.SelectedIndices.Count = 0 Then Return 0
        iconPath.Length = 0
        ' The caller's StringBuilder is refilled in place, cut to capacity characters.
        iconPath.Append(Left(txtFile.Text, capacity))
        ' The list position is returned as the index, matching the positive indexes ExtractIcons
        ' accepts.
        index = livIcons.SelectedIndices(0)
        Return 1
    End Function
#End Region
End Class
