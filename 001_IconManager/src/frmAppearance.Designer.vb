<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppearance
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnRestoreSpacing = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudIconVerticalspacing = New System.Windows.Forms.NumericUpDown()
        Me.nudHorizontalSpacing = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbIconSize = New System.Windows.Forms.TrackBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.livAppearance = New System.Windows.Forms.ListView()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudIconVerticalspacing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHorizontalSpacing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.tbIconSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnRestoreSpacing)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.nudIconVerticalspacing)
        Me.GroupBox2.Controls.Add(Me.nudHorizontalSpacing)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(256, 198)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(238, 115)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "指定图标间距"
        '
        'btnRestoreSpacing
        '
        Me.btnRestoreSpacing.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRestoreSpacing.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRestoreSpacing.Location = New System.Drawing.Point(135, 80)
        Me.btnRestoreSpacing.Name = "btnRestoreSpacing"
        Me.btnRestoreSpacing.Size = New System.Drawing.Size(81, 23)
        Me.btnRestoreSpacing.TabIndex = 11
        Me.btnRestoreSpacing.Text = "恢复默认值"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(142, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 17)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "垂直"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(48, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 17)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "水平"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(191, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "像素"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(103, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "x"
        '
        'nudIconVerticalspacing
        '
        Me.nudIconVerticalspacing.Location = New System.Drawing.Point(130, 44)
        Me.nudIconVerticalspacing.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudIconVerticalspacing.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudIconVerticalspacing.Name = "nudIconVerticalspacing"
        Me.nudIconVerticalspacing.Size = New System.Drawing.Size(52, 21)
        Me.nudIconVerticalspacing.TabIndex = 6
        Me.nudIconVerticalspacing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudIconVerticalspacing.Value = New Decimal(New Integer() {43, 0, 0, 0})
        '
        'nudHorizontalSpacing
        '
        Me.nudHorizontalSpacing.Location = New System.Drawing.Point(39, 43)
        Me.nudHorizontalSpacing.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudHorizontalSpacing.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudHorizontalSpacing.Name = "nudHorizontalSpacing"
        Me.nudHorizontalSpacing.Size = New System.Drawing.Size(52, 21)
        Me.nudHorizontalSpacing.TabIndex = 5
        Me.nudHorizontalSpacing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudHorizontalSpacing.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbIconSize)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(256, 86)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(238, 100)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "更改图标尺寸 (正常为32 x 32 像素)"
        '
        'tbIconSize
        '
        Me.tbIconSize.AutoSize = False
        Me.tbIconSize.Location = New System.Drawing.Point(14, 52)
        Me.tbIconSize.Maximum = 6
        Me.tbIconSize.Minimum = 2
        Me.tbIconSize.Name = "tbIconSize"
        Me.tbIconSize.Size = New System.Drawing.Size(211, 45)
        Me.tbIconSize.TabIndex = 2
        Me.tbIconSize.Value = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(18, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "小"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(104, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "正常"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(202, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "大"
        '
        'livAppearance
        '
        Me.livAppearance.BackColor = System.Drawing.Color.White
        Me.livAppearance.Location = New System.Drawing.Point(14, 84)
        Me.livAppearance.Name = "livAppearance"
        Me.livAppearance.Size = New System.Drawing.Size(231, 273)
        Me.livAppearance.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label8.Location = New System.Drawing.Point(42, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 18)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "改变图标尺寸及间距"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label9.Location = New System.Drawing.Point(22, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 19)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "图标外观"
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(386, 344)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(92, 23)
        Me.btnApply.TabIndex = 13
        Me.btnApply.Text = "应用"
        '
        'frmAppearance
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(508, 392)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.livAppearance)
        Me.Font = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAppearance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmAppearance"
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.nudIconVerticalspacing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHorizontalSpacing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.tbIconSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRestoreSpacing As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudIconVerticalspacing As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudHorizontalSpacing As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tbIconSize As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents livAppearance As System.Windows.Forms.ListView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
End Class
