<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRepair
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkIconCache = New System.Windows.Forms.CheckBox
        Me.chkDriveIcon = New System.Windows.Forms.CheckBox
        Me.btnRepair = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(22, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "修理"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(42, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "修理系统图标"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkIconCache)
        Me.GroupBox1.Controls.Add(Me.chkDriveIcon)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(18, 86)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(478, 90)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "请选择要修理的项目"
        '
        'chkIconCache
        '
        Me.chkIconCache.Checked = True
        Me.chkIconCache.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIconCache.Location = New System.Drawing.Point(20, 24)
        Me.chkIconCache.Name = "chkIconCache"
        Me.chkIconCache.Size = New System.Drawing.Size(440, 22)
        Me.chkIconCache.TabIndex = 0
        Me.chkIconCache.Text = "重建图标缓存（图标显示错乱时使用，将重新启动资源管理器）"
        '
        'chkDriveIcon
        '
        Me.chkDriveIcon.Location = New System.Drawing.Point(20, 54)
        Me.chkDriveIcon.Name = "chkDriveIcon"
        Me.chkDriveIcon.Size = New System.Drawing.Size(440, 22)
        Me.chkDriveIcon.TabIndex = 1
        Me.chkDriveIcon.Text = "恢复所有驱动器的默认图标"
        '
        'btnRepair
        '
        Me.btnRepair.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRepair.Location = New System.Drawing.Point(402, 360)
        Me.btnRepair.Name = "btnRepair"
        Me.btnRepair.Size = New System.Drawing.Size(90, 24)
        Me.btnRepair.TabIndex = 1
        Me.btnRepair.Text = "修理"
        '
        'frmRepair
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(508, 392)
        Me.Controls.Add(Me.btnRepair)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmRepair"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmRepair"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIconCache As System.Windows.Forms.CheckBox
    Friend WithEvents chkDriveIcon As System.Windows.Forms.CheckBox
    Friend WithEvents btnRepair As System.Windows.Forms.Button
End Class
