' Lets the user change the icon of a chosen folder and of each logical drive. Picking a folder in
' ExpTree1 stores its path in selectedFolder, previews its open icon and enables the folder
' buttons; the change itself runs in a frmFolderChange dialog, which is given this form at load.
' Drive rows are built at load with nine text columns: 0 drive, 3 and 4 custom icon file and
' index, 5 and 6 default file and index, 8 a "true"/"false" pending-change flag. Drive edits only
' touch those columns until Apply passes each flagged row to saveCustomDrive or delCustomDrive and
' then calls rebuidIcon.
Imports System.Runtime.InteropServices
Imports System.Text
Imports Microsoft.Win32

Imports ExpTreeLib
Imports PCL

Public Class frmCustomExplorer

    Friend selectedFolder As String



    Private Sub frmCustomExplorer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before any frmFolderChange dialog can open, so the dialog can reach this form.
        frmFolderChange.objFrmCustomFolder = Me
        initDrvIcon()
        ' Assumes at least one logical drive exists; selecting row 0 raises SelectedIndexChanged,
        ' which sets the drive buttons.
        livCustomDrive.Items(0).Selected = True
        ExpTree1.AllowDrop = False
        ExpTree1.ShowRootLines = True

    End Sub


#Region "更改文件夹图标和背景"

    Private Sub ExpTree1AfterNodeSelect(ByVal pathName As String, ByVal CSI As ExpTreeLib.CShItem) Handles ExpTree1.ExpTreeNodeSelected
        Try

            selectedFolder = pathName

            ' Drive roots such as "C:\" (length 3) and paths without ":\" disable both folder
            ' buttons.
            If selectedFolder.Length = 3 Or InStr(selectedFolder, ":\") = 0 Or selectedFolder = "" Then
                biChange.Enabled = False
                biDefault.Enabled = False
            Else
                biChange.Enabled = True
                biDefault.Enabled = True
            End If

            ' Binds the system image lists so the preview items can use the shell icon index of
            ' the selected tree item; any exception here is dropped by the empty Catch.
            SystemImageListManager.SetListViewImageList(livLarge, True, False)
            SystemImageListManager.SetListViewImageList(livSmall, False, False)
            livLarge.Items(0).ImageIndex = ExpTree1.SelectedItem.IconIndexOpen
            livSmall.Items(0).ImageIndex = ExpTree1.SelectedItem.IconIndexOpen

        Catch ex As Exception


        End Try

    End Sub


    ''' <summary>
    ''' Restoring a folder deletes its desktop.ini and folder.jpg when present; the message shows
    ''' even if neither file existed.
    ''' </summary>
    Private Sub biDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles biDefault.Click

        If System.IO.File.Exists(selectedFolder & "\" & "desktop.ini") Then
            System.IO.File.Delete(selectedFolder & "\" & "desktop.ini")
        End If

        If System.IO.File.Exists(selectedFolder & "\" & "folder.jpg") Then
            System.IO.File.Delete(selectedFolder & "\" & "folder.jpg")
        End If
        MessageBox.Show("文件夹已还原！", "完成", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub biChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles biChange.Click
        Dim mFrmFolderChange As New frmFolderChange
        mFrmFolderChange.ShowDialog()

    End Sub

#End Region

#Region "自定义驱动器图标"

    ''' <summary>
    ''' Builds one row per logical drive and appends its icon to ilCustomDrive, so each row's
    ''' ImageIndex is the image count minus one right after its add.
    ''' </summary>
    Private Sub initDrvIcon()
        Dim arrDriveinfo(8) As String
        Dim arrDefaultDriveIconInfo() As String
        Dim sDrive As String
        Dim myIcon As Icon
        Dim lvItem As ListViewItem
        Dim arrIconInfo(1) As String
        cursor = Cursors.WaitCursor

        For Each sDrive In Environment.GetLogicalDrives()
            ' "C:\" becomes "C:", the drive key used later by saveCustomDrive and delCustomDrive.
            arrDriveinfo(0) = sDrive.Substring(0, 2)
            arrDriveinfo(1) = ""
            arrDriveinfo(2) = ""

            arrDefaultDriveIconInfo = getDefaultDriveIconInfo(arrDriveinfo(0))

            arrDriveinfo(5) = arrDefaultDriveIconInfo(0)
            arrDriveinfo(6) = arrDefaultDriveIconInfo(1)
            arrDriveinfo(7) = ""
            ' New rows start unflagged, so Apply ignores them until edited.
            arrDriveinfo(8) = "false"

            arrIconInfo = getDriveIconInfo(arrDriveinfo(0))
            ' No stored custom icon leaves columns 3 and 4 empty, which marks the row as using its
            ' default.
            If arrIconInfo Is Nothing Then
                arrDriveinfo(3) = ""
                arrDriveinfo(4) = ""
            Else
                arrDriveinfo(3) = arrIconInfo(0)
                arrDriveinfo(4) = arrIconInfo(1)
            End If

            lvItem = New ListViewItem(arrDriveinfo)
            ' A custom file wins over the default pair when choosing the displayed icon.
            If arrDriveinfo(3) <> "" Then
                myIcon = MyClsIcon.ExtractIcons(arrDriveinfo(3), arrDriveinfo(4))
            Else
                myIcon = MyClsIcon.ExtractIcons(arrDriveinfo(5), arrDriveinfo(6))
            End If
            If Not myIcon Is Nothing Then
                ilCustomDrive.Images.Add(myIcon)
                myIcon.Dispose()
            Else
                ilCustomDrive.Images.Add(ilExpDrv.Images(0))
            End If
            lvItem.ImageIndex = ilCustomDrive.Images.Count - 1

            livCustomDrive.Items.Add(lvItem)
            ' Lets the form repaint between drives while the list fills.
            System.Windows.Forms.Application.DoEvents()

        Next sDrive


        cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the icon picker on the row's current icon, custom if set, else default, and stages the
    ''' result in the row.
    ''' </summary>
    Private Sub biDriveChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles biDriveChange.Click
        Dim file As String = livCustomDrive.SelectedItems.Item(0).SubItems(3).Text

        If file = "" Then
            file = livCustomDrive.SelectedItems.Item(0).SubItems(5).Text
        End If

        Dim indexText As String = livCustomDrive.SelectedItems.Item(0).SubItems(4).Text

        If indexText = "" Then
            indexText = livCustomDrive.SelectedItems.Item(0).SubItems(6).Text
        End If

        ' CInt throws if the index column holds non-numeric text.
        Dim index As Integer = CInt(indexText)

        ' The builder serves as a 500-character buffer that the picker may overwrite with the
        ' chosen file, read back below.
        Dim sb As New StringBuilder(file, 500)


        Dim ret As Integer = MyClsIcon.PickIconDlg(Me.Handle, sb, sb.Capacity, index)
        file = sb.ToString
        ' A zero return is treated as a cancelled dialog and leaves the row untouched.
        If ret <> 0 Then

            Dim myIcon As Icon = MyClsIcon.ExtractIcons(file, index)
            ' The pick is compared with the icon the row shows now; e.g. no custom icon, default
            ' index 8, picked index 9 with the same file sets the flag, while picking index 8
            ' leaves it as it was.
            If livCustomDrive.SelectedItems.Item(0).SubItems(3).Text = "" Then

                If (livCustomDrive.SelectedItems.Item(0).SubItems(5).Text <> file) Or (livCustomDrive.SelectedItems.Item(0).SubItems(6).Text <> CStr(index)) Then
                    livCustomDrive.SelectedItems.Item(0).SubItems(8).Text = "true"
                End If

            Else
                If (livCustomDrive.SelectedItems.Item(0).SubItems(3).Text <> file) Or (livCustomDrive.SelectedItems.Item(0).SubItems(4).Text <> CStr(index)) Then
                    livCustomDrive.SelectedItems.Item(0).SubItems(8).Text = "true"
                End If
            End If

            If livCustomDrive.SelectedItems.Item(0).SubItems(8).Text = "true" Then
                livCustomDrive.SelectedItems.Item(0).SubItems(3).Text = file
                livCustomDrive.SelectedItems.Item(0).SubItems(4).Text = CStr(index)
                ' As at load, a file and index that give no icon show the first image of ilExpDrv.
                If myIcon Is Nothing Then ilCustomDrive.Images.Add(ilExpDrv.Images(0)) Else ilCustomDrive.Images.Add(myIcon)
                System.Windows.Forms.Application.DoEvents()
                ' The item is set to no image and the pending paint processed, then pointed at the
                ' image just appended.
                livCustomDrive.SelectedItems.Item(0).ImageIndex = -1
                System.Windows.Forms.Application.DoEvents()
                livCustomDrive.SelectedItems.Item(0).ImageIndex = ilCustomDrive.Images.Count - 1

            End If


            ' Picking exactly the default file and index clears the custom file and index, as
            ' RestoreDefaultIcon does, so Apply deletes a stored custom setting of this drive.
            If (livCustomDrive.SelectedItems.Item(0).SubItems(3).Text = livCustomDrive.SelectedItems.Item(0).SubItems(5).Text) And (livCustomDrive.SelectedItems.Item(0).SubItems(4).Text = livCustomDrive.SelectedItems.Item(0).SubItems(6).Text) Then
                livCustomDrive.SelectedItems.Item(0).SubItems(3).Text = ""
                livCustomDrive.SelectedItems.Item(0).SubItems(4).Text = ""
            End If

            If Not myIcon Is Nothing Then myIcon.Dispose()
            proCustomBtnEnable()
        End If


    End Sub

    ''' <summary>
    ''' Restore stays disabled unless the selected row holds a custom file; with no selection both
    ''' drive buttons are off.
    ''' </summary>
    Private Sub proCustomBtnEnable()
        If livCustomDrive.SelectedItems.Count <> 0 Then
            biDriveChange.Enabled = True
            If livCustomDrive.SelectedItems.Item(0).SubItems(3).Text <> "" Then
                biDriveDefault.Enabled = True
            Else
                biDriveDefault.Enabled = False
            End If
        Else
            biDriveChange.Enabled = False
            biDriveDefault.Enabled = False
        End If
    End Sub

    Private Sub biDriveDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles biDriveDefault.Click
        RestoreDefaultIcon(livCustomDrive.SelectedItems.Item(0))
        proCustomBtnEnable()
    End Sub

    ''' <summary>
    ''' Shows the default icon and flags the row with empty custom columns, which Apply turns into a
    ''' delCustomDrive call.
    ''' </summary>
    Private Sub RestoreDefaultIcon(ByVal mListViewItem As ListViewItem)

        Dim myIcon As Icon = MyClsIcon.ExtractIcons(mListViewItem.SubItems(5).Text, mListViewItem.SubItems(6).Text)
        ilCustomDrive.Images.Add(myIcon)
        myIcon.Dispose()
        System.Windows.Forms.Application.DoEvents()
        mListViewItem.ImageIndex = -1
        System.Windows.Forms.Application.DoEvents()
        mListViewItem.ImageIndex = ilCustomDrive.Images.Count - 1

        mListViewItem.SubItems(3).Text = ""
        mListViewItem.SubItems(4).Text = ""
        mListViewItem.SubItems(8).Text = "true"
    End Sub

    ''' <summary>
    ''' Walks every row; only flagged rows are written, and each flag is reset after its write.
    ''' </summary>
    Private Sub applyCustomDrive()
        cursor = Cursors.WaitCursor
        Dim item As ListViewItem

        For Each item In livCustomDrive.Items
            If item.SubItems(8).Text = "true" Then
                If item.SubItems(3).Text <> "" Then
                    saveCustomDrive(item.SubItems(0).Text, item.SubItems(3).Text, item.SubItems(4).Text)
                    item.SubItems(8).Text = "false"
                Else
                    delCustomDrive(item.SubItems(0).Text)
                    item.SubItems(8).Text = "false"
                End If
            End If
        Next

        ' Called once after all rows are written, not per row.
        rebuidIcon()


        cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Each row is flagged with an empty custom pair, so nothing is stored or deleted until Apply.
    ''' </summary>
    Private Sub biDriveAllDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles biDriveAllDefault.Click
        Dim item As ListViewItem
        For Each item In livCustomDrive.Items
            RestoreDefaultIcon(item)
        Next
    End Sub

    ''' <summary>
    ''' Same rules as proCustomBtnEnable.
    ''' </summary>
    Private Sub livCustomDrive_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livCustomDrive.SelectedIndexChanged
        If livCustomDrive.SelectedItems.Count = 0 Then
            biDriveChange.Enabled = False
            biDriveDefault.Enabled = False
        Else
            biDriveChange.Enabled = True
            If livCustomDrive.SelectedItems.Item(0).SubItems(3).Text <> "" Then
                biDriveDefault.Enabled = True
            Else
                biDriveDefault.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        applyCustomDrive()
        ' Lets the list repaint after the apply pass before the modal message opens.
        System.Windows.Forms.Application.DoEvents()
        MessageBox.Show("驱动器图标更改完成并已生效!", "完成", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

End Class
