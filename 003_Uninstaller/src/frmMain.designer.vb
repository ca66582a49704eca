<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents bubbleButton13 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bubbleButton14 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bubbleButton15 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bubbleButton16 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bubbleButton17 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents bubbleButton18 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents DotNetBarManager1 As DevComponents.DotNetBar.DotNetBarManager
    Friend WithEvents barLeftDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents barRightDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents barTopDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents barBottomDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents ExplorerBar1 As DevComponents.DotNetBar.ExplorerBar
    Friend WithEvents ExplorerBarGroupItem1 As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents ExplorerBarGroupItem2 As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents ExplorerBarGroupItem3 As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents ExplorerBarGroupItem4 As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem2 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem3 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ILListView32 As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ILListView As System.Windows.Forms.ImageList
    Friend WithEvents EBBIUninstall As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents EBBILogoff As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents EBProgramName As DevComponents.DotNetBar.LabelItem
    Friend WithEvents EBProgramSize As DevComponents.DotNetBar.LabelItem
    Friend WithEvents EBProgramInstallDate As DevComponents.DotNetBar.LabelItem
    Friend WithEvents EBGIInformation As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents ExpandableSplitter1 As DevComponents.DotNetBar.ExpandableSplitter
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents livUninstaller As System.Windows.Forms.ListView
    Friend WithEvents CHName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents EBDetails As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents chkMarkedRed As System.Windows.Forms.CheckBox
    Friend WithEvents chkDontShowHotFix As System.Windows.Forms.CheckBox
    Friend WithEvents EBTBIFind As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents EBBIFind As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents EBBIRestoreComponent As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents EBBIForceShowing As DevComponents.DotNetBar.ButtonItem
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.bubbleButton13 = New DevComponents.DotNetBar.BubbleButton
        Me.bubbleButton14 = New DevComponents.DotNetBar.BubbleButton
        Me.bubbleButton15 = New DevComponents.DotNetBar.BubbleButton
        Me.bubbleButton16 = New DevComponents.DotNetBar.BubbleButton
        Me.bubbleButton17 = New DevComponents.DotNetBar.BubbleButton
        Me.bubbleButton18 = New DevComponents.DotNetBar.BubbleButton
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem
        Me.DotNetBarManager1 = New DevComponents.DotNetBar.DotNetBarManager(Me.components)
        Me.barBottomDockSite = New DevComponents.DotNetBar.DockSite
        Me.barLeftDockSite = New DevComponents.DotNetBar.DockSite
        Me.barRightDockSite = New DevComponents.DotNetBar.DockSite
        Me.barTopDockSite = New DevComponents.DotNetBar.DockSite
        Me.livUninstaller = New System.Windows.Forms.ListView
        Me.CHName = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ILListView32 = New System.Windows.Forms.ImageList(Me.components)
        Me.ILListView = New System.Windows.Forms.ImageList(Me.components)
        Me.ExplorerBar1 = New DevComponents.DotNetBar.ExplorerBar
        Me.chkDontShowHotFix = New System.Windows.Forms.CheckBox
        Me.chkMarkedRed = New System.Windows.Forms.CheckBox
        Me.ExplorerBarGroupItem1 = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.EBBIUninstall = New DevComponents.DotNetBar.ButtonItem
        Me.EBBILogoff = New DevComponents.DotNetBar.ButtonItem
        Me.EBGIInformation = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.EBProgramName = New DevComponents.DotNetBar.LabelItem
        Me.EBProgramSize = New DevComponents.DotNetBar.LabelItem
        Me.EBProgramInstallDate = New DevComponents.DotNetBar.LabelItem
        Me.EBDetails = New DevComponents.DotNetBar.ButtonItem
        Me.ExplorerBarGroupItem2 = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.ExplorerBarGroupItem3 = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.EBTBIFind = New DevComponents.DotNetBar.TextBoxItem
        Me.EBBIFind = New DevComponents.DotNetBar.ButtonItem
        Me.ExplorerBarGroupItem4 = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem
        Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem
        Me.LabelItem3 = New DevComponents.DotNetBar.LabelItem
        Me.EBBIRestoreComponent = New DevComponents.DotNetBar.ButtonItem
        Me.EBBIForceShowing = New DevComponents.DotNetBar.ButtonItem
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ExpandableSplitter1 = New DevComponents.DotNetBar.ExpandableSplitter
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExplorerBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bubbleButton13
        '
        Me.bubbleButton13.Image = CType(resources.GetObject("bubbleButton13.Image"), System.Drawing.Image)
        Me.bubbleButton13.Name = "bubbleButton13"
        '
        'bubbleButton14
        '
        Me.bubbleButton14.Image = CType(resources.GetObject("bubbleButton14.Image"), System.Drawing.Image)
        Me.bubbleButton14.Name = "bubbleButton14"
        '
        'bubbleButton15
        '
        Me.bubbleButton15.Image = CType(resources.GetObject("bubbleButton15.Image"), System.Drawing.Image)
        Me.bubbleButton15.Name = "bubbleButton15"
        '
        'bubbleButton16
        '
        Me.bubbleButton16.Image = CType(resources.GetObject("bubbleButton16.Image"), System.Drawing.Image)
        Me.bubbleButton16.Name = "bubbleButton16"
        '
        'bubbleButton17
        '
        Me.bubbleButton17.Image = CType(resources.GetObject("bubbleButton17.Image"), System.Drawing.Image)
        Me.bubbleButton17.Name = "bubbleButton17"
        '
        'bubbleButton18
        '
        Me.bubbleButton18.Image = CType(resources.GetObject("bubbleButton18.Image"), System.Drawing.Image)
        Me.bubbleButton18.Name = "bubbleButton18"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonItem1.Text = "ButtonItem1"
        '
        'ButtonItem2
        '
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonItem2.Text = "ButtonItem2"
        '
        'ButtonItem3
        '
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ButtonItem3.Text = "ButtonItem3"
        '
        'DotNetBarManager1
        '
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.F1)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlC)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlA)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlV)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlX)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlZ)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Del)
        Me.DotNetBarManager1.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Ins)
        Me.DotNetBarManager1.BottomDockSite = Me.barBottomDockSite
        Me.DotNetBarManager1.DefinitionName = "frmMain.DotNetBarManager1.xml"
        Me.DotNetBarManager1.LeftDockSite = Me.barLeftDockSite
        Me.DotNetBarManager1.ParentForm = Me
        Me.DotNetBarManager1.RightDockSite = Me.barRightDockSite
        Me.DotNetBarManager1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.DotNetBarManager1.TopDockSite = Me.barTopDockSite
        '
        'barBottomDockSite
        '
        Me.barBottomDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barBottomDockSite.BackgroundImageAlpha = CType(255, Byte)
        Me.barBottomDockSite.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barBottomDockSite.Location = New System.Drawing.Point(0, 546)
        Me.barBottomDockSite.Name = "barBottomDockSite"
        Me.barBottomDockSite.Size = New System.Drawing.Size(860, 22)
        Me.barBottomDockSite.TabIndex = 3
        Me.barBottomDockSite.TabStop = False
        '
        'barLeftDockSite
        '
        Me.barLeftDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barLeftDockSite.BackgroundImageAlpha = CType(255, Byte)
        Me.barLeftDockSite.Dock = System.Windows.Forms.DockStyle.Left
        Me.barLeftDockSite.Location = New System.Drawing.Point(0, 33)
        Me.barLeftDockSite.Name = "barLeftDockSite"
        Me.barLeftDockSite.Size = New System.Drawing.Size(0, 513)
        Me.barLeftDockSite.TabIndex = 0
        Me.barLeftDockSite.TabStop = False
        '
        'barRightDockSite
        '
        Me.barRightDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barRightDockSite.BackgroundImageAlpha = CType(255, Byte)
        Me.barRightDockSite.Dock = System.Windows.Forms.DockStyle.Right
        Me.barRightDockSite.Location = New System.Drawing.Point(860, 33)
        Me.barRightDockSite.Name = "barRightDockSite"
        Me.barRightDockSite.Size = New System.Drawing.Size(0, 513)
        Me.barRightDockSite.TabIndex = 1
        Me.barRightDockSite.TabStop = False
        '
        'barTopDockSite
        '
        Me.barTopDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barTopDockSite.BackgroundImageAlpha = CType(255, Byte)
        Me.barTopDockSite.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTopDockSite.Location = New System.Drawing.Point(0, 0)
        Me.barTopDockSite.Name = "barTopDockSite"
        Me.barTopDockSite.Size = New System.Drawing.Size(860, 33)
        Me.barTopDockSite.TabIndex = 0
        Me.barTopDockSite.TabStop = False
        '
        'livUninstaller
        '
        Me.livUninstaller.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHName, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader1})
        Me.DotNetBarManager1.SetContextMenuEx(Me.livUninstaller, "ContextMenu")
        Me.livUninstaller.Dock = System.Windows.Forms.DockStyle.Fill
        Me.livUninstaller.Font = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.livUninstaller.FullRowSelect = True
        Me.livUninstaller.HideSelection = False
        Me.livUninstaller.LargeImageList = Me.ILListView32
        Me.livUninstaller.Location = New System.Drawing.Point(206, 57)
        Me.livUninstaller.MultiSelect = False
        Me.livUninstaller.Name = "livUninstaller"
        Me.livUninstaller.Size = New System.Drawing.Size(654, 489)
        Me.livUninstaller.SmallImageList = Me.ILListView
        Me.livUninstaller.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.livUninstaller.TabIndex = 11
        '
        'CHName
        '
        Me.CHName.Text = "名称"
        Me.CHName.Width = 300
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "估计大小(MB)"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 75
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "安装日期"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "反安装命令"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "子键"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "安装目录"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "文件名"
        '
        'ILListView32
        '
        Me.ILListView32.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ILListView32.ImageSize = New System.Drawing.Size(32, 32)
        Me.ILListView32.ImageStream = CType(resources.GetObject("ILListView32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ILListView32.TransparentColor = System.Drawing.Color.Transparent
        '
        'ILListView
        '
        Me.ILListView.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ILListView.ImageSize = New System.Drawing.Size(16, 16)
        Me.ILListView.ImageStream = CType(resources.GetObject("ILListView.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ILListView.TransparentColor = System.Drawing.Color.Transparent
        '
        'ExplorerBar1
        '
        Me.ExplorerBar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.ExplorerBar1.AntiAlias = True
        Me.ExplorerBar1.BackColor = System.Drawing.SystemColors.Control
        Me.ExplorerBar1.BackgroundStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ExplorerBarBackground
        Me.ExplorerBar1.BackgroundStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ExplorerBarBackground2
        Me.ExplorerBar1.BackgroundStyle.GradientAngle = 90
        Me.ExplorerBar1.Controls.Add(Me.chkDontShowHotFix)
        Me.ExplorerBar1.Controls.Add(Me.chkMarkedRed)
        Me.ExplorerBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ExplorerBar1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBar1.GroupImages = Nothing
        Me.ExplorerBar1.Groups.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ExplorerBarGroupItem1, Me.EBGIInformation, Me.ExplorerBarGroupItem2, Me.ExplorerBarGroupItem3, Me.ExplorerBarGroupItem4})
        Me.ExplorerBar1.Images = Nothing
        Me.ExplorerBar1.Location = New System.Drawing.Point(0, 33)
        Me.ExplorerBar1.Name = "ExplorerBar1"
        Me.ExplorerBar1.Size = New System.Drawing.Size(203, 513)
        Me.ExplorerBar1.TabIndex = 10
        Me.ExplorerBar1.Text = "组件"
        Me.ExplorerBar1.ThemeAware = True
        '
        'chkDontShowHotFix
        '
        Me.chkDontShowHotFix.BackColor = System.Drawing.Color.Transparent
        Me.chkDontShowHotFix.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkDontShowHotFix.Location = New System.Drawing.Point(36, 398)
        Me.chkDontShowHotFix.Name = "chkDontShowHotFix"
        Me.chkDontShowHotFix.Size = New System.Drawing.Size(130, 18)
        Me.chkDontShowHotFix.TabIndex = 3
        Me.chkDontShowHotFix.Text = "不显示Windows修补程序"
        '
        'chkMarkedRed
        '
        Me.chkMarkedRed.BackColor = System.Drawing.Color.Transparent
        Me.chkMarkedRed.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkMarkedRed.Location = New System.Drawing.Point(36, 371)
        Me.chkMarkedRed.Name = "chkMarkedRed"
        Me.chkMarkedRed.Size = New System.Drawing.Size(130, 18)
        Me.chkMarkedRed.TabIndex = 1
        Me.chkMarkedRed.Text = "新安装程序标记为红色"
        '
        'ExplorerBarGroupItem1
        '
        Me.ExplorerBarGroupItem1.BackgroundStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExplorerBarGroupItem1.BackgroundStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExplorerBarGroupItem1.BackgroundStyle.BorderColor.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem1.ExpandBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem1.ExpandBorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem1.Expanded = True
        Me.ExplorerBarGroupItem1.ExpandForeColor = System.Drawing.SystemColors.Highlight
        Me.ExplorerBarGroupItem1.ExpandHotBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem1.ExpandHotBorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem1.HeaderHotStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem1.HeaderHotStyle.BackColor2.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem1.HeaderHotStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem1.HeaderHotStyle.ForeColor.Color = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem1.HeaderStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem1.HeaderStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.ExplorerBarGroupItem1.HeaderStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem1.HeaderStyle.ForeColor.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem1.Name = "ExplorerBarGroupItem1"
        Me.ExplorerBarGroupItem1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.EBBIUninstall, Me.EBBILogoff})
        Me.ExplorerBarGroupItem1.Text = "执行"
        Me.ExplorerBarGroupItem1.ThemeAware = True
        '
        'EBBIUninstall
        '
        Me.EBBIUninstall.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.EBBIUninstall.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EBBIUninstall.ForeColor = System.Drawing.SystemColors.Highlight
        Me.EBBIUninstall.HotFontUnderline = True
        Me.EBBIUninstall.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.EBBIUninstall.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.EBBIUninstall.Image = CType(resources.GetObject("EBBIUninstall.Image"), System.Drawing.Image)
        Me.EBBIUninstall.Name = "EBBIUninstall"
        Me.EBBIUninstall.Text = "卸载程序"
        '
        'EBBILogoff
        '
        Me.EBBILogoff.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.EBBILogoff.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EBBILogoff.ForeColor = System.Drawing.SystemColors.Highlight
        Me.EBBILogoff.HotFontUnderline = True
        Me.EBBILogoff.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.EBBILogoff.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.EBBILogoff.Image = CType(resources.GetObject("EBBILogoff.Image"), System.Drawing.Image)
        Me.EBBILogoff.Name = "EBBILogoff"
        Me.EBBILogoff.Text = "从列表中移除程序"
        '
        'EBGIInformation
        '
        Me.EBGIInformation.BackgroundStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.EBGIInformation.BackgroundStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.EBGIInformation.BackgroundStyle.BorderColor.Color = System.Drawing.SystemColors.Window
        Me.EBGIInformation.Enabled = False
        Me.EBGIInformation.ExpandBackColor = System.Drawing.SystemColors.Window
        Me.EBGIInformation.ExpandBorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.EBGIInformation.ExpandForeColor = System.Drawing.SystemColors.Highlight
        Me.EBGIInformation.ExpandHotBackColor = System.Drawing.SystemColors.Window
        Me.EBGIInformation.ExpandHotBorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.EBGIInformation.HeaderHotStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.EBGIInformation.HeaderHotStyle.BackColor2.Color = System.Drawing.SystemColors.InactiveCaption
        Me.EBGIInformation.HeaderHotStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.EBGIInformation.HeaderHotStyle.ForeColor.Color = System.Drawing.SystemColors.ActiveCaption
        Me.EBGIInformation.HeaderStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.EBGIInformation.HeaderStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.EBGIInformation.HeaderStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.EBGIInformation.HeaderStyle.ForeColor.Color = System.Drawing.SystemColors.InactiveCaption
        Me.EBGIInformation.Name = "EBGIInformation"
        Me.EBGIInformation.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.EBProgramName, Me.EBProgramSize, Me.EBProgramInstallDate, Me.EBDetails})
        Me.EBGIInformation.Text = "信息"
        Me.EBGIInformation.ThemeAware = True
        '
        'EBProgramName
        '
        Me.EBProgramName.BackColor = System.Drawing.Color.Empty
        Me.EBProgramName.BorderType = DevComponents.DotNetBar.eBorderType.None
        Me.EBProgramName.DividerStyle = False
        Me.EBProgramName.Font = Nothing
        Me.EBProgramName.ForeColor = System.Drawing.Color.Firebrick
        Me.EBProgramName.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.EBProgramName.Name = "EBProgramName"
        Me.EBProgramName.PaddingBottom = 0
        Me.EBProgramName.PaddingLeft = 0
        Me.EBProgramName.PaddingRight = 0
        Me.EBProgramName.PaddingTop = 0
        Me.EBProgramName.SingleLineColor = System.Drawing.SystemColors.ControlDark
        Me.EBProgramName.Text = "名称："
        Me.EBProgramName.TextAlignment = System.Drawing.StringAlignment.Center
        Me.EBProgramName.TextLineAlignment = System.Drawing.StringAlignment.Center
        Me.EBProgramName.ThemeAware = True
        '
        'EBProgramSize
        '
        Me.EBProgramSize.BackColor = System.Drawing.Color.Empty
        Me.EBProgramSize.BorderType = DevComponents.DotNetBar.eBorderType.None
        Me.EBProgramSize.DividerStyle = False
        Me.EBProgramSize.Font = Nothing
        Me.EBProgramSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EBProgramSize.Name = "EBProgramSize"
        Me.EBProgramSize.PaddingBottom = 0
        Me.EBProgramSize.PaddingLeft = 0
        Me.EBProgramSize.PaddingRight = 0
        Me.EBProgramSize.PaddingTop = 0
        Me.EBProgramSize.SingleLineColor = System.Drawing.SystemColors.ControlDark
        Me.EBProgramSize.Text = "大小："
        Me.EBProgramSize.TextAlignment = System.Drawing.StringAlignment.Near
        Me.EBProgramSize.TextLineAlignment = System.Drawing.StringAlignment.Center
        Me.EBProgramSize.ThemeAware = True
        '
        'EBProgramInstallDate
        '
        Me.EBProgramInstallDate.BackColor = System.Drawing.Color.Empty
        Me.EBProgramInstallDate.BorderType = DevComponents.DotNetBar.eBorderType.None
        Me.EBProgramInstallDate.DividerStyle = False
        Me.EBProgramInstallDate.Font = Nothing
        Me.EBProgramInstallDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EBProgramInstallDate.Name = "EBProgramInstallDate"
        Me.EBProgramInstallDate.PaddingBottom = 0
        Me.EBProgramInstallDate.PaddingLeft = 0
        Me.EBProgramInstallDate.PaddingRight = 0
        Me.EBProgramInstallDate.PaddingTop = 0
        Me.EBProgramInstallDate.SingleLineColor = System.Drawing.SystemColors.ControlDark
        Me.EBProgramInstallDate.Text = "日期："
        Me.EBProgramInstallDate.TextAlignment = System.Drawing.StringAlignment.Near
        Me.EBProgramInstallDate.TextLineAlignment = System.Drawing.StringAlignment.Center
        Me.EBProgramInstallDate.ThemeAware = True
        '
        'EBDetails
        '
        Me.EBDetails.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.EBDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EBDetails.FontBold = True
        Me.EBDetails.ForeColor = System.Drawing.SystemColors.Highlight
        Me.EBDetails.HotFontUnderline = True
        Me.EBDetails.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.EBDetails.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.EBDetails.Name = "EBDetails"
        Me.EBDetails.Text = "详细信息"
        '
        'ExplorerBarGroupItem2
        '
        Me.ExplorerBarGroupItem2.BackgroundStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExplorerBarGroupItem2.BackgroundStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExplorerBarGroupItem2.BackgroundStyle.BorderColor.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem2.ExpandBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem2.ExpandBorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem2.Expanded = True
        Me.ExplorerBarGroupItem2.ExpandForeColor = System.Drawing.SystemColors.Highlight
        Me.ExplorerBarGroupItem2.ExpandHotBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem2.ExpandHotBorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem2.HeaderHotStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem2.HeaderHotStyle.BackColor2.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem2.HeaderHotStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem2.HeaderHotStyle.ForeColor.Color = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem2.HeaderStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem2.HeaderStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.ExplorerBarGroupItem2.HeaderStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem2.HeaderStyle.ForeColor.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem2.Name = "ExplorerBarGroupItem2"
        Me.ExplorerBarGroupItem2.Text = "选项"
        Me.ExplorerBarGroupItem2.ThemeAware = True
        '
        'ExplorerBarGroupItem3
        '
        Me.ExplorerBarGroupItem3.BackgroundStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExplorerBarGroupItem3.BackgroundStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExplorerBarGroupItem3.BackgroundStyle.BorderColor.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem3.ExpandBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem3.ExpandBorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem3.Expanded = True
        Me.ExplorerBarGroupItem3.ExpandForeColor = System.Drawing.SystemColors.Highlight
        Me.ExplorerBarGroupItem3.ExpandHotBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem3.ExpandHotBorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem3.HeaderHotStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem3.HeaderHotStyle.BackColor2.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem3.HeaderHotStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem3.HeaderHotStyle.ForeColor.Color = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem3.HeaderStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem3.HeaderStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.ExplorerBarGroupItem3.HeaderStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem3.HeaderStyle.ForeColor.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem3.Name = "ExplorerBarGroupItem3"
        Me.ExplorerBarGroupItem3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.EBTBIFind, Me.EBBIFind})
        Me.ExplorerBarGroupItem3.Text = "查找"
        Me.ExplorerBarGroupItem3.ThemeAware = True
        '
        'EBTBIFind
        '
        Me.EBTBIFind.AlwaysShowCaption = False
        Me.EBTBIFind.ControlText = ""
        Me.EBTBIFind.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.EBTBIFind.Name = "EBTBIFind"
        Me.EBTBIFind.RecentlyUsed = False
        Me.EBTBIFind.SelectedText = ""
        Me.EBTBIFind.SelectionLength = 0
        Me.EBTBIFind.SelectionStart = 0
        Me.EBTBIFind.TextBoxWidth = 64
        Me.EBTBIFind.ThemeAware = True
        '
        'EBBIFind
        '
        Me.EBBIFind.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.EBBIFind.CanCustomize = False
        Me.EBBIFind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EBBIFind.ForeColor = System.Drawing.SystemColors.Highlight
        Me.EBBIFind.HotFontUnderline = True
        Me.EBBIFind.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.EBBIFind.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.EBBIFind.Image = CType(resources.GetObject("EBBIFind.Image"), System.Drawing.Image)
        Me.EBBIFind.Name = "EBBIFind"
        Me.EBBIFind.Text = "查找"
        '
        'ExplorerBarGroupItem4
        '
        Me.ExplorerBarGroupItem4.BackgroundStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExplorerBarGroupItem4.BackgroundStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExplorerBarGroupItem4.BackgroundStyle.BorderColor.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem4.ExpandBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem4.ExpandBorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem4.Expanded = True
        Me.ExplorerBarGroupItem4.ExpandForeColor = System.Drawing.SystemColors.Highlight
        Me.ExplorerBarGroupItem4.ExpandHotBackColor = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem4.ExpandHotBorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem4.HeaderHotStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem4.HeaderHotStyle.BackColor2.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem4.HeaderHotStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem4.HeaderHotStyle.ForeColor.Color = System.Drawing.SystemColors.ActiveCaption
        Me.ExplorerBarGroupItem4.HeaderStyle.BackColor1.Color = System.Drawing.SystemColors.Window
        Me.ExplorerBarGroupItem4.HeaderStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.ExplorerBarGroupItem4.HeaderStyle.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBarGroupItem4.HeaderStyle.ForeColor.Color = System.Drawing.SystemColors.InactiveCaption
        Me.ExplorerBarGroupItem4.Name = "ExplorerBarGroupItem4"
        Me.ExplorerBarGroupItem4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem1, Me.LabelItem2, Me.LabelItem3, Me.EBBIRestoreComponent, Me.EBBIForceShowing})
        Me.ExplorerBarGroupItem4.Text = "组件"
        Me.ExplorerBarGroupItem4.ThemeAware = True
        '
        'LabelItem1
        '
        Me.LabelItem1.BackColor = System.Drawing.Color.Empty
        Me.LabelItem1.BorderType = DevComponents.DotNetBar.eBorderType.None
        Me.LabelItem1.DividerStyle = False
        Me.LabelItem1.Font = Nothing
        Me.LabelItem1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.PaddingBottom = 0
        Me.LabelItem1.PaddingLeft = 0
        Me.LabelItem1.PaddingRight = 0
        Me.LabelItem1.PaddingTop = 0
        Me.LabelItem1.SingleLineColor = System.Drawing.SystemColors.ControlDark
        Me.LabelItem1.Text = "  添加/删除Windows组件中隐藏"
        Me.LabelItem1.TextAlignment = System.Drawing.StringAlignment.Near
        Me.LabelItem1.TextLineAlignment = System.Drawing.StringAlignment.Center
        Me.LabelItem1.ThemeAware = True
        Me.LabelItem1.WordWrap = True
        '
        'LabelItem2
        '
        Me.LabelItem2.BackColor = System.Drawing.Color.Empty
        Me.LabelItem2.BorderType = DevComponents.DotNetBar.eBorderType.None
        Me.LabelItem2.DividerStyle = False
        Me.LabelItem2.Font = Nothing
        Me.LabelItem2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelItem2.Name = "LabelItem2"
        Me.LabelItem2.PaddingBottom = 0
        Me.LabelItem2.PaddingLeft = 0
        Me.LabelItem2.PaddingRight = 0
        Me.LabelItem2.PaddingTop = 0
        Me.LabelItem2.SingleLineColor = System.Drawing.SystemColors.ControlDark
        Me.LabelItem2.Text = "了一些可以删除的组件，在这您"
        Me.LabelItem2.TextAlignment = System.Drawing.StringAlignment.Near
        Me.LabelItem2.TextLineAlignment = System.Drawing.StringAlignment.Center
        Me.LabelItem2.ThemeAware = True
        '
        'LabelItem3
        '
        Me.LabelItem3.BackColor = System.Drawing.Color.Empty
        Me.LabelItem3.BorderType = DevComponents.DotNetBar.eBorderType.None
        Me.LabelItem3.DividerStyle = False
        Me.LabelItem3.Font = Nothing
        Me.LabelItem3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelItem3.Name = "LabelItem3"
        Me.LabelItem3.PaddingBottom = 0
        Me.LabelItem3.PaddingLeft = 0
        Me.LabelItem3.PaddingRight = 0
        Me.LabelItem3.PaddingTop = 0
        Me.LabelItem3.SingleLineColor = System.Drawing.SystemColors.ControlDark
        Me.LabelItem3.Text = "可以强制系统列出所有的组件。"
        Me.LabelItem3.TextAlignment = System.Drawing.StringAlignment.Near
        Me.LabelItem3.TextLineAlignment = System.Drawing.StringAlignment.Center
        Me.LabelItem3.ThemeAware = True
        '
        'EBBIRestoreComponent
        '
        Me.EBBIRestoreComponent.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.EBBIRestoreComponent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EBBIRestoreComponent.ForeColor = System.Drawing.SystemColors.Highlight
        Me.EBBIRestoreComponent.HotFontUnderline = True
        Me.EBBIRestoreComponent.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.EBBIRestoreComponent.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.EBBIRestoreComponent.Name = "EBBIRestoreComponent"
        Me.EBBIRestoreComponent.Text = "恢复默认"
        '
        'EBBIForceShowing
        '
        Me.EBBIForceShowing.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.EBBIForceShowing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EBBIForceShowing.ForeColor = System.Drawing.SystemColors.Highlight
        Me.EBBIForceShowing.HotFontUnderline = True
        Me.EBBIForceShowing.HotForeColor = System.Drawing.SystemColors.HotTrack
        Me.EBBIForceShowing.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.EBBIForceShowing.Name = "EBBIForceShowing"
        Me.EBBIForceShowing.Text = "强制显示所有组件"
        '
        'ExpandableSplitter1
        '
        Me.ExpandableSplitter1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.ExpandableSplitter1.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter1.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandableSplitter1.ExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.ExpandableSplitter1.ExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter1.ExpandLineColor = System.Drawing.SystemColors.ControlText
        Me.ExpandableSplitter1.ExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandableSplitter1.GripDarkColor = System.Drawing.SystemColors.ControlText
        Me.ExpandableSplitter1.GripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandableSplitter1.GripLightColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandableSplitter1.GripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExpandableSplitter1.HotBackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.ExpandableSplitter1.HotBackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.ExpandableSplitter1.HotBackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.ExpandableSplitter1.HotBackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.ExpandableSplitter1.HotExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.ExpandableSplitter1.HotExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter1.HotExpandLineColor = System.Drawing.SystemColors.ControlText
        Me.ExpandableSplitter1.HotExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandableSplitter1.HotGripDarkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.ExpandableSplitter1.HotGripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandableSplitter1.HotGripLightColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandableSplitter1.HotGripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExpandableSplitter1.Location = New System.Drawing.Point(203, 33)
        Me.ExpandableSplitter1.MinSize = 100
        Me.ExpandableSplitter1.Name = "ExpandableSplitter1"
        Me.ExpandableSplitter1.Size = New System.Drawing.Size(3, 513)
        Me.ExpandableSplitter1.TabIndex = 5
        Me.ExpandableSplitter1.TabStop = False
        '
        'PanelEx1
        '
        Me.PanelEx1.AntiAlias = True
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(206, 33)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(654, 24)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 10
        Me.PanelEx1.Text = "共有个安装程序"
        '
        'Timer1
        '
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(860, 568)
        Me.Controls.Add(Me.livUninstaller)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.ExpandableSplitter1)
        Me.Controls.Add(Me.ExplorerBar1)
        Me.Controls.Add(Me.barLeftDockSite)
        Me.Controls.Add(Me.barRightDockSite)
        Me.Controls.Add(Me.barTopDockSite)
        Me.Controls.Add(Me.barBottomDockSite)
        Me.Font = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExplorerBar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
