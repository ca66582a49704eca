' Part of the stand-in Windows folder (bin/windows): writes the Win32 resource files (.res) that give the
' stand-in explorer.exe and system32\shell32.dll (and IconManager's FolderIcon.dll) their icons, each a
' blank 32×32 icon in its own icon group, group ids 1 to count (icon index i is id i + 1, as in Windows'
' shell32.dll).
' Run by windows.vbproj at build time: windows.exe file.res count [file.res count ...]
Imports System.IO

Module IconGen
    Sub Main(ByVal args() As String)
        '32 位色 BITMAPINFOHEADER（高度含 AND 掩码），像素全透明，AND 掩码全 1
        Dim image(40 + 32 * 32 * 4 + 32 * 4 - 1) As Byte
        Dim h As New BinaryWriter(New MemoryStream(image))
        h.Write(40) : h.Write(32) : h.Write(64) : h.Write(CShort(1)) : h.Write(CShort(32))
        For i As Integer = 40 + 32 * 32 * 4 To image.Length - 1
            image(i) = &HFF
        Next
        For a As Integer = 0 To args.Length - 1 Step 2
            Using w As New BinaryWriter(File.Create(args(a)))
                WriteResource(w, 0, 0, New Byte() {})   '.res 文件以一个空资源开头
                For id As Integer = 1 To CInt(args(a + 1))
                    WriteResource(w, 3, id, image)      'RT_ICON
                Next
                For id As Integer = 1 To CInt(args(a + 1))
                    Dim group As New MemoryStream
                    Dim g As New BinaryWriter(group)
                    g.Write(CShort(0)) : g.Write(CShort(1)) : g.Write(CShort(1))
                    g.Write(CByte(32)) : g.Write(CByte(32)) : g.Write(CShort(0)) : g.Write(CShort(1)) : g.Write(CShort(32))
                    g.Write(image.Length) : g.Write(CShort(id))
                    WriteResource(w, 14, id, group.ToArray) 'RT_GROUP_ICON
                Next
            End Using
        Next
    End Sub

    ''' <summary>一个资源：头（大小、类型 ID、名称 ID、内存标志、语言）和按 4 字节对齐的数据。</summary>
    Private Sub WriteResource(ByVal w As BinaryWriter, ByVal type As Integer, ByVal id As Integer, ByVal data() As Byte)
        w.Write(data.Length) : w.Write(32)
        w.Write(&HFFFFUS) : w.Write(CUShort(type)) : w.Write(&HFFFFUS) : w.Write(CUShort(id))
        w.Write(0) : w.Write(CUShort(If(type = 0, 0, &H1010))) : w.Write(CUShort(If(type = 0, 0, &H409)))
        w.Write(0) : w.Write(0)
        w.Write(data)
        w.Write(New Byte((4 - data.Length Mod 4) Mod 4 - 1) {})
    End Sub
End Module
