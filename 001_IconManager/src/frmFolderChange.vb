' Lets the user customize one folder chosen in the explorer form: its icon, tooltip, background
' image, icon-label text colour and folder.jpg thumbnail. On load, GetFolderInfo reads the
' folder's desktop.ini into the preview controls. The select and delete buttons then change the
' private path fields and the previews. btnApply runs proSettings, which writes those fields back
' into desktop.ini, sets file attributes and copies or deletes folder.jpg. The fields strIconPath,
' intIconIndex, strBGPath and strThumPath carry the user's choices from the buttons to
' proSettings.
Imports PCL.MyClsAccessINI
Imports PCL.MyClsIcon
Imports System.io

Partial Public Class frmFolderChange

    ''' <summary>
    ''' Must be assigned before this form is constructed, because the selectedFolder field
    ''' initializer reads it during New.
    ''' </summary>
    Public Shared objFrmCustomFolder As frmCustomExplorer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Captured once at construction, so later changes in the explorer form do not retarget this
    ''' form.
    ''' </summary>
    Private selectedFolder As String = objFrmCustomFolder.selectedFolder

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        proSettings()
        ' proSettings runs before this prompt, so a failing write or copy throws out of the
        ' handler before anything is shown.
        If MessageBox.Show("个性文件夹已成功完成. 是否查看该文件夹?", "完成", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Process.Start("explorer", "/e, /select, """ + selectedFolder + """")
        End If
        Me.Close()
    End Sub

    Private Sub frmFolderChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetFolderInfo()
    End Sub

    Private Sub GetFolderInfo()
        Dim desktopiniPath As String = selectedFolder + "\desktop.ini"

        picIcon.Image = Nothing
        picBG.Image = Nothing
        picThum.Image = Nothing

        ' Each setting gets its own Try, so a missing key or bad value only blanks its own control
        ' and the rest still load.
        Try
            strIconPath = INIRead(desktopiniPath, ".ShellClassInfo", "IconFile")
            ' An empty or non-numeric IconIndex makes CShort throw, which leaves the icon preview
            ' blank.
            intIconIndex = CShort(INIRead(desktopiniPath, ".ShellClassInfo", "IconIndex"))
            picIcon.Image = New Bitmap(ExtractBitmap(strIconPath, intIconIndex))
        Catch ex As Exception
            picIcon.Image = Nothing
        End Try
        Try
            txtNote.Text = INIRead(desktopiniPath, ".ShellClassInfo", "Infotip")
        Catch ex As Exception
        End Try
        Try
            strBGPath = INIRead(desktopiniPath, "{BE098140-A513-11D0-A3A4-00C04FD706EC}", "IconArea_Image")
            previewImage(strBGPath, picBG)
        Catch ex As Exception
        End Try
        Try
            previewImage(selectedFolder + "\folder.jpg", picThum)
        Catch ex As Exception
        End Try
        Try
            ' The stored text is decoded by GetFontColor, the inverse of ConvertToHex.
            lblFontCol.ForeColor = GetFontColor(INIRead(desktopiniPath, "{BE098140-A513-11D0-A3A4-00C04FD706EC}", "IconArea_Text"))
        Catch ex As Exception
        End Try
    End Sub

    Private strIconPath As String
    Private intIconIndex As Short
    Private Sub biSelIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles biSelIcon.Click
        openIcoDia()
        Try
            picIcon.Image = New Bitmap(ExtractBitmap(strIconPath, intIconIndex))
        Catch ex As Exception
            picIcon.Image = Nothing
        End Try
    End Sub

    Private Sub openIcoDia()
        Dim strIconFile As String = Application.StartupPath + "\FolderIcon.dll"
        Dim intFlags As Integer
        ' The buffer is seeded with the bundled FolderIcon.dll path, so the picker opens on it;
        ' the picker may replace the path with the file the user picks.
        Dim strBuffer As New System.Text.StringBuilder(strIconFile, 500)
        intFlags = PickIconDlg(Me.Handle, strBuffer, strBuffer.Capacity, intIconIndex)
        strIconPath = strBuffer.ToString()
        strIconFile = strBuffer.ToString()
        Dim iPicture As Icon
        ' A zero result is treated as cancel: the path is cleared, so biSelIcon_Click then shows a
        ' blank icon and proSettings writes an empty IconFile.
        If Not (intFlags = 0) Then
            iPicture = ExtractIcons(strIconFile, intIconIndex)
        Else
            strIconPath = ""
        End If
    End Sub

    Private Sub biDelIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles biDelIcon.Click
        picIcon.Image = Nothing
        strIconPath = ""
    End Sub

    Private strBGPath As String
    Private Sub biSelBG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles biSelBG.Click
        OpenFileDialog1.InitialDirectory = Environment.ExpandEnvironmentVariables("%WINDIR%") + "\web\wallpaper"
        OpenFileDialog1.Filter = "图片文件 (*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF|所有文件 (*.*)|*.*"
        ' On cancel strBGPath keeps its previous value, and the preview below reloads that value.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            strBGPath = OpenFileDialog1.FileName
        End If
        ' Reset clears the filter and initial directory, so the thumbnail button can reuse the
        ' same dialog.
        OpenFileDialog1.Reset()
        previewImage(strBGPath, picBG)
    End Sub

    Private Sub previewImage(ByVal imagePath As String, ByVal pictureBoxName As PictureBox)
        Try
            pictureBoxName.Image = Nothing
            ' The file is read whole into memory, so no handle on it stays open here, even when it
            ' is no picture. That matters because proSettings may later overwrite folder.jpg. The
            ' image keeps its memory stream for its whole life. Any failure, including an empty
            ' path, leaves the box blank.
            Dim fs As New MemoryStream(File.ReadAllBytes(imagePath))
            pictureBoxName.Image = Image.FromStream(fs)
            ' Lets the picture box repaint before the handler returns.
            Application.DoEvents()
        Catch
        End Try
    End Sub

    Private Sub biDelBG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles biDelBG.Click
        picBG.Image = Nothing
        strBGPath = ""
    End Sub

    Private strThumPath As String
    Private Sub biSelThum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles biSelThum.Click
        OpenFileDialog1.InitialDirectory = Environment.ExpandEnvironmentVariables("%WINDIR%") + "\web\wallpaper"
        OpenFileDialog1.Filter = "图片文件 (*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF|所有文件 (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            strThumPath = OpenFileDialog1.FileName
        End If
        OpenFileDialog1.Reset()
        previewImage(strThumPath, picThum)
    End Sub

    Private Sub biDelThum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles biDelThum.Click
        picThum.Image = Nothing
        strThumPath = ""
    End Sub

    Private Sub biSelColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles biSelColor.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            lblFontCol.ForeColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Expects a value such as "0x00FF8000": characters 4-5 are blue, 6-7 green, 8-9 red, giving
    ''' B=255, G=128, R=0. On short or bad input the exception is swallowed and the default Color is
    ''' returned.
    ''' </summary>
    Private Function GetFontColor(ByVal HexColor As String) As System.Drawing.Color
        Try
            Dim r, g, b As Integer
            b = CInt("&H" & HexColor.Substring(4, 2))
            g = CInt("&H" & HexColor.Substring(6, 2))
            r = CInt("&H" & HexColor.Substring(8, 2))
            GetFontColor = System.Drawing.Color.FromArgb(r, g, b)
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Builds the string from lblFontCol.ForeColor in blue, green, red order after "0x00". For
    ''' example, R=255, G=128, B=0 gives "0x00" + "00" + "80" + "FF" = "0x000080FF".
    ''' </summary>
    Private Function ConvertToHex(ByVal color As Drawing.Color) As String
        Dim returnHex As String = "0x00"

        If lblFontCol.ForeColor.B = 0 Then
            returnHex += "00"
        Else
            returnHex += Hex(lblFontCol.ForeColor.B).PadLeft(2, "0"c)
        End If
        If lblFontCol.ForeColor.G = 0 Then
            returnHex = returnHex + "00"
        Else
            returnHex += Hex(lblFontCol.ForeColor.G).PadLeft(2, "0"c)
        End If
        If lblFontCol.ForeColor.R = 0 Then
            returnHex += "00"
        Else
            returnHex += Hex(lblFontCol.ForeColor.R).PadLeft(2, "0"c)
        End If

        Return returnHex
    End Function

    Private Sub biDefaultCol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles biDefaultCol.Click
        ' This default colour is still written out by proSettings like any other colour.
        lblFontCol.ForeColor = SystemColors.ControlText
    End Sub

    Private Sub proSettings()
        Dim desktopiniPath As String = selectedFolder + "\desktop.ini"

        ' Every key is written on each apply, so a cleared icon or background is stored as an
        ' empty value.
        INIWrite(desktopiniPath, ".ShellClassInfo", "IconFile", strIconPath)
        INIWrite(desktopiniPath, ".ShellClassInfo", "IconIndex", CStr(intIconIndex))
        INIWrite(desktopiniPath, ".ShellClassInfo", "Infotip", txtNote.Text)
        INIWrite(desktopiniPath, ".ShellClassInfo", "ConfirmFileOp", "0")
        INIWrite(desktopiniPath, "{BE098140-A513-11D0-A3A4-00C04FD706EC}", "IconArea_Image", strBGPath)
        INIWrite(desktopiniPath, "{BE098140-A513-11D0-A3A4-00C04FD706EC}", "IconArea_Text", ConvertToHex(lblFontCol.ForeColor))
        INIWrite(desktopiniPath, "{BE098140-A513-11D0-A3A4-00C04FD706EC}", "Attributes", "1")
        INIWrite(desktopiniPath, "ExtShellFolderViews", "{BE098140-A513-11D0-A3A4-00C04FD706EC}", "{BE098140-A513-11D0-A3A4-00C04FD706EC}")
        INIWrite(desktopiniPath, "ExtShellFolderViews", "{5984FFE0-28D4-11CF-AE66-08002B2E1262}", "{5984FFE0-28D4-11CF-AE66-08002B2E1262}")

        ' SetAttributes replaces the whole attribute set, so desktop.ini ends up only Hidden and
        ' the folder only System. Explorer reads desktop.ini only for folders marked System or
        ' ReadOnly.
        File.SetAttributes(desktopiniPath, FileAttributes.Hidden)
        File.SetAttributes(selectedFolder, FileAttributes.System)

        ' A new thumbnail overwrites folder.jpg. If none was picked and the preview is blank,
        ' either because it was deleted or because no file loaded, folder.jpg is removed.
        ' File.Delete does not throw when the file is absent.
        If Not strThumPath = "" Then
            File.Copy(strThumPath, selectedFolder + "\folder.jpg", True)
        ElseIf picThum.Image Is Nothing Then
            File.Delete(selectedFolder + "\folder.jpg")
        End If
    End Sub

End Class
