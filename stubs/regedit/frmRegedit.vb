' Part of the regedit stand-in (see Regedit.vb): the window that regedit alone opens, on the key stored in
' LastKey, with that key's subkeys in a tree (a selected subkey shows its own) and the selected key's values.
Public Class frmRegedit
    Inherits Form

    Private WithEvents tvKeys As New TreeView
    Private livValues As New ListView
    Private lblPath As New Label

    Public Sub New()
        Me.Text = "注册表编辑器"
        Me.ClientSize = New Size(640, 420)
        tvKeys.Dock = DockStyle.Left : tvKeys.Width = 240 : tvKeys.HideSelection = False
        livValues.Dock = DockStyle.Fill : livValues.View = View.Details : livValues.FullRowSelect = True
        livValues.Columns.Add("名称", 140) : livValues.Columns.Add("类型", 110) : livValues.Columns.Add("数据", 240)
        lblPath.Dock = DockStyle.Bottom : lblPath.Height = 20
        Me.Controls.AddRange(New Control() {livValues, tvKeys, lblPath})
        Dim lastKey As Object = Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Applets\Regedit", "LastKey", Nothing)
        Dim key As RegistryKey = If(lastKey Is Nothing, Nothing, OpenKey(lastKey.ToString, False))
        Dim root As TreeNode
        If key Is Nothing Then
            '没有 LastKey（或该键已不存在）时显示各根键
            root = tvKeys.Nodes.Add("我的电脑")
            For Each hive As RegistryKey In New RegistryKey() {Registry.ClassesRoot, Registry.CurrentUser, Registry.LocalMachine, Registry.Users, Registry.CurrentConfig}
                root.Nodes.Add(hive.Name).Tag = hive.Name
            Next
        Else
            ' The tree starts at LastKey itself, with no path up to the hives. Windows' regedit
            ' shows every hive and opens the tree down to that key.
            root = tvKeys.Nodes.Add(key.Name)
            root.Tag = key.Name
            AddSubKeys(root)
        End If
        root.Expand()
        tvKeys.SelectedNode = root
    End Sub

    Private Sub AddSubKeys(ByVal node As TreeNode)
        Using key As RegistryKey = OpenKey(node.Tag, False)
            If key Is Nothing Then Return
            For Each name As String In key.GetSubKeyNames
                node.Nodes.Add(name).Tag = key.Name & "\" & name
            Next
        End Using
    End Sub

    Private Sub tvKeys_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tvKeys.AfterSelect
        livValues.Items.Clear()
        lblPath.Text = "我的电脑\" & e.Node.Tag
        If e.Node.Tag Is Nothing Then Return
        If e.Node.Nodes.Count = 0 Then AddSubKeys(e.Node)
        Using key As RegistryKey = OpenKey(e.Node.Tag, False)
            If key Is Nothing Then Return
            For Each name As String In key.GetValueNames
                Dim v As Object = key.GetValue(name, "", RegistryValueOptions.DoNotExpandEnvironmentNames)
                Dim kind As RegistryValueKind = key.GetValueKind(name)
                Dim data As String = v.ToString
                Select Case kind
                    Case RegistryValueKind.DWord
                        data = String.Format("0x{0:x8} ({1})", v, CUInt(CInt(v) And &HFFFFFFFFL))
                    Case RegistryValueKind.MultiString
                        data = String.Join(" ", CType(v, String()))
                    Case RegistryValueKind.Binary
                        data = BitConverter.ToString(CType(v, Byte())).Replace("-", " ")
                End Select
                Dim typeName As String = "REG_" & If(kind = RegistryValueKind.String, "SZ", If(kind = RegistryValueKind.ExpandString, "EXPAND_SZ", If(kind = RegistryValueKind.MultiString, "MULTI_SZ", kind.ToString.ToUpper)))
                livValues.Items.Add(New ListViewItem(New String() {If(name = "", "(默认)", name), typeName, data}))
            Next
        End Using
    End Sub
End Class
