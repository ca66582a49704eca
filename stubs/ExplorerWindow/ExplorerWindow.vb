' Stand-in for Windows Explorer's folder window (explorer.exe), which Uninstaller starts to show a file
' or folder (stubs/path/explorer and explorer.exe run this program):
'   explorer "folder"                shows the folder's subfolders and files
'   explorer /e, /select, "file"     shows the file's folder with the file selected
Module ExplorerWindow
    Sub Main(ByVal args() As String)
        Dim target As String = "", blnSelect As Boolean = False
        ' The switches are separated by commas, as Windows' explorer reads them.
        For Each part As String In String.Join(" ", args).Split(","c)
            part = part.Trim.Trim(""""c)
            Select Case part.ToLower
                Case "/select" : blnSelect = True
                Case "", "/e", "/n"
                Case Else : target = part
            End Select
        Next
        Dim folder As String = If(blnSelect, Path.GetDirectoryName(target), target)
        If Not Directory.Exists(folder) Then
            MessageBox.Show("找不到 """ & folder & """。", "资源管理器", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Dim lv As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HideSelection = False}
        lv.Columns.Add("名称", 300) : lv.Columns.Add("类型", 80) : lv.Columns.Add("大小", 100)
        For Each d As String In Directory.GetDirectories(folder)
            lv.Items.Add(New ListViewItem({Path.GetFileName(d), "文件夹", ""}))
        Next
        For Each f As String In Directory.GetFiles(folder)
            Dim item As ListViewItem = lv.Items.Add(New ListViewItem({Path.GetFileName(f), "文件", New FileInfo(f).Length.ToString}))
            If blnSelect AndAlso Path.GetFileName(f) = Path.GetFileName(target) Then item.Selected = True
        Next
        Dim frm As New Form With {.Text = folder, .Width = 520, .Height = 360}
        frm.Controls.Add(lv)
        AddHandler frm.Shown, Sub() If lv.SelectedItems.Count > 0 Then lv.SelectedItems(0).EnsureVisible()
        Application.Run(frm)
    End Sub
End Module
