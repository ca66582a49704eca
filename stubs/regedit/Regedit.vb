' Stand-in for Windows' registry editor (regedit.exe), working on Mono's registry:
'   regedit /e file   exports every hive to a .reg text file in regedit's format (Version 5.00, UTF-16)
'   regedit /s file   imports a .reg file (Version 5.00 or REGEDIT4) without asking; exit code 1 for any other file
'   regedit           opens a window on the key stored in LastKey
'                     (HKCU\Software\Microsoft\Windows\CurrentVersion\Applets\Regedit), with its subkeys and values
Imports System.Text.RegularExpressions

Module Regedit
    Private ReadOnly Hives() As RegistryKey = {Registry.LocalMachine, Registry.CurrentConfig, Registry.ClassesRoot, Registry.CurrentUser, Registry.Users}

    Sub Main(ByVal args() As String)
        ' Only the two-argument forms are recognised. Windows' regedit takes a key path after the
        ' file to export only that branch, but here that /e with a third argument falls through to
        ' opening the window.
        If args.Length = 2 AndAlso args(0).ToLower = "/e" Then
            Using w As New StreamWriter(args(1), False, Encoding.Unicode)
                w.WriteLine("Windows Registry Editor Version 5.00")
                For Each hive As RegistryKey In Hives
                    ExportKey(w, hive)
                Next
            End Using
        ElseIf args.Length = 2 AndAlso args(0).ToLower = "/s" Then
            Import(args(1))
        Else
            Application.Run(New frmRegedit)
        End If
    End Sub

#Region "导出"
    Private Sub ExportKey(ByVal w As StreamWriter, ByVal key As RegistryKey)
        w.WriteLine()
        w.WriteLine("[" & key.Name & "]")
        For Each name As String In key.GetValueNames
            Dim v As Object = key.GetValue(name, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames)
            Dim text As String
            Select Case key.GetValueKind(name)
                Case RegistryValueKind.DWord
                    text = "dword:" & CInt(v).ToString("x8")
                Case RegistryValueKind.ExpandString
                    text = "hex(2):" & HexText(Encoding.Unicode.GetBytes(v & vbNullChar))
                Case RegistryValueKind.MultiString
                    text = "hex(7):" & HexText(Encoding.Unicode.GetBytes(String.Join(vbNullChar, CType(v, String())) & vbNullChar & vbNullChar))
                Case RegistryValueKind.QWord
                    text = "hex(b):" & HexText(BitConverter.GetBytes(CLng(v)))
                Case RegistryValueKind.Binary
                    text = "hex:" & HexText(CType(v, Byte()))
                ' Any other kind, REG_NONE included, is written as a quoted string of the value's
                ' text. Windows' regedit writes such kinds as hex(n): bytes with their type
                ' number.
                Case Else
                    text = Quote(v.ToString)
            End Select
            w.WriteLine(If(name = "", "@", Quote(name)) & "=" & text)
        Next
        For Each subName As String In key.GetSubKeyNames
            Using subKey As RegistryKey = key.OpenSubKey(subName)
                ExportKey(w, subKey)
            End Using
        Next
    End Sub

    Private Function HexText(ByVal bytes() As Byte) As String
        Return String.Join(",", bytes.Select(Function(b) b.ToString("x2")))
    End Function

    Private Function Quote(ByVal s As String) As String
        Return """" & s.Replace("\", "\\").Replace("""", "\""") & """"
    End Function
#End Region

