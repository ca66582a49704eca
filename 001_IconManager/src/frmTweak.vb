''' <summary>
''' Desktop tweak form: on load it shows which system icons are visible and which one sorts first;
''' on OK it writes both back through Module2 and calls rebuidIcon so Explorer picks up the change.
''' </summary>
Public Class frmTweak

    Private Sub frmTweak_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GetDesktopSystemIcons(Me.livDesktopSystemIcon, Me.ImageList1)
        If GetSetFirstIcon = "我的文档" Then
            radMyDoc.Checked = True
        Else
            Me.radMyComputer.Checked = True
        End If
    End Sub

    Private Sub btnTweakOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTweakOK.Click
        btnTweakOK.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Lets the disabled button and wait cursor repaint before the registry writes and
        ' broadcasts hold the UI thread.
        Application.DoEvents()
        Call SaveDesktopSystemIcons(Me.livDesktopSystemIcon)
        If radMyDoc.Checked = True Then
            GetSetFirstIcon = "我的文档"
        Else
            GetSetFirstIcon = "我的电脑"
        End If
        Call rebuidIcon()
        Me.Cursor = Cursors.Default
        btnTweakOK.Enabled = True
        MessageBox.Show("设置完成并已生效！", "完成", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
