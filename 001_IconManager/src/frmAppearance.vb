' A form that previews desktop icon size and spacing and applies them. On load it fills a trackbar
' from ShellIconSize, where each step is 8 pixels, and fills two numeric controls from the system
' icon spacing. Moving the trackbar rebuilds a three-icon ListView preview. The spacing controls
' change that preview's spacing. Apply writes the chosen values back and calls rebuidIcon.
Imports System.Windows.Forms
Imports PCL
Public Class frmAppearance

    Private ilAppearance As ImageList

    Private Sub initAppearance()
        With Me
            Try
                ' A size of 32 gives step 4; if the conversion or assignment throws, step 4 (32
                ' pixels) is used.
                tbIconSize.Value = CDbl(ShellIconSize) / 8
            Catch
                tbIconSize.Value = 4
            End Try
            Dim XSpacing As Integer
            Dim YSpacing As Integer
            Dim R As Integer
            R = SystemParametersInfo(SPI_ICONHORIZONTALSPACING, 0, XSpacing, 0)
            ' The value just read is passed back as the new spacing with flags 3 (update INI and
            ' broadcast change); only this second call's result decides whether the control is
            ' filled.
            R = SystemParametersInfo(SPI_ICONHORIZONTALSPACING, XSpacing, 0L, 3)
            If R Then
                ' Readings outside 1 to 200 fall back to 200.
                If XSpacing <= 200 And XSpacing >= 1 Then
                    nudHorizontalSpacing.Value = XSpacing
                Else
                    nudHorizontalSpacing.Value = 200
                End If
            End If
            R = SystemParametersInfo(SPI_ICONVERTICALSPACING, 0, YSpacing, 0)
            R = SystemParametersInfo(SPI_ICONVERTICALSPACING, YSpacing, 0L, 3)
            If R Then
                If YSpacing <= 200 And YSpacing >= 1 Then
                    nudIconVerticalspacing.Value = YSpacing
                Else
                    nudIconVerticalspacing.Value = 200
                End If
            End If
        End With
    End Sub

    Private Sub reBuildImageList()
        ilAppearance = New ImageList
        ilAppearance.ColorDepth = ColorDepth.Depth32Bit
        ' The pixel size is the step times 8, so step 6 gives 48x48.
        ilAppearance.ImageSize = New Size(tbIconSize.Value * 8, tbIconSize.Value * 8)
        ilAppearance.Images.Add(MyClsIcon.ExtractIcons("Explorer.exe", 0))
        ilAppearance.Images.Add(MyClsIcon.ExtractIcons("Shell32.dll", 126))
        ilAppearance.Images.Add(MyClsIcon.ExtractIcons("Shell32.dll", 31))
        livAppearance.Items.Add("我的电脑")
        livAppearance.Items.Add("我的文档")
        livAppearance.Items.Add("回收站")
        ' Item indexes follow the order the three icons were added above.
        livAppearance.Items(0).ImageIndex = 0
        livAppearance.Items(1).ImageIndex = 1
        livAppearance.Items(2).ImageIndex = 2
        livAppearance.LargeImageList = ilAppearance
    End Sub
    Private Sub tbIconSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbIconSize.ValueChanged
        ' On the first change no list exists yet.
        If Not IsNothing(ilAppearance) Then
            ilAppearance.Images.Clear()
            ilAppearance.Dispose()
        End If
        ' Each rebuild adds three items, so they must be cleared first or the preview would repeat
        ' them.
        livAppearance.Items.Clear()
        Application.DoEvents()
        reBuildImageList()
    End Sub

    Private Sub nudHorizontalSpacing_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudHorizontalSpacing.ValueChanged, nudIconVerticalspacing.ValueChanged
        ListViewSetSpacing(livAppearance, nudHorizontalSpacing.Value, nudIconVerticalspacing.Value)
    End Sub

    Private Sub btnRestoreSpacing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreSpacing.Click
        nudHorizontalSpacing.Value = 75
        nudIconVerticalspacing.Value = 75
    End Sub

    Private Sub applyAppearance()
        ShellIconSize = tbIconSize.Value * 8
        ' A value of 75 on both controls counts as the default, so the stored spacing is removed
        ' rather than written.
        If nudHorizontalSpacing.Value = 75 And nudIconVerticalspacing.Value = 75 Then
            delSpacing()
        Else
            ' Spacing v is stored as -((v-1)*15+375), so 75 becomes -1485 and 1 becomes -375.
            IconSpacing = 0 - ((nudHorizontalSpacing.Value - 1) * 15 + 375)
            IconVerticalspacing = 0 - ((nudIconVerticalspacing.Value - 1) * 15 + 375)
        End If
        rebuidIcon()
    End Sub
    Private Sub frmAppearance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        initAppearance()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        applyAppearance()
        MessageBox.Show("图标外观更改完成,改变间距大小需重新启动!", "完成", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
