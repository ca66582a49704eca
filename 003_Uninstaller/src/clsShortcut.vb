Imports System.IO
Imports System.Text

Namespace clsShortcut

    ''' <summary>
    ''' 读取快捷方式(.lnk)文件：按 Shell Link 二进制格式取目标路径、起始位置和图标位置。
    ''' 路径为空或文件无法读取时，三项都为 ""。
    ''' </summary>
    Public Class ShellShortcut

        ''' <summary>
        ''' All three start as String.Empty and are only ever set to decoded text or back to
        ''' String.Empty, so the properties never return Nothing.
        ''' </summary>
        Private strPath As String = String.Empty
        Private strWorkingDirectory As String = String.Empty
        Private strIconPath As String = String.Empty

        Public Sub New(ByVal linkPath As String)
            ' Because of VB string comparison, both Nothing and "" return here before any read and
            ' leave all three values empty.
            If linkPath = "" Then Exit Sub
            Try
                ' Any read or parse failure lands in the Catch, which clears whatever was already
                ' filled in. This includes an index past the end of a truncated file.
                Dim data() As Byte = File.ReadAllBytes(linkPath)
                '文件头：大小 &H4C，LinkFlags 在偏移 &H14
                If BitConverter.ToInt32(data, 0) <> &H4C Then Exit Sub
                Dim flags As Integer = BitConverter.ToInt32(data, &H14)
                ' pos walks the optional blocks in file order. Each block is skipped by its own
                ' size, so later blocks are found even when earlier ones are not decoded.
                Dim pos As Integer = &H4C
                'LinkTargetIDList
                If (flags And &H1) <> 0 Then pos += 2 + BitConverter.ToUInt16(data, pos)
                'LinkInfo：LocalBasePath & CommonPathSuffix
                If (flags And &H2) <> 0 Then
                    ' Bit 0 of LinkInfoFlags (offset 8) marks a local base path. The offsets at 16
                    ' and 24 are relative to the start of LinkInfo, and the path is the base path
                    ' followed by the common suffix.
                    If (BitConverter.ToInt32(data, pos + 8) And &H1) <> 0 Then
                        strPath = ReadAnsi(data, pos + BitConverter.ToInt32(data, pos + 16)) & _
                            ReadAnsi(data, pos + BitConverter.ToInt32(data, pos + 24))
                    End If
                    ' The first four bytes of LinkInfo hold its total size, so this moves pos
                    ' straight to StringData.
                    pos += BitConverter.ToInt32(data, pos)
                End If
                'StringData：名称、相对路径、起始位置、参数、图标位置
                Dim isUnicode As Boolean = (flags And &H80) <> 0
                Dim strings(4) As String
                ' Flags &H4 to &H40 mark the five strings in this fixed order, so i tests &H4 <<
                ' i. For example, i = 2 tests &H10 (working directory) and i = 4 tests &H40 (icon
                ' location). An absent string takes no bytes.
                For i As Integer = 0 To 4
                    strings(i) = String.Empty
                    If (flags And (&H4 << i)) <> 0 Then
                        ' The count is in characters, not bytes, so a Unicode string spans count *
                        ' 2 bytes.
                        Dim count As Integer = BitConverter.ToUInt16(data, pos)
                        pos += 2
                        If isUnicode Then
                            strings(i) = Encoding.Unicode.GetString(data, pos, count * 2) : pos += count * 2
                        Else
                            strings(i) = Encoding.Default.GetString(data, pos, count) : pos += count
                        End If
                    End If
                Next
                ' Only entries 2 and 4 are kept; the name, relative path and arguments are read
                ' only to advance pos.
                strWorkingDirectory = strings(2)
                strIconPath = strings(4)
            Catch ex As Exception
                strPath = String.Empty : strWorkingDirectory = String.Empty : strIconPath = String.Empty
            End Try
        End Sub

        '以 Chr(0) 结尾的 ANSI 字符串
        Private Shared Function ReadAnsi(ByVal data() As Byte, ByVal offset As Integer) As String
            ' If no zero byte follows offset, IndexOf gives -1, the length goes negative and
            ' GetString throws; the constructor's Catch then empties all results.
            Dim last As Integer = Array.IndexOf(data, CByte(0), offset)
            Return Encoding.Default.GetString(data, offset, last - offset)
        End Function

        '目标路径
        Public ReadOnly Property Path() As String
            Get
                Return strPath
            End Get
        End Property

        '起始位置
        Public ReadOnly Property WorkingDirectory() As String
            Get
                Return strWorkingDirectory
            End Get
        End Property

        '图标位置
        Public ReadOnly Property IconPath() As String
            Get
                Return strIconPath
            End Get
        End Property

    End Class

End Namespace
