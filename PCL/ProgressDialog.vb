''' <summary>进度对话框：标题、说明、进度条和取消按钮。</summary>
Public Class ProgressDialog
    Public Enum StandardProgressAnimations
        Earth
    End Enum

    Public Property ProgressAnimation As StandardProgressAnimations

    Private frm As Form
    Private lblText As Label
    Private pbProgress As ProgressBar
    ''' <summary>
    ''' Set by the Cancel button and never reset, so after one click every later UpdateProgress
    ''' returns True.
    ''' </summary>
    Private blnCancelled As Boolean

    ''' <summary>在 hwndParent 窗口上方显示进度窗口。</summary>
    Public Sub Show(ByVal hwndParent As Integer, ByVal title As String, ByVal text As String)
        ' Show must run before UpdateProgress, which uses the label and progress bar created here.
        frm = New Form : lblText = New Label : pbProgress = New ProgressBar
        Dim btnCancel As New Button
        frm.Text = title : frm.FormBorderStyle = FormBorderStyle.FixedDialog
        frm.MinimizeBox = False : frm.MaximizeBox = False : frm.ShowInTaskbar = False
        ' Without a control box the title bar cannot close the window; Dispose closes it.
        frm.ControlBox = False : frm.ClientSize = New Size(360, 100)
        lblText.SetBounds(10, 10, 340, 36) : lblText.Text = text : lblText.AutoEllipsis = True
        pbProgress.SetBounds(10, 48, 340, 16)
        btnCancel.SetBounds(275, 70, 75, 25) : btnCancel.Text = "取消"
        AddHandler btnCancel.Click, Sub() blnCancelled = True
        frm.Controls.AddRange(New Control() {lblText, pbProgress, btnCancel})
        ' If no WinForms control owns hwndParent, the window is centred on the screen instead.
        Dim owner As Control = Control.FromHandle(New IntPtr(hwndParent))
        If owner IsNot Nothing Then
            frm.StartPosition = FormStartPosition.Manual
            Dim r As Rectangle = owner.RectangleToScreen(owner.ClientRectangle)
            frm.Location = New Point(r.Left + (r.Width - frm.Width) \ 2, r.Top + (r.Height - frm.Height) \ 2)
            frm.Show(owner)
        Else
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.Show()
        End If
        ' One pass of the message loop paints the modeless window before the caller resumes its
        ' work.
        Application.DoEvents()
    End Sub

    ''' <summary>更新进度；用户按了取消时返回 True。</summary>
    Public Function UpdateProgress(ByVal current As Integer, ByVal total As Integer, ByVal text As String) As Boolean
        ' A Maximum of at least 1 avoids an empty range when total is 0. current is clamped, so 12
        ' of 10 shows a full bar.
        pbProgress.Maximum = Math.Max(total, 1)
        pbProgress.Value = Math.Max(0, Math.Min(current, pbProgress.Maximum))
        lblText.Text = text
        ' Repaints and lets a pending Cancel click run between the caller's steps.
        Application.DoEvents()
        Return blnCancelled
    End Function

    Public Sub Dispose()
        ' After the first call frm is Nothing, so repeated calls do nothing.
        If frm IsNot Nothing Then frm.Dispose()
        frm = Nothing
    End Sub
End Class
