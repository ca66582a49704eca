' Stand-in for ExpTreeLib's shell tree control (ExpTree, CShItem, SystemImageListManager), which
' no registry serves: a folder tree of the file system from its root, with the system image list
' that its items' icon indexes point into. Only the members that IconManager calls.
Imports System.IO

Namespace ExpTreeLib

    ''' <summary>An item of the tree: a folder, a drive, or the My Computer root.</summary>
    Public Class CShItem
        Public ReadOnly Path As String
        Public ReadOnly DisplayName As String
        ''' <summary>Index into SystemImageListManager's image lists of the item's open icon.</summary>
        Public ReadOnly IconIndexOpen As Integer
        Friend ReadOnly IconIndexNormal As Integer

        Friend Sub New(ByVal path As String, ByVal displayName As String, ByVal iconNormal As Integer, ByVal iconOpen As Integer)
            Me.Path = path
            Me.DisplayName = displayName
            IconIndexNormal = iconNormal
            IconIndexOpen = iconOpen
        End Sub
    End Class

    ''' <summary>The image lists the tree's items index: 0 computer, 1 drive, 2 folder, 3 open folder.</summary>
    Public Class SystemImageListManager
        Private Shared mLarge, mSmall As ImageList

        Friend Shared Function GetList(ByVal large As Boolean) As ImageList
            If mLarge Is Nothing Then
                mLarge = MakeList(32)
                mSmall = MakeList(16)
            End If
            Return If(large, mLarge, mSmall)
        End Function

        Private Shared Function MakeList(ByVal size As Integer) As ImageList
            Dim il As New ImageList
            il.ColorDepth = ColorDepth.Depth32Bit
            il.ImageSize = New Size(size, size)
            ' The same shell32 icons Windows' system image list holds for these items.
            For Each index As Integer In New Integer() {15, 8, 3, 4}
                Dim ico As Icon = PCL.MyClsIcon.ExtractIcons("shell32.dll", index)
                il.Images.Add(If(ico, SystemIcons.Application))
            Next
            Return il
        End Function

        Public Shared Sub SetListViewImageList(ByVal listView As ListView, ByVal forLargeIcons As Boolean, ByVal forceLoad As Boolean)
            If forLargeIcons Then
                listView.LargeImageList = GetList(True)
            Else
                listView.SmallImageList = GetList(False)
            End If
        End Sub
    End Class

    Public Class ExpTree
        Inherits UserControl

        Public Enum StartDir
            MyComputer
        End Enum

        Public Event ExpTreeNodeSelected(ByVal SelPath As String, ByVal Item As CShItem)

        Private WithEvents tv As New TreeView
        Private mStartDir As StartDir

        Public Sub New()
            tv.Dock = DockStyle.Fill
            tv.HideSelection = False
            tv.ImageList = SystemImageListManager.GetList(False)
            Controls.Add(tv)
            LoadRoot()
        End Sub

        Public Property StartUpDirectory() As StartDir
            Get
                Return mStartDir
            End Get
            Set(ByVal value As StartDir)
                mStartDir = value
                LoadRoot()
            End Set
        End Property

        Public Property ShowRootLines() As Boolean
            Get
                Return tv.ShowRootLines
            End Get
            Set(ByVal value As Boolean)
                tv.ShowRootLines = value
            End Set
        End Property

        Public ReadOnly Property SelectedItem() As CShItem
            Get
                If tv.SelectedNode Is Nothing Then Return Nothing
                Return CType(tv.SelectedNode.Tag, CShItem)
            End Get
        End Property

        ' My Computer at the root, the drives (mount points here) under it.
        Private Sub LoadRoot()
            tv.Nodes.Clear()
            Dim root As TreeNode = AddNode(tv.Nodes, New CShItem("::{20D04FE0-3AEA-1069-A2D8-08002B30309D}", "我的电脑", 0, 0))
            For Each drive As String In Environment.GetLogicalDrives()
                AddNode(root.Nodes, New CShItem(drive, drive, 1, 1))
            Next
            root.Expand()
        End Sub

        Private Function AddNode(ByVal nodes As TreeNodeCollection, ByVal item As CShItem) As TreeNode
            Dim node As TreeNode = nodes.Add(item.DisplayName)
            node.Tag = item
            node.ImageIndex = item.IconIndexNormal
            node.SelectedImageIndex = item.IconIndexOpen
            ' A placeholder child gives folders their expand box until they are opened.
            If item.IconIndexNormal <> 0 Then node.Nodes.Add("")
            Return node
        End Function

        Private Sub tv_BeforeExpand(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs) Handles tv.BeforeExpand
            Dim item As CShItem = CType(e.Node.Tag, CShItem)
            If item.IconIndexNormal = 0 Then Return
            e.Node.Nodes.Clear()
            Try
                Dim folders() As String = Directory.GetDirectories(item.Path)
                Array.Sort(folders, StringComparer.OrdinalIgnoreCase)
                For Each folder As String In folders
                    AddNode(e.Node.Nodes, New CShItem(folder, System.IO.Path.GetFileName(folder), 2, 3))
                Next
            Catch ex As Exception
            End Try
        End Sub

        Private Sub tv_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tv.AfterSelect
            Dim item As CShItem = CType(e.Node.Tag, CShItem)
            RaiseEvent ExpTreeNodeSelected(item.Path, item)
        End Sub
    End Class

End Namespace
