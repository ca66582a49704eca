<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTweak
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents livDesktopSystemIcon As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CHClassName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHClass As System.Windows.Forms.ColumnHeader
    Friend WithEvents radMyDoc As System.Windows.Forms.RadioButton
    Friend WithEvents radMyComputer As System.Windows.Forms.RadioButton
    Friend WithEvents btnTweakOK As System.Windows.Forms.Button
    
    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.livDesktopSystemIcon = New System.Windows.Forms.ListView
        Me.CHClassName = New System.Windows.Forms.ColumnHeader
        Me.CHClass = New System.Windows.Forms.ColumnHeader
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.radMyComputer = New System.Windows.Forms.RadioButton
        Me.radMyDoc = New System.Windows.Forms.RadioButton
        Me.btnTweakOK = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.livDesktopSystemIcon)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(18, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(478, 150)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "显示/隐藏桌面上的系统图标（带勾的表示显示）"
        '
        'livDesktopSystemIcon
        '
        Me.livDesktopSystemIcon.CheckBoxes = True
        Me.livDesktopSystemIcon.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHClassName, Me.CHClass})
        Me.livDesktopSystemIcon.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.livDesktopSystemIcon.Location = New System.Drawing.Point(17, 22)
        Me.livDesktopSystemIcon.MultiSelect = False
        Me.livDesktopSystemIcon.Name = "livDesktopSystemIcon"
        Me.livDesktopSystemIcon.Size = New System.Drawing.Size(442, 114)
        Me.livDesktopSystemIcon.SmallImageList = Me.ImageList1
        Me.livDesktopSystemIcon.TabIndex = 0
        Me.livDesktopSystemIcon.View = System.Windows.Forms.View.Details
        '
        'CHClassName
        '
        Me.CHClassName.Text = ""
        Me.CHClassName.Width = 406
        '
        'CHClass
        '
        Me.CHClass.Text = ""
        Me.CHClass.Width = 0
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.radMyComputer)
        Me.GroupBox2.Controls.Add(Me.radMyDoc)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(18, 182)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(478, 60)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "在桌面上及浏览器中显示的第一个图标"
        '
        'radMyComputer
        '
        Me.radMyComputer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radMyComputer.Location = New System.Drawing.Point(297, 26)
        Me.radMyComputer.Name = "radMyComputer"
        Me.radMyComputer.Size = New System.Drawing.Size(79, 20)
        Me.radMyComputer.TabIndex = 1
        Me.radMyComputer.Text = "我的电脑"
        '
        'radMyDoc
        '
        Me.radMyDoc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radMyDoc.Location = New System.Drawing.Point(90, 26)
        Me.radMyDoc.Name = "radMyDoc"
        Me.radMyDoc.Size = New System.Drawing.Size(88, 20)
        Me.radMyDoc.TabIndex = 0
        Me.radMyDoc.Text = "我的文档"
        '
        'btnTweakOK
        '
        Me.btnTweakOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnTweakOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTweakOK.Location = New System.Drawing.Point(402, 360)
        Me.btnTweakOK.Name = "btnTweakOK"
        Me.btnTweakOK.Size = New System.Drawing.Size(90, 24)
        Me.btnTweakOK.TabIndex = 2
        Me.btnTweakOK.Text = "确定"
        '
        'frmTweak
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(508, 392)
        Me.Controls.Add(Me.btnTweakOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmTweak"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmAppearance"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
