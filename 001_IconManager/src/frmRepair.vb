''' <summary>
''' Runs the repairs ticked on the form. The icon cache option deletes IconCache.db from the local
''' application data folder, then calls killExplorer and rebuidIcon. The drive icon option calls
''' delAllCustomDrive. The button stays disabled, with a wait cursor, until both are done.
''' </summary>
Public Class frmRepair

    Private Sub btnRepair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepair.Click
        btnRepair.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Lets the disabled button and the wait cursor paint before the work below holds the UI
        ' thread.
        Application.DoEvents()
        If chkIconCache.Checked Then
            ' Explorer builds the deleted cache anew when it starts again.
            Dim iconCache As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\IconCache.db"
            If System.IO.File.Exists(iconCache) Then System.IO.File.Delete(iconCache)
            killExplorer()
            rebuidIcon()
        End If
        If chkDriveIcon.Checked Then delAllCustomDrive()
        Me.Cursor = Cursors.Default
        btnRepair.Enabled = True
        MessageBox.Show("修理完成！", "完成", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
