' Shows details for programs in the main form's uninstaller list. Load copies each list item's
' text into a combo box and selects the main list's selected item, which fires the selection
' handler. That handler fills the link labels and info list from a new Uninstaller, keyed by the
' item's fifth subitem.
Option Explicit On

Imports DevComponents.DotNetBar
Imports System.Windows.Forms


Public Class frmDetails

    ''' <summary>
    ''' Must be set before this form loads, since Load reads its list view and image list.
    ''' </summary>
    Public Shared objFrmMain As frmMain
    Private objUninstaller As Uninstaller

    Private Sub frmDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblPic.ImageList = objFrmMain.ILListView32

        For i As Integer = 0 To objFrmMain.livUninstaller.Items.Count - 1
            cboPrograms.Items.Add(objFrmMain.livUninstaller.Items(i).Text)
        Next

        ' Combo and list indices match because items were added in order; this fails if nothing is
        ' selected.
        cboPrograms.SelectedIndex = objFrmMain.livUninstaller.SelectedItems(0).Index

        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub cboPrograms_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPrograms.SelectedIndexChanged
        Try
            Dim objLvi As ListViewItem = objFrmMain.livUninstaller.Items(cboPrograms.SelectedIndex)
            Dim strLinks() As String

            lblPic.ImageIndex = objLvi.ImageIndex

            objUninstaller = New Uninstaller

            ' The returned array must hold at least three entries, one for each link label below.
            strLinks = objUninstaller(objLvi.SubItems(4).Text)

            llHelp.Text = strLinks(0)
            llAbout.Text = strLinks(1)
            llUpdate.Text = strLinks(2)
            livInfo.Items.Clear()
            objUninstaller.AddOtherDetails(objLvi.SubItems(4).Text, livInfo)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "信息", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally

        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub llAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles llHelp.Click, llAbout.Click, llUpdate.Click
        Try
            ' Starts whatever text the clicked label shows; any failure is ignored.
            Process.Start(sender.text)
        Catch ex As Exception

        End Try
    End Sub
End Class
