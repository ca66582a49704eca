' Analyzes the program selected in the main window and lets the user delete the files, folders,
' shortcuts and registry keys found for it. Load builds an Analyze object from the selected row.
' The Analyze button runs the file search and then the registry search on a background thread, and
' the result is shown back on the form's thread. Remove deletes the checked rows in two passes.
' objFrmMain must be assigned before the form loads, and the scan thread is aborted when stopping
' or closing.
Imports System.IO
Imports System.Threading
Imports Microsoft.Win32
Public Class frmAnalyze
    ''' <summary>
    ''' Load reads SelectedItems(0) of this form's list, so an item must be selected there before
    ''' this form is shown, or Load throws.
    ''' </summary>
    Public Shared objFrmMain As frmMain
    Dim objAnalyze As Analyze
    Dim ScanThread As Thread
    Private Sub frmAnalyze_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objListViewItem As ListViewItem = objFrmMain.livUninstaller.SelectedItems(0)
        ' The form is stored in Analyze's shared field before the Analyze object is constructed.
        Analyze.objFrmAnalyze = Me
        lblApp.Text = objListViewItem.Text
        lblPic.ImageList = objFrmMain.ILListView32
        lblPic.ImageIndex = objListViewItem.ImageIndex
        ' The constructor receives the row text followed by sub-item columns 6, 4 and 5, in that
        ' order.
        objAnalyze = New Analyze(objListViewItem.Text, objListViewItem.SubItems(6).Text, objListViewItem.SubItems(4).Text, objListViewItem.SubItems(5).Text)
    End Sub

    Private Sub frmAnalyze_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not ScanThread Is Nothing Then
            ' Waits, pumping messages, until the aborted scan thread has ended, so the form is not
            ' torn down while it runs.
            If ScanThread.ThreadState <> Threading.ThreadState.Stopped Then
                ScanThread.Abort()
                Do While ScanThread.IsAlive
                    Application.DoEvents()
                Loop
            End If
        End If
    End Sub
    Private Sub frmAnalyze_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Widths are set only when the form is maximized. A width of -2 makes the list view size
        ' each column to fit its content and header.
        Dim i As Byte
        If Me.WindowState = FormWindowState.Maximized Then
            For i = 0 To Me.livSummary.Columns.Count - 1
                Me.livSummary.Columns(i).Width = -2
            Next
        End If
    End Sub
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim lngCurrentIndex As Integer      '当前处理的项目
        Dim objProgressDialog As New PCL.ProgressDialog
        Dim objListViewItem As ListViewItem
        Dim objCheckedListViewItemCollection As ListView.CheckedListViewItemCollection = livSummary.CheckedItems
        ' The backup question is asked at most once per click. The loop exits at the first checked
        ' registry row whether the user answers yes or no.
        If blnRegBackuped = False Then
            For Each objListViewItem In objCheckedListViewItemCollection
                If objListViewItem.SubItems(2).Text = "注册表信息" Then
                    If MessageBox.Show("您想要备份注册表以便可以恢复一些错误的更改吗？", "确认", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Me.Cursor = Cursors.WaitCursor
                        BackupReg(SaveFileDialog1, objFrmMain.DotNetBarManager1.Bars, False)
                        Me.Cursor = Cursors.Default
                    End If
                    Exit For
                End If
            Next
        End If
        Application.DoEvents()
        '显示删除进度条
        objProgressDialog.ProgressAnimation = PCL.ProgressDialog.StandardProgressAnimations.Earth
        ' The dialog is parented to this window's handle. The one-second pause lets it appear
        ' before the deletions start.
        objProgressDialog.Show(Me.Handle.ToInt32, "正在删除", "删除到回收站...")
        Thread.Sleep(1000)
        Dim i As Byte
        ' Two passes are made over the checked rows. Rows deleted in pass 0 leave the checked
        ' collection, so pass 1 retries only the rows still checked. Errors are shown only in pass
        ' 1, so a first failure stays silent. The progress total is recomputed each time as twice
        ' the current checked count, so it shrinks as rows go; with 3 rows and 2 removed in pass
        ' 0, it drops from 6 to 2.
        For i = 0 To 1
            For Each objListViewItem In objCheckedListViewItemCollection
                '删除
                If objProgressDialog.UpdateProgress(lngCurrentIndex, objCheckedListViewItemCollection.Count * 2, "Removeing " & objListViewItem.Text) Then
                    objProgressDialog.Dispose()
                    Exit Sub
                End If
                Select Case objListViewItem.SubItems(2).Text
                    Case "注册表信息"
                        ' Registry rows leave the list only when RemoveRegSubKey reports success.
                        If objAnalyze.RemoveRegSubKey(objListViewItem.Text) Then objListViewItem.Remove()
                    Case "文件信息", "开始菜单", "快捷方式"
                        Try
                            If PCL.FileOperate.ShellDelToRecycled(objListViewItem.Text, True) Then
                                objListViewItem.Remove()
                            End If
                        Catch ex As Exception
                            If i = 1 Then
                                MessageBox.Show(ex.Message, "信息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End Try
                    Case "文件夹信息"
                        Try
                            If PCL.FileOperate.ShellDelToRecycled(objListViewItem.Text, True) Then
                                objListViewItem.Remove()
                            End If
                        Catch ex As Exception
                            ' Even after the delete throws, a folder row is dropped if the
                            ' directory no longer exists.
                            If Directory.Exists(objListViewItem.Text) = False Then
                                objListViewItem.Remove()
                            End If
                            If i = 1 Then
                                MessageBox.Show(ex.Message, "信息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End Try
                End Select
                lngCurrentIndex += 1
                Application.DoEvents()
            Next
        Next
        objProgressDialog.Dispose()
        Application.DoEvents()
        ' Raising TopMost here brings the form forward after the progress dialog closes;
        ' Timer1_Tick clears it again on the first tick.
        Me.TopMost = True
        Application.DoEvents()
        Timer1.Enabled = True
        ' The rows still checked are the ones that could not be deleted.
        If livSummary.CheckedItems.Count = 0 Then
            DotNetBarManager1.Bars("statusBar1").Items("LIStatus").Text = "所选项目已全部删除"
            btnRemove.Enabled = False
        Else
            DotNetBarManager1.Bars("statusBar1").Items("LIStatus").Text = livSummary.CheckedItems.Count & "个项目未被删除！"
        End If
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.TopMost = False
    End Sub
    Private Sub btnAnalyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalyze.Click
        ' The button stays disabled while it switches state, so a quick second click cannot
        ' re-enter this handler.
        btnAnalyze.Enabled = False
        ' The button caption doubles as the scan state: the analyze caption means idle, and any
        ' other caption means a scan is running.
        If btnAnalyze.Text = "分析" Then
            btnAnalyze.Text = "停止"
            livSummary.Items.Clear()
            btnRemove.Enabled = False
            ScanThread = New Thread(AddressOf Search)
            ' As a background thread, the scan does not keep the process alive after the forms
            ' close.
            ScanThread.IsBackground = True
            ScanThread.Start()
        Else
            btnAnalyze.Text = "分析"
            DotNetBarManager1.Bars("statusBar1").Items("LIStatus").Text = "正在停止线程，请等待..."
            ' Rows found before the abort stay in the list and can still be removed.
            ScanThread.Abort()
            Application.DoEvents()
            If livSummary.CheckedItems.Count > 0 Then
                btnRemove.Enabled = True
                chkSelectAll.Enabled = True
            Else
                btnRemove.Enabled = False
                chkSelectAll.Enabled = False
            End If
            DotNetBarManager1.Bars("statusBar1").Items("LIStatus").Text = "项目数：" & livSummary.Items.Count
        End If
        btnAnalyze.Enabled = True
    End Sub
    ''' <summary>
    ''' Runs on the scan thread. The file and folder search finishes before the registry search
    ''' starts.
    ''' </summary>
    Private Sub Search()
        objAnalyze.SearchFilesAndDirectorys()
        objAnalyze.SearchRegistry()
        ' The result is shown on the form's own thread: under Mono a control changed from another
        ' thread can break its painting (Windows passes such calls to the control's thread itself).
        Me.BeginInvoke(New MethodInvoker(AddressOf ShowSearchResult))
    End Sub

    ''' <summary>
    ''' Runs on the form's thread through BeginInvoke.
    ''' </summary>
    Private Sub ShowSearchResult()
        Application.DoEvents()
        btnAnalyze.Text = "分析"
        ' Only checked rows count here, so a scan that leaves every row unchecked is reported as
        ' finding nothing, and the form closes.
        If livSummary.CheckedItems.Count > 0 Then
            btnRemove.Enabled = True
            chkSelectAll.Enabled = True
            DotNetBarManager1.Bars("statusBar1").Items("LIStatus").Text = "项目数：" & livSummary.Items.Count
        Else
            MessageBox.Show("分析完成，没发现关联的文件及注册表信息！", "信息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        btnClose.Enabled = False
        Me.Close()
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        ' The third column holds the category; each category opens in a different viewer.
        Select Case livSummary.SelectedItems(0).SubItems(2).Text
            Case "注册表信息"
                Try
                    PCL.RegistryJump.RegEditJump(livSummary.SelectedItems(0).Text, "")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            Case "文件信息", "开始菜单", "快捷方式"
                Try
                    ' The /select switch makes Explorer open the containing folder with the file
                    ' highlighted.
                    Process.Start("explorer", "/e, /select, """ & livSummary.SelectedItems(0).Text & """")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            Case "文件夹信息"
                '调用系统的文件管理器打开所选目录
                Try
                    Process.Start("explorer.exe", """" & livSummary.SelectedItems(0).Text & """")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
        End Select
        Application.DoEvents()
    End Sub

    Private Sub livSummary_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles livSummary.SelectedIndexChanged
        If livSummary.SelectedItems.Count > 0 Then
            btnOpen.Enabled = True
        Else
            btnOpen.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A double-click always attempts a registry jump, whatever the row's category. Any error is
    ''' ignored.
    ''' </summary>
    Private Sub livSummary_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles livSummary.DoubleClick
        Try
            PCL.RegistryJump.RegEditJump(livSummary.SelectedItems(0).Text, "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub chkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
        Dim objListViewItem As ListViewItem
        ' Every row, not only the selected ones, takes the check box's state.
        For Each objListViewItem In Me.livSummary.Items
            objListViewItem.Checked = Me.chkSelectAll.Checked
        Next
    End Sub
End Class
