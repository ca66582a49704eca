<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystem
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.livSystem = New System.Windows.Forms.ListView
        Me.ilSystem = New System.Windows.Forms.ImageList(Me.components)
        Me.ExplorerBar1 = New DevComponents.DotNetBar.ExplorerBar
        Me.ExplorerBarGroupItem1 = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.biChange = New DevComponents.DotNetBar.ButtonItem
        Me.biDefault = New DevComponents.DotNetBar.ButtonItem
        Me.biRename = New DevComponents.DotNetBar.ButtonItem
        Me.biDefaultName = New DevComponents.DotNetBar.ButtonItem
        Me.btnApply = New System.Windows.Forms.Button
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(22, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "系统图标"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(42, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "更改系统图标"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label14.Location = New System.Drawing.Point(18, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "在这里,您可以更改桌面及浏览器中系统图标的图标和名称."
        '
        'livSystem
        '
        Me.livSystem.HideSelection = False
        Me.livSystem.LargeImageList = Me.ilSystem
        Me.livSystem.Location = New System.Drawing.Point(16, 96)
        Me.livSystem.MultiSelect = False
        Me.livSystem.Name = "livSystem"
        Me.livSystem.Size = New System.Drawing.Size(304, 272)
        Me.livSystem.TabIndex = 0
        '
        'ilSystem
        '
        Me.ilSystem.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ilSystem.ImageSize = New System.Drawing.Size(32, 32)
        Me.ilSystem.TransparentColor = System.Drawing.Color.Transparent
        '
        'ExplorerBar1
        '
        Me.ExplorerBar1.BackColor = System.Drawing.Color.Transparent
        Me.ExplorerBar1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.ExplorerBar1.Groups.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ExplorerBarGroupItem1})
        Me.ExplorerBar1.Location = New System.Drawing.Point(332, 96)
        Me.ExplorerBar1.Name = "ExplorerBar1"
        Me.ExplorerBar1.Size = New System.Drawing.Size(144, 180)
        Me.ExplorerBar1.TabIndex = 1
        '
        'ExplorerBarGroupItem1
        '
        Me.ExplorerBarGroupItem1.ExpandButtonVisible = False
        Me.ExplorerBarGroupItem1.Expanded = True
        Me.ExplorerBarGroupItem1.Name = "ExplorerBarGroupItem1"
        Me.ExplorerBarGroupItem1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.biChange, Me.biDefault, Me.biRename, Me.biDefaultName})
        Me.ExplorerBarGroupItem1.Text = "任务"
        '
        'biChange
        '
        Me.biChange.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biChange.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biChange.Name = "biChange"
        Me.biChange.Text = "更改图标..."
        '
        'biDefault
        '
        Me.biDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biDefault.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biDefault.Name = "biDefault"
        Me.biDefault.Text = "恢复默认图标"
        '
        'biRename
        '
        Me.biRename.BeginGroup = True
        Me.biRename.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biRename.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biRename.Name = "biRename"
        Me.biRename.Text = "重命名..."
        '
        'biDefaultName
        '
        Me.biDefaultName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.biDefaultName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.biDefaultName.Name = "biDefaultName"
        Me.biDefaultName.Text = "恢复默认名称"
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(384, 345)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(92, 23)
        Me.btnApply.TabIndex = 2
        Me.btnApply.Text = "应用"
        '
        'frmSystem
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(508, 392)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.ExplorerBar1)
        Me.Controls.Add(Me.livSystem)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSystem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmSystem"
        CType(Me.ExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents livSystem As System.Windows.Forms.ListView
    Friend WithEvents ilSystem As System.Windows.Forms.ImageList
    Friend WithEvents ExplorerBar1 As DevComponents.DotNetBar.ExplorerBar
    Friend WithEvents ExplorerBarGroupItem1 As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents biChange As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents biDefault As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents biRename As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents biDefaultName As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnApply As System.Windows.Forms.Button
End Class
