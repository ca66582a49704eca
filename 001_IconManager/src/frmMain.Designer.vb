Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents llCusExplorer As System.Windows.Forms.LinkLabel
    Friend WithEvents llAppearance As System.Windows.Forms.LinkLabel
    Friend WithEvents llRepair As System.Windows.Forms.LinkLabel
    Friend WithEvents llSysIcon As System.Windows.Forms.LinkLabel
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents BIStatus As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ProgressBarItem1 As DevComponents.DotNetBar.ProgressBarItem
    Friend WithEvents lnkTweakIcon As System.Windows.Forms.LinkLabel

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.lnkTweakIcon = New System.Windows.Forms.LinkLabel
        Me.llCusExplorer = New System.Windows.Forms.LinkLabel
        Me.llAppearance = New System.Windows.Forms.LinkLabel
        Me.llRepair = New System.Windows.Forms.LinkLabel
        Me.llSysIcon = New System.Windows.Forms.LinkLabel
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.Label1 = New System.Windows.Forms.Label
        Me.Bar1 = New DevComponents.DotNetBar.Bar
        Me.BIStatus = New DevComponents.DotNetBar.LabelItem
        Me.ProgressBarItem1 = New DevComponents.DotNetBar.ProgressBarItem
        Me.PanelEx2.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabItem1
        '
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "TabItem1"
        '
        'TabItem2
        '
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "TabItem2"
        '
        'PanelEx2
        '
        Me.PanelEx2.AntiAlias = True
        Me.PanelEx2.Controls.Add(Me.lnkTweakIcon)
        Me.PanelEx2.Controls.Add(Me.llCusExplorer)
        Me.PanelEx2.Controls.Add(Me.llAppearance)
        Me.PanelEx2.Controls.Add(Me.llRepair)
        Me.PanelEx2.Controls.Add(Me.llSysIcon)
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEx2.Location = New System.Drawing.Point(0, 34)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(150, 417)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.PanelEx2.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemSeparatorShade
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 13
        '
        'lnkTweakIcon
        '
        Me.lnkTweakIcon.ActiveLinkColor = System.Drawing.SystemColors.ActiveCaption
        Me.lnkTweakIcon.BackColor = System.Drawing.Color.Transparent
        Me.lnkTweakIcon.Image = CType(resources.GetObject("lnkTweakIcon.Image"), System.Drawing.Image)
        Me.lnkTweakIcon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkTweakIcon.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkTweakIcon.LinkColor = System.Drawing.SystemColors.ControlText
        Me.lnkTweakIcon.Location = New System.Drawing.Point(17, 24)
        Me.lnkTweakIcon.Name = "lnkTweakIcon"
        Me.lnkTweakIcon.Size = New System.Drawing.Size(123, 28)
        Me.lnkTweakIcon.TabIndex = 16
        Me.lnkTweakIcon.TabStop = True
        Me.lnkTweakIcon.Text = "图标设置"
        Me.lnkTweakIcon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'llCusExplorer
        '
        Me.llCusExplorer.ActiveLinkColor = System.Drawing.SystemColors.ActiveCaption
        Me.llCusExplorer.BackColor = System.Drawing.Color.Transparent
        Me.llCusExplorer.Image = CType(resources.GetObject("llCusExplorer.Image"), System.Drawing.Image)
        Me.llCusExplorer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.llCusExplorer.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llCusExplorer.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llCusExplorer.Location = New System.Drawing.Point(17, 106)
        Me.llCusExplorer.Name = "llCusExplorer"
        Me.llCusExplorer.Size = New System.Drawing.Size(98, 28)
        Me.llCusExplorer.TabIndex = 15
        Me.llCusExplorer.TabStop = True
        Me.llCusExplorer.Text = "浏览器图标"
        Me.llCusExplorer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'llAppearance
        '
        Me.llAppearance.ActiveLinkColor = System.Drawing.SystemColors.ActiveCaption
        Me.llAppearance.BackColor = System.Drawing.Color.Transparent
        Me.llAppearance.Image = CType(resources.GetObject("llAppearance.Image"), System.Drawing.Image)
        Me.llAppearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.llAppearance.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llAppearance.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llAppearance.Location = New System.Drawing.Point(17, 147)
        Me.llAppearance.Name = "llAppearance"
        Me.llAppearance.Size = New System.Drawing.Size(122, 28)
        Me.llAppearance.TabIndex = 14
        Me.llAppearance.TabStop = True
        Me.llAppearance.Text = "图标外观"
        Me.llAppearance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'llRepair
        '
        Me.llRepair.ActiveLinkColor = System.Drawing.SystemColors.ActiveCaption
        Me.llRepair.BackColor = System.Drawing.Color.Transparent
        Me.llRepair.Image = CType(resources.GetObject("llRepair.Image"), System.Drawing.Image)
        Me.llRepair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.llRepair.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llRepair.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llRepair.Location = New System.Drawing.Point(17, 188)
        Me.llRepair.Name = "llRepair"
        Me.llRepair.Size = New System.Drawing.Size(116, 28)
        Me.llRepair.TabIndex = 13
        Me.llRepair.TabStop = True
        Me.llRepair.Text = "修理图标"
        Me.llRepair.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'llSysIcon
        '
        Me.llSysIcon.ActiveLinkColor = System.Drawing.SystemColors.ActiveCaption
        Me.llSysIcon.BackColor = System.Drawing.Color.Transparent
        Me.llSysIcon.Image = CType(resources.GetObject("llSysIcon.Image"), System.Drawing.Image)
        Me.llSysIcon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.llSysIcon.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llSysIcon.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llSysIcon.Location = New System.Drawing.Point(17, 65)
        Me.llSysIcon.Name = "llSysIcon"
        Me.llSysIcon.Size = New System.Drawing.Size(118, 28)
        Me.llSysIcon.TabIndex = 11
        Me.llSysIcon.TabStop = True
        Me.llSysIcon.Text = "系统图标"
        Me.llSysIcon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelEx1
        '
        Me.PanelEx1.AntiAlias = True
        Me.PanelEx1.Controls.Add(Me.Label1)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(662, 34)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(244, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(402, 28)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "个性化您的系统图标及文件夹"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Bar1
        '
        Me.Bar1.BackgroundImageAlpha = CType(255, Byte)
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar1.Font = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BIStatus, Me.ProgressBarItem1})
        Me.Bar1.Location = New System.Drawing.Point(150, 430)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(512, 21)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.Bar1.TabIndex = 20
        Me.Bar1.TabStop = False
        '
        'BIStatus
        '
        Me.BIStatus.BackColor = System.Drawing.Color.Empty
        Me.BIStatus.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.BIStatus.DividerStyle = False
        Me.BIStatus.Font = Nothing
        Me.BIStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BIStatus.Name = "BIStatus"
        Me.BIStatus.PaddingBottom = 0
        Me.BIStatus.PaddingLeft = 0
        Me.BIStatus.PaddingRight = 0
        Me.BIStatus.PaddingTop = 0
        Me.BIStatus.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.BIStatus.Stretch = True
        Me.BIStatus.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.BIStatus.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BIStatus.TextLineAlignment = System.Drawing.StringAlignment.Center
        Me.BIStatus.Width = 200
        '
        'ProgressBarItem1
        '
        Me.ProgressBarItem1.ChunkColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.ProgressBarItem1.ChunkColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.ProgressBarItem1.ChunkGradientAngle = 90!
        Me.ProgressBarItem1.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.ProgressBarItem1.Name = "ProgressBarItem1"
        Me.ProgressBarItem1.RecentlyUsed = False
        Me.ProgressBarItem1.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ProgressBarItem1.Text = "ProgressBarItem1"
        Me.ProgressBarItem1.Visible = False
        Me.ProgressBarItem1.Width = 285
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(662, 451)
        Me.Controls.Add(Me.Bar1)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
