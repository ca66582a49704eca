Imports System.IO

Public Class FileOperate
    ''' <summary>
    ''' 把文件或整个文件夹移到回收站。这里没有 Windows 回收站，移到桌面的回收站
    ''' （$XDG_DATA_HOME/Trash，默认 ~/.local/share/Trash：files/ 下放原项目，info/ 下放 .trashinfo）。
    ''' 不询问确认（blnSilent 始终如此）。原位置上已没有该项时返回 True。
    ''' </summary>
    Public Shared Function ShellDelToRecycled(ByVal path As String, ByVal blnSilent As Boolean) As Boolean
        ' Backslashes become the platform separator and a trailing separator is dropped before
        ' GetFullPath, so GetFileName below yields the item's own name, e.g. "docs\old\" gives the
        ' name "old".
        path = IO.Path.GetFullPath(path.Replace("\"c, IO.Path.DirectorySeparatorChar).TrimEnd(IO.Path.DirectorySeparatorChar))
        Dim isDir As Boolean = Directory.Exists(path)
        ' An item already absent counts as removed.
        If Not isDir AndAlso Not File.Exists(path) Then Return True
        Dim trash As String = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
        ' An unset or empty XDG_DATA_HOME falls back to $HOME/.local/share.
        If trash = "" Then trash = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".local/share")
        trash = IO.Path.Combine(trash, "Trash")
        Directory.CreateDirectory(IO.Path.Combine(trash, "files"))
        Directory.CreateDirectory(IO.Path.Combine(trash, "info"))
        '回收站中已有同名项时加上序号
        Dim name As String = IO.Path.GetFileName(path), n As Integer = 1
        ' A name is free only when no files entry and no info record uses it. Clashes try
        ' name.2.ext, then name.3.ext, and so on, so a second report.txt becomes report.2.txt.
        Do While File.Exists(IO.Path.Combine(trash, "files", name)) OrElse Directory.Exists(IO.Path.Combine(trash, "files", name)) _
                OrElse File.Exists(IO.Path.Combine(trash, "info", name & ".trashinfo"))
            n += 1
            name = IO.Path.GetFileNameWithoutExtension(path) & "." & n & IO.Path.GetExtension(path)
        Loop
        Dim target As String = IO.Path.Combine(trash, "files", name)
        ' The .trashinfo record is written before the move. Each "/"-separated path segment is
        ' percent-escaped, and the date is local time without a zone.
        File.WriteAllText(IO.Path.Combine(trash, "info", name & ".trashinfo"), "[Trash Info]" & vbLf & _
            "Path=" & String.Join("/", path.Split("/"c).Select(Function(s) Uri.EscapeDataString(s))) & vbLf & _
            "DeletionDate=" & Now.ToString("yyyy-MM-ddTHH:mm:ss") & vbLf)
        Try
            If Not isDir Then
                File.Move(path, target)
            Else
                Try
                    Directory.Move(path, target)
                Catch ex As IOException     '不在同一文件系统上：复制后删除
                    My.Computer.FileSystem.CopyDirectory(path, target)
                    Directory.Delete(path, True)
                End Try
            End If
        Catch
            '移动失败：原位置上仍在的文件从回收站中取出其副本；回收站中不再留有副本时一并取出 .trashinfo
            For Each copy As String In If(Directory.Exists(target), Directory.GetFiles(target, "*", SearchOption.AllDirectories), New String() {target})
                ' Maps each trashed copy back to its original by swapping the target prefix for
                ' path. For a single file, copy equals target, so the original itself is checked.
                ' Copies whose original still exists are deleted, so no item ends up both in place
                ' and in the trash.
                If File.Exists(path & copy.Substring(target.Length)) Then File.Delete(copy)
            Next
            If Directory.Exists(target) AndAlso Directory.GetFiles(target, "*", SearchOption.AllDirectories).Length = 0 Then Directory.Delete(target, True)
            If Not (File.Exists(target) OrElse Directory.Exists(target)) Then File.Delete(IO.Path.Combine(trash, "info", name & ".trashinfo"))
            ' The original exception is rethrown after the cleanup.
            Throw
        End Try
        ' True only when nothing is left at the original path.
        Return Not (File.Exists(path) OrElse Directory.Exists(path))
    End Function
End Class
