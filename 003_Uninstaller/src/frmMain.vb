' Main window of an uninstaller that lists installed programs and lets the user run a program's
' uninstall command, remove its entry, or analyse leftovers. The constructor runs startup checks,
' and each failed check ends the process before the form appears. Load creates the shared
' Uninstaller and starts a one-shot timer, so the first GetItems call runs after the window is
' shown. GetItems fills the list through objUninstaller, then starts a background thread that
' writes sizes back through Invoke. The selection handlers keep blnLVISel and the action buttons
' in step, and closing saves the list before CloseReg.
Option Explicit On

Imports System.IO
Imports System.Threading
Imports PCL.clsListViewItemSorter
Imports PCL.ListViewMoveToNext

Public Class frmMain
    ''' <summary>
    ''' Shared by every handler below; it is created in frmMain_Load, so nothing that uses it may
    ''' run before that point.
    ''' </summary>
    Private objUninstaller As Uninstaller
    ''' <summary>
    ''' True while a row is selected; ProSelectCount1 sets it, ProSelectCount0 clears it, and both
    ''' copy it to the Uninstall, Logoff and Details buttons.
    ''' </summary>
    Private blnLVISel As Boolean
    ''' <summary>
    ''' Assigned anew by each GetItems call; IsBackground keeps a running size pass from holding the
    ''' process open at exit.
    ''' </summary>
    Private getAppSizeThread As Thread
    ''' <summary>
    ''' The Windows folder (%WINDIR%: Mono's variable names are case-sensitive), e.g. C:\Windows;
    ''' used to reach inf\sysoc.inf.
    ''' </summary>
    Private winPath As String = Environment.ExpandEnvironmentVariables("%WINDIR%")
    ''' <summary>
    ''' True from Load until the first hotfix CheckedChanged or the first timer tick; while set, the
    ''' hotfix handler does not reload the list.
    ''' </summary>
    Private initLoad As Boolean

#Region " 窗体代码 "

    Public Sub New()
        MyBase.New()

        'Windows 窗体设计器支持所必需的
        InitializeComponent()

        ' Runs before the form is shown, so a failed check exits without any window appearing.
        InitRegisterPWD()

    End Sub

#End Region

#Region " 程序加载授权码认证 "

    ''' <summary>
    ''' Each failure path calls End, which stops the process at once; no FormClosed handler runs,
    ''' and objUninstaller does not exist yet.
    ''' </summary>
    Private Sub InitRegisterPWD()
        If PCL.DetectWindowsVersion.WindowsVersionOK = False Then
            End
        End If

        ' Title is product name plus Major.Minor, e.g. version 2.3 gives "Name 2.3"; an
        ' unregistered suffix may be appended below.
        Me.Text = My.Application.Info.ProductName & " " & My.Application.Info.Version.Major & "." & _
            My.Application.Info.Version.Minor

        '判断实例
        If PCL.InstanceRunning.prevInstance() = True Then
            MessageBox.Show(Me.Text & " 正在运行！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End
        End If
        Try
            ' The result is a status string: "已注册" (registered) leaves the title alone, "已过期"
            ' (expired) ends the program, and any other value is shown as days left, e.g. "15"
            ' appends " （未注册 - 剩余 15 天）".
            Dim blnMsg As String = PCL.MyClsDetermineRegister.DetermineRegistered("")

            Select Case blnMsg
                Case "已注册"

                Case "已过期"
                    End
                Case Else
                    Me.Text += " （未注册 - 剩余 " & blnMsg & " 天）"
            End Select

            ' The password check runs whatever the registration result was, provided it did not
            ' end the program.
            If PCL.DeterminePassword.DeterminePWD = False Then
                End
            End If
        Catch ex As Exception
            ' Any exception from the checks above is shown and then ends the program, so startup
            ' never continues past a failed check.
            MessageBox.Show(ex.Message)
            End
        End Try
    End Sub

#End Region

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both checkboxes are wrapped in ControlContainerItem so they can sit inside the explorer
        ' bar group as sub-items.
        Dim objChk As DevComponents.DotNetBar.ControlContainerItem
        objChk = New DevComponents.DotNetBar.ControlContainerItem("chk")
        objChk.Control = chkMarkedRed
        ExplorerBarGroupItem2.SubItems.Add(objChk)
        objChk = New DevComponents.DotNetBar.ControlContainerItem("chk")
        objChk.Control = chkDontShowHotFix
        ExplorerBarGroupItem2.SubItems.Add(objChk)
        ' Must be set before the Checked assignments below, or the hotfix handler would load the
        ' list during Load.
        initLoad = True

        frmDetails.objFrmMain = Me
        frmAnalyze.objFrmMain = Me
        ' Created before the checkbox states are set, because their CheckedChanged handlers call
        ' into it.
        objUninstaller = New Uninstaller

        ' A CheckedChanged event fires only if the value actually changes; if the hotfix value
        ' stays False, initLoad stays True until Timer1_Tick clears it.
        chkMarkedRed.Checked = objUninstaller.MarkedRED
        chkDontShowHotFix.Checked = objUninstaller.NoShowHotFix
        Application.DoEvents()

        ' Deferring GetItems to the timer lets Load return and the window paint before the slow
        ' read.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disposing the timer makes this tick run only once; later reloads come from Refresh, a
        ' registry restore or the hotfix checkbox.
        Timer1.Dispose()
        GetItems()
        initLoad = False
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' The list is saved before CloseReg; any exception here ends the process immediately.
            objUninstaller.WriteDatFile(livUninstaller)
            Application.DoEvents()
            objUninstaller.CloseReg()
        Catch ex As Exception
            End
        End Try
    End Sub

    Private Sub DotNetBarManager1_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DotNetBarManager1.ItemClick
        Dim objBI As DevComponents.DotNetBar.BaseItem = CType(sender, DevComponents.DotNetBar.BaseItem)
        ' Unnamed and system items are ignored; every other item is dispatched on its Name below.
        If objBI Is Nothing Or objBI.Name = "" Or objBI.SystemItem = True Then Exit Sub
        Select Case sender.Name.ToString
            Case "BIUninstall"
                Uninstall()
            Case "BILogoff"
                Logoff()
            Case "BIDetails"
                Dim frmD As New frmDetails
                frmD.ShowDialog()
            Case "BIView"
                ' BIView cycles the view LargeIcon → List → Details → LargeIcon, based on which
                ' sub-item is checked; if none is checked, nothing changes.
                If CType(DotNetBarManager1.GetItem("SubBILargeIcon"), DevComponents.DotNetBar.ButtonItem).Checked = True Then
                    CType(DotNetBarManager1.GetItem("SubBIList"), DevComponents.DotNetBar.ButtonItem).Checked = True
                    CType(DotNetBarManager1.GetItem("SubBILargeIcon"), DevComponents.DotNetBar.ButtonItem).Checked = False
                    CType(DotNetBarManager1.GetItem("SubBIDetails"), DevComponents.DotNetBar.ButtonItem).Checked = False
                    ' The name column is widened to 350 pixels whenever List view is chosen.
                    CHName.Width = 350
                    livUninstaller.View = View.List
                ElseIf CType(DotNetBarManager1.GetItem("SubBIList"), DevComponents.DotNetBar.ButtonItem).Checked = True Then
                    CType(DotNetBarManager1.GetItem("SubBIDetails"), DevComponents.DotNetBar.ButtonItem).Checked = True
                    CType(DotNetBarManager1.GetItem("SubBILargeIcon"), DevComponents.DotNetBar.ButtonItem).Checked = False
                    CType(DotNetBarManager1.GetItem("SubBIList"), DevComponents.DotNetBar.ButtonItem).Checked = False
                    livUninstaller.View = View.Details
                ElseIf CType(DotNetBarManager1.GetItem("SubBIDetails"), DevComponents.DotNetBar.ButtonItem).Checked = True Then
                    CType(DotNetBarManager1.GetItem("SubBILargeIcon"), DevComponents.DotNetBar.ButtonItem).Checked = True
                    CType(DotNetBarManager1.GetItem("SubBIList"), DevComponents.DotNetBar.ButtonItem).Checked = False
                    CType(DotNetBarManager1.GetItem("SubBIDetails"), DevComponents.DotNetBar.ButtonItem).Checked = False
                    livUninstaller.View = View.LargeIcon
                End If
            Case "SubBILargeIcon"
                CType(sender, DevComponents.DotNetBar.ButtonItem).Checked = True
                CType(DotNetBarManager1.GetItem("SubBIList"), DevComponents.DotNetBar.ButtonItem).Checked = False
                CType(DotNetBarManager1.GetItem("SubBIDetails"), DevComponents.DotNetBar.ButtonItem).Checked = False
                livUninstaller.View = View.LargeIcon
            Case "SubBIList"
                CType(sender, DevComponents.DotNetBar.ButtonItem).Checked = True
                CType(DotNetBarManager1.GetItem("SubBILargeIcon"), DevComponents.DotNetBar.ButtonItem).Checked = False
                CType(DotNetBarManager1.GetItem("SubBIDetails"), DevComponents.DotNetBar.ButtonItem).Checked = False
                CHName.Width = 350
                livUninstaller.View = View.List
            Case "SubBIDetails"
                CType(sender, DevComponents.DotNetBar.ButtonItem).Checked = True
                CType(DotNetBarManager1.GetItem("SubBILargeIcon"), DevComponents.DotNetBar.ButtonItem).Checked = False
                CType(DotNetBarManager1.GetItem("SubBIList"), DevComponents.DotNetBar.ButtonItem).Checked = False
                livUninstaller.View = View.Details
            Case "BIRefresh"
                GetItems()
            Case "BIBackupRegistry"
                Cursor = Cursors.WaitCursor
                BackupReg(SaveFileDialog1, DotNetBarManager1.Bars, True)
                Cursor = Cursors.Default
            Case "BIRestoreRegistry"
                Cursor = Cursors.WaitCursor
                DotNetBarManager1.Bars("statusBar1").Items("LIStatus").Text = "正在还原注册表，请稍等..."
                Application.DoEvents()
                ' The list is reloaded only when RestoreReg returns True.
                If RestoreReg(OpenFileDialog1, DotNetBarManager1.Bars) = True Then
                    Application.DoEvents()
                    GetItems()
                End If
                Cursor = Cursors.Default
            Case "BIExit"
                ' Called directly with Nothing arguments, which the handler does not use, so the
                ' list is saved before exit.
                frmMain_FormClosed(Nothing, Nothing)
                Application.Exit()
        End Select
    End Sub
    '获取已安装程序大小
    Private Sub GetAppSize(ByVal items() As ListViewItem)
        ' Column layout: 0 name, 1 size, 2 install date, 3 uninstall command, 4 subkey, 5 install
        ' directory, 6 file name. Runs on getAppSizeThread over the rows listed when it started;
        ' each size is written into its row on the form's own thread.
        For Each LI As ListViewItem In items
            Try
                ' Column 4 holds the subkey and column 5 the install directory; a failure on one
                ' row is swallowed so the remaining rows still get sizes.
                Dim size As String = objUninstaller.GetAppSize(LI.SubItems(4).Text, LI.SubItems(5).Text)
                ' Invoke blocks this worker until the UI thread has written the cell; if the form
                ' is already gone, Invoke throws, and the Catch lets the loop go on.
                Invoke(New MethodInvoker(Sub()
                                             LI.SubItems(1).Text = size
                                             Application.DoEvents()
                                         End Sub))
            Catch ex As Exception

            End Try
        Next
    End Sub


    ''' <summary>
    ''' Rebuilds the list from scratch while frmInit is shown, then resets the buttons and starts
    ''' the size thread on the new rows.
    ''' </summary>
    Private Sub GetItems()
        Cursor = Cursors.WaitCursor
        livUninstaller.BeginUpdate()
        Dim frmIni As New frmInit
        frmIni.Show()
        Application.DoEvents()
        livUninstaller.Items.Clear()
        ' Image 0 is kept in both image lists, and the last image is removed from each in step;
        ' e.g. with 5 images, indexes 4, 3, 2 and 1 go.
        Do Until ILListView.Images.Count = 1
            ILListView.Images.RemoveAt(ILListView.Images.Count - 1)
            ILListView32.Images.RemoveAt(ILListView32.Images.Count - 1)
        Loop
        DotNetBarManager1.Bars("statusBar1").Items("LIStatus").Text = "正在获取安装的应用程序，请稍等..."
        Application.DoEvents()
        ' Fills the list view and both image lists together, so each row's image index matches in
        ' both sizes.
        objUninstaller.GetUnistallItems(livUninstaller, ILListView, ILListView32)
        Application.DoEvents()
        PanelEx1.Text = "安装的程序共有 " & livUninstaller.Items.Count & "个"
        DotNetBarManager1.Bars("statusBar1").Items("LIStatus").Text = "安装的应用程序已获取完毕！"
        frmIni.Close()
        ' EndUpdate comes after population, so the list redraws once instead of once per added
        ' row.
        livUninstaller.EndUpdate()
        Application.DoEvents()

        Try
            getAppSizeThread = New Thread(AddressOf GetAppSize)
            getAppSizeThread.IsBackground = True
            ' A snapshot array is passed so the thread never walks the live Items collection; rows
            ' added later are not sized by this pass.
            getAppSizeThread.Start(livUninstaller.Items.Cast(Of ListViewItem)().ToArray())
        Catch ex As Exception

        End Try

        ' Clear removed any selection, so ProSelectCount0 turns the action buttons off;
        ' ProSelectCount1 changes nothing while no row is selected.
        ProSelectCount0()
        ProSelectCount1()
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Needs a selected row, since SelectedItems(0) throws otherwise; the buttons that call it are
    ''' enabled only while blnLVISel is True.
    ''' </summary>
    Private Sub Uninstall()
        Dim objLVI As ListViewItem = livUninstaller.SelectedItems.Item(0)
        Try
            ' The True Wait argument blocks until the uninstall command's process exits, so the
            ' analysis below runs after it.
            Shell(objLVI.SubItems(3).Text, vbMaximizedFocus, True)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine & "此程序不能被自身卸载！, " & Environment.NewLine & _
                            "请点击""分析""查找无用的关联文件。", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Application.DoEvents()
        '分析
        Dim frmAn As New frmAnalyze
        frmAn.ShowDialog()
        Application.DoEvents()

        ' The row is removed only when the subkey is gone, so a cancelled or failed uninstall
        ' keeps its entry.
        If objUninstaller.IsExistSubKey(objLVI.SubItems(4).Text) = False Then
            '更新Listview
            DeleteMoveToNext(livUninstaller)
        End If
        PanelEx1.Text = (livUninstaller.Items.Count) & "个程序"

    End Sub

    Private Sub Logoff()
        If MessageBox.Show("如果 ［" & livUninstaller.SelectedItems.Item(0).Text & "］ 不能卸载，您就应该注销此" & _
                           "程序，" & "确实要在列表中注销它吗？", "提问", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                           DialogResult.Yes Then
            ' The row is dropped only when RemoveRegSubKey reports success.
            If objUninstaller.RemoveRegSubKey(livUninstaller.SelectedItems.Item(0).SubItems(4).Text) = True Then
                DeleteMoveToNext(livUninstaller)
            End If
        End If
    End Sub

    ''' <summary>
    ''' MouseUp catches clicks that leave nothing selected, so the buttons and the info panel reset.
    ''' </summary>
    Private Sub livUninstaller_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles livUninstaller.MouseUp
        ProSelectCount0()
    End Sub

    Private Sub livUninstaller_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles livUninstaller.SelectedIndexChanged
        ProSelectCount1()
    End Sub

    ''' <summary>
    ''' Only sets state when a row is selected; with no selection, blnLVISel keeps its previous
    ''' value and the buttons follow it.
    ''' </summary>
    Private Sub ProSelectCount1()
        If livUninstaller.SelectedItems.Count > 0 Then
            GetProgramInfo()
            blnLVISel = True
            ' The status line shows the name and the uninstall command from column 3.
            DotNetBarManager1.Bars("statusBar1").Items.Item("LIStatus").Text = "程序名称：" & _
                livUninstaller.SelectedItems.Item(0).Text & "；  " & "命令行： " & _
                livUninstaller.SelectedItems.Item(0).SubItems(3).Text
            livUninstaller.Focus()
        End If
        CType(DotNetBarManager1.GetItem("BIUninstall"), DevComponents.DotNetBar.ButtonItem).Enabled = blnLVISel
        CType(DotNetBarManager1.GetItem("BILogoff"), DevComponents.DotNetBar.ButtonItem).Enabled = blnLVISel
        CType(DotNetBarManager1.GetItem("BIDetails"), DevComponents.DotNetBar.ButtonItem).Enabled = blnLVISel
        EBBIUninstall.Enabled = blnLVISel
        EBBILogoff.Enabled = blnLVISel
    End Sub

    ''' <summary>
    ''' Only clears state; with a selection present, it just re-applies the current blnLVISel to the
    ''' buttons.
    ''' </summary>
    Private Sub ProSelectCount0()
        If livUninstaller.SelectedItems.Count = 0 Then
            ExplorerBar1.Groups("EBGIInformation").Expanded = False
            blnLVISel = False
            DotNetBarManager1.Bars("statusBar1").Items.Item("LIStatus").Text = "欢迎使用智能卸载，请选择一个安装程序..."
        End If
        CType(DotNetBarManager1.GetItem("BIUninstall"), DevComponents.DotNetBar.ButtonItem).Enabled = blnLVISel
        CType(DotNetBarManager1.GetItem("BILogoff"), DevComponents.DotNetBar.ButtonItem).Enabled = blnLVISel
        CType(DotNetBarManager1.GetItem("BIDetails"), DevComponents.DotNetBar.ButtonItem).Enabled = blnLVISel
        EBBIUninstall.Enabled = blnLVISel
        EBBILogoff.Enabled = blnLVISel
    End Sub

    Private Sub livUninstaller_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles livUninstaller.ColumnClick
        sortListView(livUninstaller, e)
    End Sub

    Private Sub EBBIUninstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EBBIUninstall.Click
        Uninstall()
    End Sub

    Private Sub EBBILogoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EBBILogoff.Click
        Logoff()
    End Sub

    ''' <summary>
    ''' Column 1 may still be blank if the size thread has not reached this row yet.
    ''' </summary>
    Private Sub GetProgramInfo()
        ExplorerBar1.Groups("EBGIInformation").Expanded = True
        ExplorerBar1.Groups("EBGIInformation").Refresh()
        EBProgramName.Text = livUninstaller.SelectedItems(0).Text
        EBProgramSize.Text = "大小（MB）：" & livUninstaller.SelectedItems(0).SubItems(1).Text
        EBProgramInstallDate.Text = "安装日期：" & livUninstaller.SelectedItems(0).SubItems(2).Text

    End Sub

    Private Sub EBDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EBDetails.Click
        Dim frmD As New frmDetails
        frmD.ShowDialog()
    End Sub

    Private Sub chkMarkRed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMarkedRed.CheckedChanged
        objUninstaller.MarkedRED = chkMarkedRed.Checked
        ' IsNewApp is re-applied to the current list so the new MarkedRED setting shows without a
        ' reload.
        objUninstaller.IsNewApp(livUninstaller)
    End Sub

    Private Sub chkDontShowHotFix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDontShowHotFix.CheckedChanged
        objUninstaller.NoShowHotFix = chkDontShowHotFix.Checked
        ' Skips the reload triggered by frmMain_Load setting Checked; later changes reload the list
        ' because the hotfix filter applies while the items are read.
        If initLoad = False Then
            ' Reloads because the hotfix filter takes effect only while items are being read.
            GetItems()
        End If
        initLoad = False
    End Sub

    Private Sub EBBIFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EBBIFind.Click
        ' Static, so each click continues after the last match; it starts at -1 so the first
        ' search begins at row 0.
        Static i As Int16 = -1
        Dim j As Int16
        ' Count passes test every item once after wrapping, none with an empty list. Example: 5
        ' items, last match at 3, checks 4, 0, 1, 2, 3.
        For j = 0 To livUninstaller.Items.Count - 1
            i += 1
            If i >= livUninstaller.Items.Count Then
                i = 0
            End If
            ' InStr returns a position, and any nonzero value counts as True; lower-casing both
            ' sides makes the match case-insensitive, and empty search text matches at position 1.
            If InStr(livUninstaller.Items.Item(i).Text.ToLower, EBTBIFind.TextBox.Text.ToLower) Then
                livUninstaller.Focus()
                livUninstaller.Items.Item(i).Selected = True
                livUninstaller.Items.Item(i).EnsureVisible()
                Application.DoEvents()
                Exit Sub
            End If
        Next j
        ' When nothing matches, the selection is cleared and the buttons reset before the message.
        If livUninstaller.SelectedItems.Count > 0 Then
            livUninstaller.SelectedItems.Item(0).Selected = False
            ProSelectCount0()
        End If
        MessageBox.Show("未找到""" & EBTBIFind.TextBox.Text & """应用程序！", "信息", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub EBBIRestoreComponent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EBBIRestoreComponent.Click
        Try
            ' Overwrites sysoc.inf with the backup; if no backup was ever made, the copy throws
            ' and the message is shown.
            File.Copy(Application.StartupPath & "\Backup\sysoc.inf", winPath & "\inf\sysoc.inf", True)
            MessageBox.Show("已成功恢复！", "完成", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub EBBIForceShowing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EBBIForceShowing.Click
        Try
            Directory.CreateDirectory(Application.StartupPath & "\Backup")
            Application.DoEvents()
            ' The original file is copied to Backup before the first edit, and EBBIRestoreComponent
            ' copies it back; running this again keeps that backup.
            If Not File.Exists(Application.StartupPath & "\Backup\sysoc.inf") Then File.Copy(winPath & "\inf\sysoc.inf", Application.StartupPath & "\Backup\sysoc.inf", True)
            ' Key names are split on NullChar, so the section read is expected to return them
            ' null-separated.
            Dim strComponents As String = PCL.MyClsAccessINI.INIRead(winPath & "\inf\sysoc.inf", "Components")
            Dim strArr() As String = strComponents.Split(New Char() {ControlChars.NullChar})
            For Each str As String In strArr
                Dim strValue As String = PCL.MyClsAccessINI.INIRead(winPath & "\inf\sysoc.inf", "Components", str)
                '小写、大写及大小写混合：去掉任何大小写的 hide
                If InStr(strValue, "HIDE", CompareMethod.Text) Then
                    ' Replace removes every case-insensitive occurrence, e.g. "a,b,Hide,7" becomes
                    ' "a,b,,7".
                    PCL.MyClsAccessINI.INIWrite(winPath & "\inf\sysoc.inf", "Components", str, Replace(strValue, "HIDE", "", Compare:=CompareMethod.Text))
                End If
            Next
            If MessageBox.Show("已强制显示所有了的组件，是否立即查看及处理这些组件！", "询问", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                DialogResult.Yes Then
                ' Opens the Windows appwiz.cpl control panel applet through rundll32 so the
                ' components just unhidden can be reviewed.
                Process.Start("rundll32.exe", "shell32.dll,Control_RunDLL appwiz.cpl,,2")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
