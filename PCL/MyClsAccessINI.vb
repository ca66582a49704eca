Imports System.IO
Imports System.Text

''' <summary>INI 文件读写（对应 GetPrivateProfileString / WritePrivateProfileString）。节名与键名不区分大小写。</summary>
Public Class MyClsAccessINI
    ''' <summary>节 section 中各行的 (行号, 键名)；节不存在时返回 Nothing。sectionEnd 得到节内最后一个非空行的行号。</summary>
    Private Shared Function FindKeys(ByVal lines As List(Of String), ByVal section As String, ByRef sectionEnd As Integer) As List(Of KeyValuePair(Of Integer, String))
        ' keys stays Nothing until the matching header is met. This is how a missing section is
        ' told apart from an empty one.
        Dim keys As List(Of KeyValuePair(Of Integer, String)) = Nothing
        For i As Integer = 0 To lines.Count - 1
            Dim line As String = lines(i).Trim
            If line.StartsWith("[") AndAlso line.Contains("]") Then
                ' The next header after the match ends the section, so later sections of the same
                ' name are ignored.
                If keys IsNot Nothing Then Exit For
                ' The name between "[" and the first "]" is trimmed and compared ignoring case, so
                ' "[ Main ]" matches "main".
                If String.Compare(line.Substring(1, line.IndexOf("]") - 1).Trim, section, True) = 0 Then
                    keys = New List(Of KeyValuePair(Of Integer, String))
                    sectionEnd = i
                End If
            ElseIf keys IsNot Nothing AndAlso line <> "" Then
                ' Tracks the last non-blank line of the section, comments included, so a new key
                ' goes after it, before any trailing blank lines and the next header.
                sectionEnd = i
                ' The key is the trimmed text before the first "="; lines starting with ";" are
                ' never keys.
                If line.Contains("=") AndAlso Not line.StartsWith(";") Then keys.Add(New KeyValuePair(Of Integer, String)(i, line.Substring(0, line.IndexOf("=")).Trim))
            End If
        Next
        Return keys
    End Function

    Private Shared Function ReadLines(ByVal file As String) As List(Of String)
        If Not IO.File.Exists(file) Then Return New List(Of String)
        Return New List(Of String)(IO.File.ReadAllLines(file, Encoding.Default))
    End Function

    ''' <summary>读取键值；文件、节或键不存在时返回 ""。</summary>
    Public Shared Function INIRead(ByVal file As String, ByVal section As String, ByVal key As String) As String
        Dim lines As List(Of String) = ReadLines(file)
        ' A literal passed to the ByRef parameter goes into a temporary, so the section end is
        ' discarded.
        Dim keys = FindKeys(lines, section, 0)
        If keys Is Nothing Then Return ""
        For Each k In keys
            ' The first matching key wins. The value is everything after the first "=", trimmed,
            ' so "a = b=c" yields "b=c".
            If String.Compare(k.Value, key, True) = 0 Then Return lines(k.Key).Substring(lines(k.Key).IndexOf("=") + 1).Trim
        Next
        Return ""
    End Function

    ''' <summary>读取节中的全部键名，以 NUL 字符分隔。</summary>
    Public Shared Function INIRead(ByVal file As String, ByVal section As String) As String
        Dim keys = FindKeys(ReadLines(file), section, 0)
        If keys Is Nothing Then Return ""
        Return String.Join(ControlChars.NullChar, keys.Select(Function(k) k.Value))
    End Function

    ''' <summary>写入键值，缺少的节和键会被创建，其他行保持不变。</summary>
    Public Shared Sub INIWrite(ByVal file As String, ByVal section As String, ByVal key As String, ByVal value As String)
        Dim lines As List(Of String) = ReadLines(file)
        Dim sectionEnd As Integer
        Dim keys = FindKeys(lines, section, sectionEnd)
        If keys Is Nothing Then
            ' A missing section is appended after all existing lines, with just this key.
            lines.Add("[" & section & "]")
            lines.Add(key & "=" & value)
        Else
            Dim found = keys.FirstOrDefault(Function(k) String.Compare(k.Value, key, True) = 0)
            ' When no key matches, FirstOrDefault returns a default pair whose Value is Nothing.
            If found.Value Is Nothing Then
                lines.Insert(sectionEnd + 1, key & "=" & value)
            Else
                ' Rewrites the whole line with the caller's key spelling and no spaces around "=".
                lines(found.Key) = key & "=" & value
            End If
        End If
        ' The whole file is rewritten; a missing file is created.
        IO.File.WriteAllLines(file, lines, New UTF8Encoding(False))     '不加 BOM
    End Sub
End Class
