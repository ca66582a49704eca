<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomExplorer
    Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	'Form 重写 Dispose，以清理组件列表。
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows 窗体设计器所必需的
	Private components As System.ComponentModel.IContainer
	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。不要使用代码编辑器修改它。
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents ExplorerBar1 As DevComponents.DotNetBar.ExplorerBar
    Friend WithEvents ExplorerBarGroupItem1 As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents biChange As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents biDefault As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ExpTree1 As ExpTreeLib.ExpTree
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents ExplorerBar2 As DevComponents.DotNetBar.ExplorerBar
    Friend WithEvents ExplorerBarGroupItem2 As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents livCustomDrive As System.Windows.Forms.ListView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents biDriveChange As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents biDriveDefault As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents biDriveAllDefault As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ilCustomDrive As System.Windows.Forms.ImageList
    Friend WithEvents ilExpDrv As System.Windows.Forms.ImageList
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents livLarge As System.Windows.Forms.ListView
    Friend WithEvents livSmall As System.Windows.Forms.ListView
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCustomExplorer))
        ListViewItem1 = New System.Windows.Forms.ListViewItem("")
        ListViewItem2 = New System.Windows.Forms.ListViewItem("")
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.btnApply = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.livCustomDrive = New System.Windows.Forms.ListView
        Me.ilCustomDrive = New System.Windows.Forms.ImageList(Me.components)
        Me.ExplorerBar2 = New DevComponents.DotNetBar.ExplorerBar
        Me.ExplorerBarGroupItem2 = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.biDriveChange = New DevComponents.DotNetBar.ButtonItem
        Me.biDriveDefault = New DevComponents.DotNetBar.ButtonItem
        Me.biDriveAllDefault = New DevComponents.DotNetBar.ButtonItem
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.livLarge = New System.Windows.Forms.ListView
        Me.livSmall = New System.Windows.Forms.ListView
        Me.Label5 = New System.Windows.Forms.Label
        Me.ExplorerBar1 = New DevComponents.DotNetBar.ExplorerBar
        Me.ExplorerBarGroupItem1 = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.biChange = New DevComponents.DotNetBar.ButtonItem
        Me.biDefault = New DevComponents.DotNetBar.ButtonItem
        Me.ExpTree1 = New ExpTreeLib.ExpTree
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.ilExpDrv = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        CType(Me.ExplorerBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(42, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(139, 18)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "个性化驱动器及文件夹"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(22, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 19)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "浏览器图标"
        '
        'TabControl1
        '
        Me.TabControl1.CanReorderTabs = True
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Location = New System.Drawing.Point(11, 72)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(486, 310)
        Me.TabControl1.TabIndex = 6
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TabItem1)
        Me.TabControl1.Tabs.Add(Me.TabItem2)
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.AntiAlias = True
        Me.TabControlPanel2.Controls.Add(Me.btnApply)
        Me.TabControlPanel2.Controls.Add(Me.Label14)
        Me.TabControlPanel2.Controls.Add(Me.livCustomDrive)
        Me.TabControlPanel2.Controls.Add(Me.ExplorerBar2)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.DockPadding.All = 1
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Size = New System.Drawing.Size(486, 284)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(142, Byte), CType(179, Byte), CType(231, Byte))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(223, Byte), CType(237, Byte), CType(254, Byte))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(59, Byte), CType(97, Byte), CType(156, Byte))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.TabItem1
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(376, 242)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(92, 23)
        Me.btnApply.TabIndex = 15
        Me.btnApply.Text = "应用"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label14.Location = New System.Drawing.Point(18, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(336, 17)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "在这里,您可以为当前用户现有的每一个驱动器指定单独的图标."
        '
        'livCustomDrive
        '
        Me.livCustomDrive.HideSelection = False
        Me.livCustomDrive.LargeImageList = Me.ilCustomDrive
        Me.livCustomDrive.Location = New System.Drawing.Point(16, 42)
        Me.livCustomDrive.Name = "livCustomDrive"
        Me.livCustomDrive.Size = New System.Drawing.Size(304, 222)
        Me.livCustomDrive.TabIndex = 13
        '
        'ilCustomDrive
        '
        Me.ilCustomDrive.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ilCustomDrive.ImageSize = New System.Drawing.Size(32, 32)
        Me.ilCustomDrive.TransparentColor = System.Drawing.Color.Transparent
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
        Me.ExplorerBar2.Location = New System.Drawing.Point(332, 50)
        Me.ExplorerBar2.Name = "ExplorerBar2"
        Me.ExplorerBar2.Size = New System.Drawing.Size(144, 114)
        Me.ExplorerBar2.TabIndex = 2
        Me.ExplorerBar2.Text = "ExplorerBar2"
        '
        'ExplorerBarGroupItem2
        '
        Me.ExplorerBarGroupItem2.BackgroundStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.None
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
        Me.ExplorerBarGroupItem2.HeaderStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExplorerBarGroupItem2.HeaderStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem2.HeaderStyle.ForeColor.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem2.Name = "ExplorerBarGroupItem2"
        Me.ExplorerBarGroupItem2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.biDriveChange, Me.biDriveDefault, Me.biDriveAllDefault})
        Me.ExplorerBarGroupItem2.Text = "任务"
        Me.ExplorerBarGroupItem2.XPSpecialGroup = True
        '
        'biDriveChange
        '
        Me.biDriveChange.AutoCollapseOnClick = False
        Me.biDriveChange.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.biDriveChange.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biDriveChange.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biDriveChange.GlobalItem = False
        Me.biDriveChange.HotFontUnderline = True
        Me.biDriveChange.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.biDriveChange.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.None
        Me.biDriveChange.Image = CType(resources.GetObject("biDriveChange.Image"), System.Drawing.Image)
        Me.biDriveChange.Name = "biDriveChange"
        Me.biDriveChange.Stretch = True
        Me.biDriveChange.Text = "更改图标..."
        '
        'biDriveDefault
        '
        Me.biDriveDefault.BeginGroup = True
        Me.biDriveDefault.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.biDriveDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biDriveDefault.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biDriveDefault.HotFontUnderline = True
        Me.biDriveDefault.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.biDriveDefault.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.None
        Me.biDriveDefault.Image = CType(resources.GetObject("biDriveDefault.Image"), System.Drawing.Image)
        Me.biDriveDefault.Name = "biDriveDefault"
        Me.biDriveDefault.Text = "恢复默认"
        '
        'biDriveAllDefault
        '
        Me.biDriveAllDefault.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.biDriveAllDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biDriveAllDefault.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biDriveAllDefault.HotFontUnderline = True
        Me.biDriveAllDefault.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.biDriveAllDefault.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.None
        Me.biDriveAllDefault.Image = CType(resources.GetObject("biDriveAllDefault.Image"), System.Drawing.Image)
        Me.biDriveAllDefault.Name = "biDriveAllDefault"
        Me.biDriveAllDefault.Text = "全部恢复"
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlPanel2
        Me.TabItem1.Image = CType(resources.GetObject("TabItem1.Image"), System.Drawing.Image)
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "驱动器"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.AntiAlias = True
        Me.TabControlPanel1.Controls.Add(Me.GroupBox1)
        Me.TabControlPanel1.Controls.Add(Me.Label5)
        Me.TabControlPanel1.Controls.Add(Me.ExplorerBar1)
        Me.TabControlPanel1.Controls.Add(Me.ExpTree1)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.DockPadding.All = 1
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Size = New System.Drawing.Size(486, 284)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(142, Byte), CType(179, Byte), CType(231, Byte))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(223, Byte), CType(237, Byte), CType(254, Byte))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(59, Byte), CType(97, Byte), CType(156, Byte))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TabItem2
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.livLarge)
        Me.GroupBox1.Controls.Add(Me.livSmall)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(310, 146)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(162, 100)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(94, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 17)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "32x32"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(26, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 17)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "16x16"
        '
        'livLarge
        '
        Me.livLarge.BackColor = System.Drawing.SystemColors.Window
        Me.livLarge.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.livLarge.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.livLarge.Location = New System.Drawing.Point(70, 22)
        Me.livLarge.Name = "livLarge"
        Me.livLarge.Size = New System.Drawing.Size(80, 54)
        Me.livLarge.TabIndex = 13
        Me.livLarge.TabStop = False
        '
        'livSmall
        '
        Me.livSmall.BackColor = System.Drawing.SystemColors.Window
        Me.livSmall.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.livSmall.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem2})
        Me.livSmall.Location = New System.Drawing.Point(32, 36)
        Me.livSmall.Name = "livSmall"
        Me.livSmall.Size = New System.Drawing.Size(66, 40)
        Me.livSmall.TabIndex = 14
        Me.livSmall.TabStop = False
        Me.livSmall.View = System.Windows.Forms.View.SmallIcon
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label5.Location = New System.Drawing.Point(18, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(342, 17)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "在这里,您可以改变文件夹图标、提示、背景、缩略图及字体颜色"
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
        Me.ExplorerBar1.Location = New System.Drawing.Point(314, 48)
        Me.ExplorerBar1.Name = "ExplorerBar1"
        Me.ExplorerBar1.Size = New System.Drawing.Size(154, 90)
        Me.ExplorerBar1.TabIndex = 16
        Me.ExplorerBar1.Text = "ExplorerBar1"
        '
        'ExplorerBarGroupItem1
        '
        Me.ExplorerBarGroupItem1.BackgroundStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.None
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
        Me.ExplorerBarGroupItem1.HeaderStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExplorerBarGroupItem1.HeaderStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem1.HeaderStyle.ForeColor.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem1.Name = "ExplorerBarGroupItem1"
        Me.ExplorerBarGroupItem1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.biChange, Me.biDefault})
        Me.ExplorerBarGroupItem1.Text = "任务"
        Me.ExplorerBarGroupItem1.XPSpecialGroup = True
        '
        'biChange
        '
        Me.biChange.AutoCollapseOnClick = False
        Me.biChange.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.biChange.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biChange.Enabled = False
        Me.biChange.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biChange.GlobalItem = False
        Me.biChange.HotFontUnderline = True
        Me.biChange.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.biChange.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.None
        Me.biChange.Image = CType(resources.GetObject("biChange.Image"), System.Drawing.Image)
        Me.biChange.Name = "biChange"
        Me.biChange.Stretch = True
        Me.biChange.Text = "更改..."
        '
        'biDefault
        '
        Me.biDefault.BeginGroup = True
        Me.biDefault.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.biDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biDefault.Enabled = False
        Me.biDefault.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biDefault.HotFontUnderline = True
        Me.biDefault.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.biDefault.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.None
        Me.biDefault.Image = CType(resources.GetObject("biDefault.Image"), System.Drawing.Image)
        Me.biDefault.Name = "biDefault"
        Me.biDefault.Text = "恢复默认"
        '
        'ExpTree1
        '
        Me.ExpTree1.AllowDrop = True
        Me.ExpTree1.AutoScroll = True
        Me.ExpTree1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpTree1.Location = New System.Drawing.Point(13, 40)
        Me.ExpTree1.Name = "ExpTree1"
        Me.ExpTree1.ShowRootLines = False
        Me.ExpTree1.Size = New System.Drawing.Size(280, 224)
        Me.ExpTree1.StartUpDirectory = ExpTreeLib.ExpTree.StartDir.MyComputer
        Me.ExpTree1.TabIndex = 15
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel1
        Me.TabItem2.Image = CType(resources.GetObject("TabItem2.Image"), System.Drawing.Image)
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "文件夹"
        '
        'ilExpDrv
        '
        Me.ilExpDrv.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ilExpDrv.ImageSize = New System.Drawing.Size(32, 32)
        Me.ilExpDrv.ImageStream = CType(resources.GetObject("ilExpDrv.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilExpDrv.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmCustomExplorer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(508, 392)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCustomExplorer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmCustomFolder"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        CType(Me.ExplorerBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