#Region "导入"
    Private Sub Import(ByVal file As String)
        Dim lines() As String = IO.File.ReadAllLines(file)
        '不是注册表脚本的文件不导入，以退出码 1 结束（文件不存在时同样以异常结束）
        If lines.Length = 0 OrElse (lines(0).Trim <> "REGEDIT4" AndAlso lines(0).Trim <> "Windows Registry Editor Version 5.00") Then Environment.Exit(1)
        Dim textEncoding As Encoding = If(lines(0).Trim = "REGEDIT4", Encoding.Default, Encoding.Unicode)
        Dim key As RegistryKey = Nothing
        Dim line As String = ""
        For Each part As String In lines
            line &= part.Trim
            '十六进制数据以 \ 结尾时在下一行继续
            If line.EndsWith("\") AndAlso Not line.StartsWith("[") Then
                line = line.TrimEnd("\"c)
                Continue For
            End If
            If line.StartsWith("[-") Then
                Dim keyPath As String = line.Substring(2, line.Length - 3)
                Dim parent As RegistryKey = OpenKey(keyPath.Substring(0, keyPath.LastIndexOf("\")), False)
                If parent IsNot Nothing Then parent.DeleteSubKeyTree(keyPath.Substring(keyPath.LastIndexOf("\") + 1), False)
                key = Nothing
            ElseIf line.StartsWith("[") Then
                key = OpenKey(line.Substring(1, line.Length - 2), True)
            ElseIf key IsNot Nothing AndAlso (line.StartsWith("@") OrElse line.StartsWith("""")) Then
                Dim m As Match = Regex.Match(line, "^(@|""(?:[^""\\]|\\.)*"")\s*=\s*(.*)$")
                Dim name As String = If(m.Groups(1).Value = "@", "", Unquote(m.Groups(1).Value))
                Dim data As String = m.Groups(2).Value
                Dim hexData As Match = Regex.Match(data, "^hex(?:\(([0-9a-f]+)\))?:(.*)$", RegexOptions.IgnoreCase)
                If data = "-" Then
                    key.DeleteValue(name, False)
                ElseIf data.StartsWith("""") Then
                    key.SetValue(name, Unquote(data))
                ElseIf data.ToLower.StartsWith("dword:") Then
                    key.SetValue(name, Convert.ToInt32(data.Substring(6), 16), RegistryValueKind.DWord)
                ElseIf hexData.Success Then
                    Dim bytes() As Byte = hexData.Groups(2).Value.Split(","c).Where(Function(s) s.Trim <> "").Select(Function(s) Convert.ToByte(s.Trim, 16)).ToArray
                    Dim text As String = textEncoding.GetString(bytes).TrimEnd(vbNullChar)
                    Select Case If(hexData.Groups(1).Success, Convert.ToInt32(hexData.Groups(1).Value, 16), 3)
                        Case 2
                            key.SetValue(name, text, RegistryValueKind.ExpandString)
                        Case 7
                            key.SetValue(name, If(text = "", New String() {}, text.Split(vbNullChar)), RegistryValueKind.MultiString)
                        Case &HB
                            key.SetValue(name, BitConverter.ToInt64(bytes, 0), RegistryValueKind.QWord)
                        ' Any other hex(n) type, hex(0) among them, is stored as REG_BINARY, where
                        ' Windows' regedit keeps the type number given.
                        Case Else
                            key.SetValue(name, bytes, RegistryValueKind.Binary)
                    End Select
                End If
            End If
            line = ""
        Next
    End Sub

    Private Function Unquote(ByVal s As String) As String
        Return Regex.Replace(s.Substring(1, s.Length - 2), "\\(.)", "$1")
    End Function
#End Region

    ''' <summary>按完整路径（HKEY_...\...，前面可有“我的电脑\”）打开键（可写），create 时不存在则创建；找不到时返回 Nothing。</summary>
    Friend Function OpenKey(ByVal path As String, ByVal create As Boolean) As RegistryKey
        path = path.Substring(Math.Max(0, path.IndexOf("HKEY_", StringComparison.OrdinalIgnoreCase))).TrimEnd("\"c)
        Dim parts() As String = path.Split(New Char() {"\"c}, 2)
        Dim hive As RegistryKey = Hives.FirstOrDefault(Function(h) String.Compare(h.Name, parts(0), True) = 0)
        If hive Is Nothing OrElse parts.Length = 1 Then Return hive
        If create Then Return hive.CreateSubKey(parts(1))
        Return hive.OpenSubKey(parts(1), True)
    End Function
End Module
