' Main MDI window that gates startup and then hosts the icon tools as child forms. The constructor
' runs the startup checks, and any failed check ends the process before the form shows. Load opens
' the desktop-icon tweak child. Each link click reuses the child form kept in its field: it
' creates and shows the form only while the field is Nothing, otherwise it activates it. The click
' then sets the status text to match.
Imports System.Management
Imports Microsoft.Win32
Imports PCL

#Region "Partial Class frmMain 实现"
Partial Public Class frmMain

    ''' <summary>
    ''' Each field holds this window's instance of one child form. Nothing means that child has not
    ''' yet been created.
    ''' </summary>
    Private WithEvents objFrmSystem As frmSystem
    Private WithEvents objFrmCustomExplorer As frmCustomExplorer
    Private WithEvents objFrmAppearance As frmAppearance
    Private WithEvents objFrmRepair As frmRepair
    Private WithEvents objFrmTweak As frmTweak

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, so the title set in InitRegisterPWD replaces whatever
        ' the designer assigned.
        InitRegisterPWD()
    End Sub

#Region "注册验证"

    Private Sub InitRegisterPWD()
        If Not DetectWindowsVersion.WindowsVersionOK() Then End

        ' The title is built before the instance check because the "already running" message
        ' includes it.
        Me.Text = My.Application.Info.ProductName & " " & _
                       My.Application.Info.Version.Major & _
                       "." & My.Application.Info.Version.Minor
        If InstanceRunning.prevInstance() Then
            MessageBox.Show(Me.Text & " 正在运行！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End
        End If

        Try
            Dim RegState As String = MyClsDetermineRegister.DetermineRegistered("")

            ' Besides the registered and expired states, any other result is taken as a day count.
            ' For example, "15" makes the title end with "（未注册 - 剩余 15 天）".
            If RegState <> "已注册" Then
                If RegState <> "已过期" Then
                    Text = Text & " （未注册 - 剩余 " & RegState & " 天）"
                Else
                    End
                End If
            End If
            ' The password check runs only once the registration result has allowed startup to
            ' continue.
            If Not DeterminePassword.DeterminePWD() Then End
        Catch ex As Exception
            ' Any exception from the registration or password checks is shown and then treated as
            ' fatal.
            MessageBox.Show(ex.Message)
            End
        End Try

    End Sub

#End Region

#Region "窗体加载事件"
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The tweak child is created here, so the later lnkTweakIcon click finds the field set and
        ' only activates the form.
        objFrmTweak = New frmTweak
        objFrmTweak.MdiParent = Me
        objFrmTweak.Show()
        BIStatus.Text = "设置桌面系统图标"
    End Sub
    Private Sub lnkTweakIcon_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTweakIcon.LinkClicked
        If objFrmTweak Is Nothing Then
            objFrmTweak = New frmTweak
            objFrmTweak.MdiParent = Me
            objFrmTweak.Show()
        Else
            objFrmTweak.Activate()
        End If
        BIStatus.Text = "设置桌面系统图标"
    End Sub
    Private Sub llSysIcon_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llSysIcon.LinkClicked
        If objFrmSystem Is Nothing Then
            objFrmSystem = New frmSystem
            objFrmSystem.MdiParent = Me
            objFrmSystem.Show()
        Else
            objFrmSystem.Activate()
        End If
        BIStatus.Text = "更改系统图标"
    End Sub
    Private Sub llCusExplorer_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llCusExplorer.LinkClicked
        If objFrmCustomExplorer Is Nothing Then
            ' Shows the wait cursor while the child form is constructed and shown.
            Cursor = Cursors.WaitCursor
            objFrmCustomExplorer = New frmCustomExplorer
            objFrmCustomExplorer.MdiParent = Me
            objFrmCustomExplorer.Show()
            Cursor = Cursors.Default
        Else
            objFrmCustomExplorer.Activate()
        End If
        BIStatus.Text = "更改资源管理器中显示的图标"
    End Sub

    Private Sub llAppearance_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llAppearance.LinkClicked
        If objFrmAppearance Is Nothing Then
            Cursor = Cursors.WaitCursor
            objFrmAppearance = New frmAppearance
            objFrmAppearance.MdiParent = Me
            objFrmAppearance.Show()
            Cursor = Cursors.Default
        Else
            objFrmAppearance.Activate()
        End If
        BIStatus.Text = "更改图标大小及间距"
    End Sub

    Private Sub llRepair_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llRepair.LinkClicked
        If objFrmRepair Is Nothing Then
            Cursor = Cursors.WaitCursor
            objFrmRepair = New frmRepair
            objFrmRepair.MdiParent = Me
            objFrmRepair.Show()
            Cursor = Cursors.Default
        Else
            objFrmRepair.Activate()
        End If
        BIStatus.Text = "修理系统图标"
    End Sub

#End Region

End Class
#End Region
