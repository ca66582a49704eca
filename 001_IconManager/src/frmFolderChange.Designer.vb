Partial Public Class frmFolderChange
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

#Region " Windows 窗体设计器生成的代码 "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFolderChange))
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.ExplorerBar1 = New DevComponents.DotNetBar.ExplorerBar
        Me.ExplorerBarGroupItem1 = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.biSelIcon = New DevComponents.DotNetBar.ButtonItem
        Me.biDelIcon = New DevComponents.DotNetBar.ButtonItem
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel
        Me.ExplorerBar4 = New DevComponents.DotNetBar.ExplorerBar
        Me.ExplorerBarGroupItem4 = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.biSelColor = New DevComponents.DotNetBar.ButtonItem
        Me.biDefaultCol = New DevComponents.DotNetBar.ButtonItem
        Me.lblFontCol = New System.Windows.Forms.Label
        Me.TabItem5 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel
        Me.ExplorerBar3 = New DevComponents.DotNetBar.ExplorerBar
        Me.ExplorerBarGroupItem3 = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.biSelThum = New DevComponents.DotNetBar.ButtonItem
        Me.biDelThum = New DevComponents.DotNetBar.ButtonItem
        Me.picThum = New System.Windows.Forms.PictureBox
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.ExplorerBar2 = New DevComponents.DotNetBar.ExplorerBar
        Me.ExplorerBarGroupItem2 = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.biSelBG = New DevComponents.DotNetBar.ButtonItem
        Me.biDelBG = New DevComponents.DotNetBar.ButtonItem
        Me.picBG = New System.Windows.Forms.PictureBox
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.TabItem6 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.btnApply = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel4.SuspendLayout()
        CType(Me.ExplorerBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel3.SuspendLayout()
        CType(Me.ExplorerBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel2.SuspendLayout()
        CType(Me.ExplorerBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.CanReorderTabs = True
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Controls.Add(Me.TabControlPanel4)
        Me.TabControl1.Controls.Add(Me.TabControlPanel3)
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Controls.Add(Me.TabControlPanel5)
        Me.TabControl1.Location = New System.Drawing.Point(12, 44)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(382, 192)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TabItem2)
        Me.TabControl1.Tabs.Add(Me.TabItem6)
        Me.TabControl1.Tabs.Add(Me.TabItem3)
        Me.TabControl1.Tabs.Add(Me.TabItem4)
        Me.TabControl1.Tabs.Add(Me.TabItem5)
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.AntiAlias = True
        Me.TabControlPanel1.Controls.Add(Me.ExplorerBar1)
        Me.TabControlPanel1.Controls.Add(Me.picIcon)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.DockPadding.All = 1
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Size = New System.Drawing.Size(382, 166)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TabItem2
        '
        'ExplorerBar1
        '
        Me.ExplorerBar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.ExplorerBar1.AntiAlias = True
        Me.ExplorerBar1.BackColor = System.Drawing.Color.Transparent
        Me.ExplorerBar1.BackgroundStyle.BackColor1.Color = System.Drawing.Color.Transparent
        Me.ExplorerBar1.BackgroundStyle.BackColor2.Color = System.Drawing.Color.Transparent
        Me.ExplorerBar1.BackgroundStyle.GradientAngle = 90
        Me.ExplorerBar1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBar1.GroupImages = Nothing
        Me.ExplorerBar1.Groups.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ExplorerBarGroupItem1})
        Me.ExplorerBar1.Images = Nothing
        Me.ExplorerBar1.Location = New System.Drawing.Point(200, 28)
        Me.ExplorerBar1.Name = "ExplorerBar1"
        Me.ExplorerBar1.Size = New System.Drawing.Size(144, 80)
        Me.ExplorerBar1.TabIndex = 37
        Me.ExplorerBar1.Text = "ExplorerBar1"
        '
        'ExplorerBarGroupItem1
        '
        Me.ExplorerBarGroupItem1.BackgroundStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExplorerBarGroupItem1.BackgroundStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExplorerBarGroupItem1.BackgroundStyle.BorderColor.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem1.BackgroundStyle.GradientAngle = 10
        Me.ExplorerBarGroupItem1.BackgroundStyle.MarginBottom = 10
        Me.ExplorerBarGroupItem1.BackgroundStyle.MarginLeft = 10
        Me.ExplorerBarGroupItem1.BackgroundStyle.MarginRight = 10
        Me.ExplorerBarGroupItem1.BackgroundStyle.MarginTop = 10
        Me.ExplorerBarGroupItem1.ExpandBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem1.ExpandBorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem1.ExpandButtonVisible = False
        Me.ExplorerBarGroupItem1.Expanded = True
        Me.ExplorerBarGroupItem1.ExpandForeColor = System.Drawing.SystemColors.Highlight
        Me.ExplorerBarGroupItem1.ExpandHotBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem1.ExpandHotBorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem1.HeaderHotStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem1.HeaderHotStyle.BackColor2.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem1.HeaderHotStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem1.HeaderHotStyle.ForeColor.Color = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem1.HeaderStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem1.HeaderStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ButtonPressedBorder
        Me.ExplorerBarGroupItem1.HeaderStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem1.HeaderStyle.ForeColor.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem1.Name = "ExplorerBarGroupItem1"
        Me.ExplorerBarGroupItem1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.biSelIcon, Me.biDelIcon})
        Me.ExplorerBarGroupItem1.Text = "任务"
        Me.ExplorerBarGroupItem1.XPSpecialGroup = True
        '
        'biSelIcon
        '
        Me.biSelIcon.AutoCollapseOnClick = False
        Me.biSelIcon.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.biSelIcon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biSelIcon.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biSelIcon.GlobalItem = False
        Me.biSelIcon.HotFontUnderline = True
        Me.biSelIcon.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.biSelIcon.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.biSelIcon.Image = CType(resources.GetObject("biSelIcon.Image"), System.Drawing.Image)
        Me.biSelIcon.Name = "biSelIcon"
        Me.biSelIcon.Stretch = True
        Me.biSelIcon.Text = "更改..."
        '
        'biDelIcon
        '
        Me.biDelIcon.BeginGroup = True
        Me.biDelIcon.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.biDelIcon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biDelIcon.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biDelIcon.HotFontUnderline = True
        Me.biDelIcon.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.biDelIcon.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.biDelIcon.Image = CType(resources.GetObject("biDelIcon.Image"), System.Drawing.Image)
        Me.biDelIcon.Name = "biDelIcon"
        Me.biDelIcon.Text = "删除"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picIcon.Location = New System.Drawing.Point(78, 44)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(48, 48)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picIcon.TabIndex = 36
        Me.picIcon.TabStop = False
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel1
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "图标"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.AntiAlias = True
        Me.TabControlPanel4.Controls.Add(Me.ExplorerBar4)
        Me.TabControlPanel4.Controls.Add(Me.lblFontCol)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.DockPadding.All = 1
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Size = New System.Drawing.Size(382, 166)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.TabItem5
        '
        'ExplorerBar4
        '
        Me.ExplorerBar4.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.ExplorerBar4.AntiAlias = True
        Me.ExplorerBar4.BackColor = System.Drawing.Color.Transparent
        Me.ExplorerBar4.BackgroundStyle.BackColor1.Color = System.Drawing.Color.Transparent
        Me.ExplorerBar4.BackgroundStyle.BackColor2.Color = System.Drawing.Color.Transparent
        Me.ExplorerBar4.BackgroundStyle.GradientAngle = 90
        Me.ExplorerBar4.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBar4.GroupImages = Nothing
        Me.ExplorerBar4.Groups.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ExplorerBarGroupItem4})
        Me.ExplorerBar4.Images = Nothing
        Me.ExplorerBar4.Location = New System.Drawing.Point(200, 28)
        Me.ExplorerBar4.Name = "ExplorerBar4"
        Me.ExplorerBar4.Size = New System.Drawing.Size(144, 80)
        Me.ExplorerBar4.TabIndex = 38
        Me.ExplorerBar4.Text = "ExplorerBar4"
        '
        'ExplorerBarGroupItem4
        '
        Me.ExplorerBarGroupItem4.BackgroundStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExplorerBarGroupItem4.BackgroundStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExplorerBarGroupItem4.BackgroundStyle.BorderColor.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem4.BackgroundStyle.GradientAngle = 10
        Me.ExplorerBarGroupItem4.BackgroundStyle.MarginBottom = 10
        Me.ExplorerBarGroupItem4.BackgroundStyle.MarginLeft = 10
        Me.ExplorerBarGroupItem4.BackgroundStyle.MarginRight = 10
        Me.ExplorerBarGroupItem4.BackgroundStyle.MarginTop = 10
        Me.ExplorerBarGroupItem4.ExpandBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem4.ExpandBorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem4.ExpandButtonVisible = False
        Me.ExplorerBarGroupItem4.Expanded = True
        Me.ExplorerBarGroupItem4.ExpandForeColor = System.Drawing.SystemColors.Highlight
        Me.ExplorerBarGroupItem4.ExpandHotBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem4.ExpandHotBorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem4.HeaderHotStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem4.HeaderHotStyle.BackColor2.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem4.HeaderHotStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem4.HeaderHotStyle.ForeColor.Color = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem4.HeaderStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem4.HeaderStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ButtonPressedBorder
        Me.ExplorerBarGroupItem4.HeaderStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem4.HeaderStyle.ForeColor.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem4.Name = "ExplorerBarGroupItem4"
        Me.ExplorerBarGroupItem4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.biSelColor, Me.biDefaultCol})
        Me.ExplorerBarGroupItem4.Text = "任务"
        Me.ExplorerBarGroupItem4.XPSpecialGroup = True
        '
        'biSelColor
        '
        Me.biSelColor.AutoCollapseOnClick = False
        Me.biSelColor.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.biSelColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biSelColor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biSelColor.GlobalItem = False
        Me.biSelColor.HotFontUnderline = True
        Me.biSelColor.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.biSelColor.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.biSelColor.Image = CType(resources.GetObject("biSelColor.Image"), System.Drawing.Image)
        Me.biSelColor.Name = "biSelColor"
        Me.biSelColor.Stretch = True
        Me.biSelColor.Text = "更改..."
        '
        'biDefaultCol
        '
        Me.biDefaultCol.BeginGroup = True
        Me.biDefaultCol.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.biDefaultCol.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biDefaultCol.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biDefaultCol.HotFontUnderline = True
        Me.biDefaultCol.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.biDefaultCol.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.biDefaultCol.Image = CType(resources.GetObject("biDefaultCol.Image"), System.Drawing.Image)
        Me.biDefaultCol.Name = "biDefaultCol"
        Me.biDefaultCol.Text = "默认"
        '
        'lblFontCol
        '
        Me.lblFontCol.AutoSize = True
        Me.lblFontCol.BackColor = System.Drawing.Color.Transparent
        Me.lblFontCol.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.lblFontCol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFontCol.Location = New System.Drawing.Point(72, 62)
        Me.lblFontCol.Name = "lblFontCol"
        Me.lblFontCol.Size = New System.Drawing.Size(67, 21)
        Me.lblFontCol.TabIndex = 3
        Me.lblFontCol.Text = "字体颜色"
        '
        'TabItem5
        '
        Me.TabItem5.AttachedControl = Me.TabControlPanel4
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.Text = "字体颜色"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.AntiAlias = True
        Me.TabControlPanel3.Controls.Add(Me.ExplorerBar3)
        Me.TabControlPanel3.Controls.Add(Me.picThum)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.DockPadding.All = 1
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Size = New System.Drawing.Size(382, 166)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 3
        Me.TabControlPanel3.TabItem = Me.TabItem4
        '
        'ExplorerBar3
        '
        Me.ExplorerBar3.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.ExplorerBar3.AntiAlias = True
        Me.ExplorerBar3.BackColor = System.Drawing.Color.Transparent
        Me.ExplorerBar3.BackgroundStyle.BackColor1.Color = System.Drawing.Color.Transparent
        Me.ExplorerBar3.BackgroundStyle.BackColor2.Color = System.Drawing.Color.Transparent
        Me.ExplorerBar3.BackgroundStyle.GradientAngle = 90
        Me.ExplorerBar3.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBar3.GroupImages = Nothing
        Me.ExplorerBar3.Groups.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ExplorerBarGroupItem3})
        Me.ExplorerBar3.Images = Nothing
        Me.ExplorerBar3.Location = New System.Drawing.Point(200, 28)
        Me.ExplorerBar3.Name = "ExplorerBar3"
        Me.ExplorerBar3.Size = New System.Drawing.Size(144, 80)
        Me.ExplorerBar3.TabIndex = 38
        Me.ExplorerBar3.Text = "ExplorerBar3"
        '
        'ExplorerBarGroupItem3
        '
        Me.ExplorerBarGroupItem3.BackgroundStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExplorerBarGroupItem3.BackgroundStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExplorerBarGroupItem3.BackgroundStyle.BorderColor.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem3.BackgroundStyle.GradientAngle = 10
        Me.ExplorerBarGroupItem3.BackgroundStyle.MarginBottom = 10
        Me.ExplorerBarGroupItem3.BackgroundStyle.MarginLeft = 10
        Me.ExplorerBarGroupItem3.BackgroundStyle.MarginRight = 10
        Me.ExplorerBarGroupItem3.BackgroundStyle.MarginTop = 10
        Me.ExplorerBarGroupItem3.ExpandBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem3.ExpandBorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem3.ExpandButtonVisible = False
        Me.ExplorerBarGroupItem3.Expanded = True
        Me.ExplorerBarGroupItem3.ExpandForeColor = System.Drawing.SystemColors.Highlight
        Me.ExplorerBarGroupItem3.ExpandHotBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem3.ExpandHotBorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem3.HeaderHotStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem3.HeaderHotStyle.BackColor2.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem3.HeaderHotStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem3.HeaderHotStyle.ForeColor.Color = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem3.HeaderStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem3.HeaderStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ButtonPressedBorder
        Me.ExplorerBarGroupItem3.HeaderStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem3.HeaderStyle.ForeColor.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem3.Name = "ExplorerBarGroupItem3"
        Me.ExplorerBarGroupItem3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.biSelThum, Me.biDelThum})
        Me.ExplorerBarGroupItem3.Text = "任务"
        Me.ExplorerBarGroupItem3.XPSpecialGroup = True
        '
        'biSelThum
        '
        Me.biSelThum.AutoCollapseOnClick = False
        Me.biSelThum.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.biSelThum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biSelThum.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biSelThum.GlobalItem = False
        Me.biSelThum.HotFontUnderline = True
        Me.biSelThum.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.biSelThum.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.biSelThum.Image = CType(resources.GetObject("biSelThum.Image"), System.Drawing.Image)
        Me.biSelThum.Name = "biSelThum"
        Me.biSelThum.Stretch = True
        Me.biSelThum.Text = "更改..."
        '
        'biDelThum
        '
        Me.biDelThum.BeginGroup = True
        Me.biDelThum.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.biDelThum.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biDelThum.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biDelThum.HotFontUnderline = True
        Me.biDelThum.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.biDelThum.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.biDelThum.Image = CType(resources.GetObject("biDelThum.Image"), System.Drawing.Image)
        Me.biDelThum.Name = "biDelThum"
        Me.biDelThum.Text = "删除"
        '
        'picThum
        '
        Me.picThum.BackColor = System.Drawing.Color.Transparent
        Me.picThum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picThum.Location = New System.Drawing.Point(32, 32)
        Me.picThum.Name = "picThum"
        Me.picThum.Size = New System.Drawing.Size(124, 89)
        Me.picThum.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picThum.TabIndex = 32
        Me.picThum.TabStop = False
        '
        'TabItem4
        '
        Me.TabItem4.AttachedControl = Me.TabControlPanel3
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "缩略图"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.AntiAlias = True
        Me.TabControlPanel2.Controls.Add(Me.ExplorerBar2)
        Me.TabControlPanel2.Controls.Add(Me.picBG)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.DockPadding.All = 1
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Size = New System.Drawing.Size(382, 166)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.TabItem3
        '
        'ExplorerBar2
        '
        Me.ExplorerBar2.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.ExplorerBar2.AntiAlias = True
        Me.ExplorerBar2.BackColor = System.Drawing.Color.Transparent
        Me.ExplorerBar2.BackgroundStyle.BackColor1.Color = System.Drawing.Color.Transparent
        Me.ExplorerBar2.BackgroundStyle.BackColor2.Color = System.Drawing.Color.Transparent
        Me.ExplorerBar2.BackgroundStyle.GradientAngle = 90
        Me.ExplorerBar2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBar2.GroupImages = Nothing
        Me.ExplorerBar2.Groups.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ExplorerBarGroupItem2})
        Me.ExplorerBar2.Images = Nothing
        Me.ExplorerBar2.Location = New System.Drawing.Point(200, 28)
        Me.ExplorerBar2.Name = "ExplorerBar2"
        Me.ExplorerBar2.Size = New System.Drawing.Size(144, 80)
        Me.ExplorerBar2.TabIndex = 38
        Me.ExplorerBar2.Text = "ExplorerBar2"
        '
        'ExplorerBarGroupItem2
        '
        Me.ExplorerBarGroupItem2.BackgroundStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExplorerBarGroupItem2.BackgroundStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExplorerBarGroupItem2.BackgroundStyle.BorderColor.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem2.BackgroundStyle.GradientAngle = 10
        Me.ExplorerBarGroupItem2.BackgroundStyle.MarginBottom = 10
        Me.ExplorerBarGroupItem2.BackgroundStyle.MarginLeft = 10
        Me.ExplorerBarGroupItem2.BackgroundStyle.MarginRight = 10
        Me.ExplorerBarGroupItem2.BackgroundStyle.MarginTop = 10
        Me.ExplorerBarGroupItem2.ExpandBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem2.ExpandBorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem2.ExpandButtonVisible = False
        Me.ExplorerBarGroupItem2.Expanded = True
        Me.ExplorerBarGroupItem2.ExpandForeColor = System.Drawing.SystemColors.Highlight
        Me.ExplorerBarGroupItem2.ExpandHotBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem2.ExpandHotBorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem2.HeaderHotStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem2.HeaderHotStyle.BackColor2.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem2.HeaderHotStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem2.HeaderHotStyle.ForeColor.Color = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem2.HeaderStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem2.HeaderStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ButtonPressedBorder
        Me.ExplorerBarGroupItem2.HeaderStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem2.HeaderStyle.ForeColor.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem2.Name = "ExplorerBarGroupItem2"
        Me.ExplorerBarGroupItem2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.biSelBG, Me.biDelBG})
        Me.ExplorerBarGroupItem2.Text = "任务"
        Me.ExplorerBarGroupItem2.XPSpecialGroup = True
        '
        'biSelBG
        '
        Me.biSelBG.AutoCollapseOnClick = False
        Me.biSelBG.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.biSelBG.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biSelBG.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biSelBG.GlobalItem = False
        Me.biSelBG.HotFontUnderline = True
        Me.biSelBG.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.biSelBG.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.biSelBG.Image = CType(resources.GetObject("biSelBG.Image"), System.Drawing.Image)
        Me.biSelBG.Name = "biSelBG"
        Me.biSelBG.Stretch = True
        Me.biSelBG.Text = "更改..."
        '
        'biDelBG
        '
        Me.biDelBG.BeginGroup = True
        Me.biDelBG.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.biDelBG.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biDelBG.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biDelBG.HotFontUnderline = True
        Me.biDelBG.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.biDelBG.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.biDelBG.Image = CType(resources.GetObject("biDelBG.Image"), System.Drawing.Image)
        Me.biDelBG.Name = "biDelBG"
        Me.biDelBG.Text = "删除"
        '
        'picBG
        '
        Me.picBG.BackColor = System.Drawing.Color.Transparent
        Me.picBG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picBG.Location = New System.Drawing.Point(32, 32)
        Me.picBG.Name = "picBG"
        Me.picBG.Size = New System.Drawing.Size(124, 89)
        Me.picBG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBG.TabIndex = 32
        Me.picBG.TabStop = False
        '
        'TabItem3
        '
        Me.TabItem3.AttachedControl = Me.TabControlPanel2
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "背景"
        '
        'TabControlPanel5
        '
        Me.TabControlPanel5.AntiAlias = True
        Me.TabControlPanel5.Controls.Add(Me.txtNote)
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.DockPadding.All = 1
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Size = New System.Drawing.Size(382, 166)
        Me.TabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel5.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel5.Style.GradientAngle = 90
        Me.TabControlPanel5.TabIndex = 5
        Me.TabControlPanel5.TabItem = Me.TabItem6
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(30, 22)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNote.Size = New System.Drawing.Size(324, 112)
        Me.txtNote.TabIndex = 37
        Me.txtNote.Text = ""
        '
        'TabItem6
        '
        Me.TabItem6.AttachedControl = Me.TabControlPanel5
        Me.TabItem6.Name = "TabItem6"
        Me.TabItem6.Text = "提示"
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(296, 244)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(92, 23)
        Me.btnApply.TabIndex = 0
        Me.btnApply.Text = "应用"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(30, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 30)
        Me.Label2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(74, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(265, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "设置文件夹图标、提示、背景、缩略图及字体颜色"
        '
        'frmFolderChange
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(406, 274)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFolderChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "个性化文件夹"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel4.ResumeLayout(False)
        CType(Me.ExplorerBar4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel3.ResumeLayout(False)
        CType(Me.ExplorerBar3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel2.ResumeLayout(False)
        CType(Me.ExplorerBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents TabItem3 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents picBG As System.Windows.Forms.PictureBox
    Friend WithEvents TabItem4 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents picThum As System.Windows.Forms.PictureBox
    Friend WithEvents TabItem5 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents lblFontCol As System.Windows.Forms.Label
    Friend WithEvents ExplorerBar1 As DevComponents.DotNetBar.ExplorerBar
    Friend WithEvents ExplorerBarGroupItem1 As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabItem6 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel5 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents ExplorerBar2 As DevComponents.DotNetBar.ExplorerBar
    Friend WithEvents ExplorerBarGroupItem2 As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents ExplorerBar3 As DevComponents.DotNetBar.ExplorerBar
    Friend WithEvents ExplorerBarGroupItem3 As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents ExplorerBar4 As DevComponents.DotNetBar.ExplorerBar
    Friend WithEvents ExplorerBarGroupItem4 As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents biSelIcon As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents biDelIcon As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents biSelBG As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents biDelBG As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents biSelThum As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents biDelThum As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents biSelColor As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents biDefaultCol As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog

End Class
