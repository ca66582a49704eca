Imports System.Text
Imports PCL

Public Class frmSystem

    Private Sub frmSystem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initSystemIcon()
        livSystem.Items(0).Selected = True
    End Sub

    Private Sub initSystemIcon()
        ' Each row has 9 columns as the drive rows of frmCustomExplorer: 0 is the name, 1 the class
        ' ID, 2 the Shell Icons id, 3 and 4 the custom icon file and index ("" when none), 5 and 6
        ' the default icon file and index, 7 the DefaultIcon value name, and 8 is "true" when Apply
        ' still has to write this row. The default name is kept in the row's Tag.
        Dim arrRows(,) As String = { _
            {"我的电脑", "{20D04FE0-3AEA-1069-A2D8-08002B30309D}", "", "", "", "explorer.exe", "0", "", "false"}, _
            {"我的文档", "{450D8FBA-AD25-11D0-98A8-0800361B1103}", "", "", "", "shell32.dll", "126", "", "false"}, _
            {"网上邻居", "{208D2C60-3AEA-1069-A2D7-08002B30309D}", "", "", "", "shell32.dll", "17", "", "false"}, _
            {"回收站", "{645FF040-5081-101B-9F08-00AA002F954E}", "", "", "", "shell32.dll", "31", "Empty", "false"}, _
            {"回收站", "{645FF040-5081-101B-9F08-00AA002F954E}", "", "", "", "shell32.dll", "32", "Full", "false"}, _
            {"文件夹", "", "3", "", "", "shell32.dll", "3", "", "false"}, _
            {"打开的文件夹", "", "4", "", "", "shell32.dll", "4", "", "false"}}
        Dim arrInfo(8) As String
        Dim arrIconInfo() As String
        Dim lvItem As ListViewItem

        For i As Integer = 0 To arrRows.GetUpperBound(0)
            For j As Integer = 0 To 8
                arrInfo(j) = arrRows(i, j)
            Next
            If arrInfo(1) <> "" Then
                arrIconInfo = getCUCLSIDInfo(arrInfo(7), arrInfo(1))
            Else
                arrIconInfo = getShellIconInfo(arrInfo(2))
            End If
            If Not arrIconInfo Is Nothing Then
                arrInfo(3) = arrIconInfo(0)
                arrInfo(4) = arrIconInfo(1)
            End If
            lvItem = New ListViewItem(arrInfo)
            lvItem.Tag = arrInfo(0)
            livSystem.Items.Add(lvItem)
            ShowName(lvItem)
            ShowIcon(lvItem)
        Next
    End Sub

    ''' <summary>
    ''' The class's own name when it was renamed, else the default; the Recycle Bin's two rows add
    ''' which of its icons they are.
    ''' </summary>
    Private Function CurrentName(ByVal lvItem As ListViewItem) As String
        Dim name As String = ""
        If lvItem.SubItems(1).Text <> "" Then name = GetCUCLSIDName(lvItem.SubItems(1).Text)
        If name = "" Then name = lvItem.Tag
        Return name
    End Function

    Private Sub ShowName(ByVal lvItem As ListViewItem)
        Select Case lvItem.SubItems(7).Text
            Case "Empty"
                lvItem.Text = CurrentName(lvItem) & "（空）"
            Case "Full"
                lvItem.Text = CurrentName(lvItem) & "（满）"
            Case Else
                lvItem.Text = CurrentName(lvItem)
        End Select
    End Sub

    ''' <summary>
    ''' Shows the custom icon if set, otherwise the default. Images are only appended, so the newest
    ''' is the last index.
    ''' </summary>
    Private Sub ShowIcon(ByVal lvItem As ListViewItem)
        Dim myIcon As Icon
        If lvItem.SubItems(3).Text <> "" Then
            myIcon = MyClsIcon.ExtractIcons(lvItem.SubItems(3).Text, lvItem.SubItems(4).Text)
        Else
            myIcon = MyClsIcon.ExtractIcons(lvItem.SubItems(5).Text, lvItem.SubItems(6).Text)
        End If
        If myIcon Is Nothing Then myIcon = SystemIcons.WinLogo
        ilSystem.Images.Add(myIcon)
        lvItem.ImageIndex = ilSystem.Images.Count - 1
    End Sub

    Private Sub proBtnEnable()
        If livSystem.SelectedItems.Count = 0 Then
            biChange.Enabled = False
            biDefault.Enabled = False
            biRename.Enabled = False
            biDefaultName.Enabled = False
        Else
            biChange.Enabled = True
            biDefault.Enabled = livSystem.SelectedItems(0).SubItems(3).Text <> ""
            ' Only the class rows have a name to change.
            biRename.Enabled = livSystem.SelectedItems(0).SubItems(1).Text <> ""
            biDefaultName.Enabled = biRename.Enabled
        End If
    End Sub

    Private Sub livSystem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livSystem.SelectedIndexChanged
        proBtnEnable()
    End Sub

    Private Sub biChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles biChange.Click
        Dim lvItem As ListViewItem = livSystem.SelectedItems(0)
        Dim file As String = lvItem.SubItems(3).Text
        Dim index As Integer
        If file = "" Then
            file = lvItem.SubItems(5).Text
            index = CInt(lvItem.SubItems(6).Text)
        Else
            index = CInt(lvItem.SubItems(4).Text)
        End If

        Dim sb As New StringBuilder(file, 500)
        ' A return of 0 means the user cancelled, so nothing changes.
        If MyClsIcon.PickIconDlg(Me.Handle, sb, sb.Capacity, index) = 0 Then Return

        lvItem.SubItems(3).Text = sb.ToString
        lvItem.SubItems(4).Text = CStr(index)
        lvItem.SubItems(8).Text = "true"
        ShowIcon(lvItem)
        proBtnEnable()
    End Sub

    Private Sub biDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles biDefault.Click
        Dim lvItem As ListViewItem = livSystem.SelectedItems(0)
        delSystemIcon(lvItem.SubItems(1).Text, lvItem.SubItems(2).Text, lvItem.SubItems(7).Text)
        lvItem.SubItems(3).Text = ""
        lvItem.SubItems(4).Text = ""
        lvItem.SubItems(8).Text = "false"
        ShowIcon(lvItem)
        proBtnEnable()
    End Sub

    Private Sub biRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles biRename.Click
        Dim lvItem As ListViewItem = livSystem.SelectedItems(0)
        Dim rename As String = InputBox("请输入新的名称：", "重命名", CurrentName(lvItem))
        ' An empty answer is the Cancel button.
        If rename = "" Then Return
        SaveSystemIconName(lvItem.SubItems(1).Text, rename)
        ShowClassNames(lvItem.SubItems(1).Text)
    End Sub

    Private Sub biDefaultName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles biDefaultName.Click
        Dim lvItem As ListViewItem = livSystem.SelectedItems(0)
        DelSystemIconName(lvItem.SubItems(1).Text)
        ShowClassNames(lvItem.SubItems(1).Text)
    End Sub

    ' The Recycle Bin's two rows share one class and so one name.
    Private Sub ShowClassNames(ByVal className As String)
        For Each lvItem As ListViewItem In livSystem.Items
            If lvItem.SubItems(1).Text = className Then ShowName(lvItem)
        Next
    End Sub

    Private Sub applySystemIcon()
        Cursor = Cursors.WaitCursor
        For Each item As ListViewItem In livSystem.Items
            If item.SubItems(8).Text = "true" Then
                saveSystemIcon(item.Text, item.SubItems(1).Text, item.SubItems(2).Text, item.SubItems(7).Text, item.SubItems(3).Text, item.SubItems(4).Text)
                item.SubItems(8).Text = "false"
            End If
        Next
        rebuidIcon()
        Cursor = Cursors.Default
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        applySystemIcon()
        System.Windows.Forms.Application.DoEvents()
        MessageBox.Show("系统图标更改完成并已生效!", "完成", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
