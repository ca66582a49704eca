Partial Class frmShutDownMain
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器需要它。
    Friend WithEvents AdvancedWizard1 As ScbSoftware.Windows.Forms.AdvancedWizard
    Friend WithEvents PageCreateView As ScbSoftware.Windows.Forms.WizardPage
    Friend WithEvents radCreateTask As System.Windows.Forms.RadioButton
    Friend WithEvents PageShutdownType As ScbSoftware.Windows.Forms.WizardPage
    Friend WithEvents PageShutdownDate As ScbSoftware.Windows.Forms.WizardPage
    Friend WithEvents PageConfirm As ScbSoftware.Windows.Forms.WizardPage
    Friend WithEvents PageFinish As ScbSoftware.Windows.Forms.WizardPage
    Friend WithEvents PageTaskSettings As ScbSoftware.Windows.Forms.WizardPage
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PageView As ScbSoftware.Windows.Forms.WizardPage
    Friend WithEvents livTaskList As System.Windows.Forms.ListView
    Friend WithEvents CHName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHNextRunTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHApplication As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents btnDelTask As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblTaskSettings As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents grbRemembrancer As System.Windows.Forms.GroupBox
    Friend WithEvents txtRemembrancer As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents nudRemainSecond As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkEnableRemain As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents radRemembrancer As System.Windows.Forms.RadioButton
    Friend WithEvents radST As System.Windows.Forms.RadioButton
    Friend WithEvents grbShutdownType As System.Windows.Forms.GroupBox
    Friend WithEvents RBPoweroff As System.Windows.Forms.RadioButton
    Friend WithEvents RBShutdown As System.Windows.Forms.RadioButton
    Friend WithEvents RBSuspend As System.Windows.Forms.RadioButton
    Friend WithEvents RBHibernate As System.Windows.Forms.RadioButton
    Friend WithEvents RBLogoff As System.Windows.Forms.RadioButton
    Friend WithEvents RBReboot As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents clbMonthDay As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbWeekDay As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudWeek As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents grbInterval As System.Windows.Forms.GroupBox
    Friend WithEvents radMonth As System.Windows.Forms.RadioButton
    Friend WithEvents radWeek As System.Windows.Forms.RadioButton
    Friend WithEvents radDay As System.Windows.Forms.RadioButton
    Friend WithEvents radRunOnce As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDateSettings As System.Windows.Forms.Label
    Friend WithEvents lblShutdownType As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txtTaskName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents nudTipSTSec As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkTipSTSec As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents radRunApp As System.Windows.Forms.RadioButton
    Friend WithEvents grbRunApp As System.Windows.Forms.GroupBox
    Friend WithEvents btnOpenFile As System.Windows.Forms.Button
    Friend WithEvents txtRunApp As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents radViewTask As System.Windows.Forms.RadioButton
    Friend WithEvents radAppShutdown As System.Windows.Forms.RadioButton
    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意：以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmShutDownMain))
        Me.AdvancedWizard1 = New ScbSoftware.Windows.Forms.AdvancedWizard
        Me.PageCreateView = New ScbSoftware.Windows.Forms.WizardPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.radAppShutdown = New System.Windows.Forms.RadioButton
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.radViewTask = New System.Windows.Forms.RadioButton
        Me.radCreateTask = New System.Windows.Forms.RadioButton
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PageView = New ScbSoftware.Windows.Forms.WizardPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.livTaskList = New System.Windows.Forms.ListView
        Me.CHName = New System.Windows.Forms.ColumnHeader
        Me.CHNextRunTime = New System.Windows.Forms.ColumnHeader
        Me.CHApplication = New System.Windows.Forms.ColumnHeader
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRun = New System.Windows.Forms.Button
        Me.btnDelTask = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblTaskSettings = New System.Windows.Forms.Label
        Me.PageShutdownType = New ScbSoftware.Windows.Forms.WizardPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.radRunApp = New System.Windows.Forms.RadioButton
        Me.grbRunApp = New System.Windows.Forms.GroupBox
        Me.btnOpenFile = New System.Windows.Forms.Button
        Me.txtRunApp = New System.Windows.Forms.TextBox
        Me.grbRemembrancer = New System.Windows.Forms.GroupBox
        Me.txtRemembrancer = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.nudRemainSecond = New System.Windows.Forms.NumericUpDown
        Me.chkEnableRemain = New System.Windows.Forms.CheckBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.radRemembrancer = New System.Windows.Forms.RadioButton
        Me.radST = New System.Windows.Forms.RadioButton
        Me.grbShutdownType = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.nudTipSTSec = New System.Windows.Forms.NumericUpDown
        Me.chkTipSTSec = New System.Windows.Forms.CheckBox
        Me.RBPoweroff = New System.Windows.Forms.RadioButton
        Me.RBShutdown = New System.Windows.Forms.RadioButton
        Me.RBSuspend = New System.Windows.Forms.RadioButton
        Me.RBHibernate = New System.Windows.Forms.RadioButton
        Me.RBLogoff = New System.Windows.Forms.RadioButton
        Me.RBReboot = New System.Windows.Forms.RadioButton
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PageTaskSettings = New ScbSoftware.Windows.Forms.WizardPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtTaskName = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.PageConfirm = New ScbSoftware.Windows.Forms.WizardPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblDateSettings = New System.Windows.Forms.Label
        Me.lblShutdownType = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.PageShutdownDate = New ScbSoftware.Windows.Forms.WizardPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.clbMonthDay = New System.Windows.Forms.CheckedListBox
        Me.clbWeekDay = New System.Windows.Forms.CheckedListBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudWeek = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.grbInterval = New System.Windows.Forms.GroupBox
        Me.radMonth = New System.Windows.Forms.RadioButton
        Me.radWeek = New System.Windows.Forms.RadioButton
        Me.radDay = New System.Windows.Forms.RadioButton
        Me.radRunOnce = New System.Windows.Forms.RadioButton
        Me.PageFinish = New ScbSoftware.Windows.Forms.WizardPage
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.AdvancedWizard1.SuspendLayout()
        Me.PageCreateView.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PageView.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PageShutdownType.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.grbRunApp.SuspendLayout()
        Me.grbRemembrancer.SuspendLayout()
        CType(Me.nudRemainSecond, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbShutdownType.SuspendLayout()
        CType(Me.nudTipSTSec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageTaskSettings.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.PageConfirm.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PageShutdownDate.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.nudWeek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbInterval.SuspendLayout()
        Me.PageFinish.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'AdvancedWizard1
        '
        Me.AdvancedWizard1.BackButtonEnabled = False
        Me.AdvancedWizard1.BackButtonText = "< 后退"
        Me.AdvancedWizard1.ButtonLayout = ScbSoftware.Windows.Forms.ButtonLayoutKind.Default
        Me.AdvancedWizard1.CancelButtonText = "退出"
        Me.AdvancedWizard1.Controls.Add(Me.PageCreateView)
        Me.AdvancedWizard1.Controls.Add(Me.PageView)
        Me.AdvancedWizard1.Controls.Add(Me.PageShutdownType)
        Me.AdvancedWizard1.Controls.Add(Me.PageTaskSettings)
        Me.AdvancedWizard1.Controls.Add(Me.PageConfirm)
        Me.AdvancedWizard1.Controls.Add(Me.PageShutdownDate)
        Me.AdvancedWizard1.Controls.Add(Me.PageFinish)
        Me.AdvancedWizard1.CurrentPageIsFinishPage = False
        Me.AdvancedWizard1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdvancedWizard1.FinishButton = False
        Me.AdvancedWizard1.FinishButtonEnabled = True
        Me.AdvancedWizard1.FinishButtonText = "完成"
        Me.AdvancedWizard1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.AdvancedWizard1.HelpButton = False
        Me.AdvancedWizard1.HelpButtonText = "&Help"
        Me.AdvancedWizard1.Location = New System.Drawing.Point(0, 0)
        Me.AdvancedWizard1.Name = "AdvancedWizard1"
        Me.AdvancedWizard1.NextButtonEnabled = True
        Me.AdvancedWizard1.NextButtonText = "Next >"
        Me.AdvancedWizard1.ProcessKeys = False
        Me.AdvancedWizard1.Size = New System.Drawing.Size(513, 319)
        Me.AdvancedWizard1.TabIndex = 0
        Me.AdvancedWizard1.WizardPages.Add(Me.PageCreateView)
        Me.AdvancedWizard1.WizardPages.Add(Me.PageView)
        Me.AdvancedWizard1.WizardPages.Add(Me.PageShutdownType)
        Me.AdvancedWizard1.WizardPages.Add(Me.PageShutdownDate)
        Me.AdvancedWizard1.WizardPages.Add(Me.PageConfirm)
        Me.AdvancedWizard1.WizardPages.Add(Me.PageTaskSettings)
        Me.AdvancedWizard1.WizardPages.Add(Me.PageFinish)
        '
        'PageCreateView
        '
        Me.PageCreateView.BackColor = System.Drawing.SystemColors.Control
        Me.PageCreateView.Controls.Add(Me.Panel1)
        Me.PageCreateView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageCreateView.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.PageCreateView.Header = True
        Me.PageCreateView.HeaderBackgroundColor = System.Drawing.SystemColors.Highlight
        Me.PageCreateView.HeaderFont = New System.Drawing.Font("Tahoma", 11.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PageCreateView.HeaderImage = CType(resources.GetObject("PageCreateView.HeaderImage"), System.Drawing.Image)
        Me.PageCreateView.HeaderImageVisible = True
        Me.PageCreateView.HeaderTitle = "欢迎使用WinXP总管 - 自动关机及提醒"
        Me.PageCreateView.Location = New System.Drawing.Point(0, 0)
        Me.PageCreateView.Name = "PageCreateView"
        Me.PageCreateView.PreviousPage = 0
        Me.PageCreateView.Size = New System.Drawing.Size(513, 279)
        Me.PageCreateView.SubTitle = "创建、查看关机或提醒任务计划"
        Me.PageCreateView.SubTitleFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PageCreateView.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.radAppShutdown)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.radViewTask)
        Me.Panel1.Controls.Add(Me.radCreateTask)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(513, 279)
        Me.Panel1.TabIndex = 2
        '
        'radAppShutdown
        '
        Me.radAppShutdown.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radAppShutdown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radAppShutdown.Location = New System.Drawing.Point(128, 223)
        Me.radAppShutdown.Name = "radAppShutdown"
        Me.radAppShutdown.Size = New System.Drawing.Size(193, 24)
        Me.radAppShutdown.TabIndex = 4
        Me.radAppShutdown.Text = "监视程序运行状态的自动关机"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(82, 218)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 5
        Me.PictureBox6.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(82, 98)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'radViewTask
        '
        Me.radViewTask.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radViewTask.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radViewTask.Location = New System.Drawing.Point(128, 162)
        Me.radViewTask.Name = "radViewTask"
        Me.radViewTask.Size = New System.Drawing.Size(298, 24)
        Me.radViewTask.TabIndex = 1
        Me.radViewTask.Text = "查看存在的定时关机、提醒或运行程序的任务计划"
        '
        'radCreateTask
        '
        Me.radCreateTask.Checked = True
        Me.radCreateTask.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radCreateTask.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radCreateTask.Location = New System.Drawing.Point(128, 101)
        Me.radCreateTask.Name = "radCreateTask"
        Me.radCreateTask.Size = New System.Drawing.Size(290, 24)
        Me.radCreateTask.TabIndex = 1
        Me.radCreateTask.TabStop = True
        Me.radCreateTask.Text = "创建一个定时关机、提醒或运行程序的任务计划"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(82, 158)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox4.TabStop = False
        '
        'PageView
        '
        Me.PageView.Controls.Add(Me.Panel2)
        Me.PageView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageView.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.PageView.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.PageView.Header = True
        Me.PageView.HeaderBackgroundColor = System.Drawing.SystemColors.Highlight
        Me.PageView.HeaderFont = New System.Drawing.Font("Tahoma", 11.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PageView.HeaderImage = CType(resources.GetObject("PageView.HeaderImage"), System.Drawing.Image)
        Me.PageView.HeaderImageVisible = True
        Me.PageView.HeaderTitle = "欢迎使用WinXP总管 - 自动关机及提醒"
        Me.PageView.Location = New System.Drawing.Point(0, 0)
        Me.PageView.Name = "PageView"
        Me.PageView.PreviousPage = 0
        Me.PageView.Size = New System.Drawing.Size(513, 279)
        Me.PageView.SubTitle = "查看系统任务计划"
        Me.PageView.SubTitleFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PageView.TabIndex = 7
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.livTaskList)
        Me.Panel2.Controls.Add(Me.btnRun)
        Me.Panel2.Controls.Add(Me.btnDelTask)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.lblTaskSettings)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(513, 279)
        Me.Panel2.TabIndex = 6
        '
        'livTaskList
        '
        Me.livTaskList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHName, Me.CHNextRunTime, Me.CHApplication})
        Me.livTaskList.FullRowSelect = True
        Me.livTaskList.Location = New System.Drawing.Point(9, 80)
        Me.livTaskList.MultiSelect = False
        Me.livTaskList.Name = "livTaskList"
        Me.livTaskList.Size = New System.Drawing.Size(490, 134)
        Me.livTaskList.SmallImageList = Me.ImageList1
        Me.livTaskList.TabIndex = 1
        Me.livTaskList.View = System.Windows.Forms.View.Details
        '
        'CHName
        '
        Me.CHName.Text = "任务名称"
        Me.CHName.Width = 160
        '
        'CHNextRunTime
        '
        Me.CHNextRunTime.Text = "下次运行时间"
        Me.CHNextRunTime.Width = 120
        '
        'CHApplication
        '
        Me.CHApplication.Text = "应用程序"
        Me.CHApplication.Width = 190
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnRun
        '
        Me.btnRun.Enabled = False
        Me.btnRun.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRun.Location = New System.Drawing.Point(348, 247)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(72, 23)
        Me.btnRun.TabIndex = 14
        Me.btnRun.Text = "运行"
        '
        'btnDelTask
        '
        Me.btnDelTask.Enabled = False
        Me.btnDelTask.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelTask.Location = New System.Drawing.Point(426, 247)
        Me.btnDelTask.Name = "btnDelTask"
        Me.btnDelTask.Size = New System.Drawing.Size(72, 23)
        Me.btnDelTask.TabIndex = 13
        Me.btnDelTask.Text = "删除"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(9, 219)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 17)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "启动日期设置："
        '
        'lblTaskSettings
        '
        Me.lblTaskSettings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTaskSettings.Location = New System.Drawing.Point(103, 219)
        Me.lblTaskSettings.Name = "lblTaskSettings"
        Me.lblTaskSettings.Size = New System.Drawing.Size(394, 16)
        Me.lblTaskSettings.TabIndex = 5
        '
        'PageShutdownType
        '
        Me.PageShutdownType.Controls.Add(Me.Panel3)
        Me.PageShutdownType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageShutdownType.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.PageShutdownType.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.PageShutdownType.Header = False
        Me.PageShutdownType.HeaderBackgroundColor = System.Drawing.SystemColors.Highlight
        Me.PageShutdownType.HeaderFont = New System.Drawing.Font("Tahoma", 11.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PageShutdownType.HeaderImage = CType(resources.GetObject("PageShutdownType.HeaderImage"), System.Drawing.Image)
        Me.PageShutdownType.HeaderImageVisible = True
        Me.PageShutdownType.HeaderTitle = "欢迎使用WinXP总管 - 自动关机及提醒"
        Me.PageShutdownType.Location = New System.Drawing.Point(0, 0)
        Me.PageShutdownType.Name = "PageShutdownType"
        Me.PageShutdownType.PreviousPage = 0
        Me.PageShutdownType.Size = New System.Drawing.Size(513, 279)
        Me.PageShutdownType.SubTitle = "设置关机或提醒类型"
        Me.PageShutdownType.SubTitleFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PageShutdownType.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Window
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.PictureBox5)
        Me.Panel3.Controls.Add(Me.radRunApp)
        Me.Panel3.Controls.Add(Me.grbRunApp)
        Me.Panel3.Controls.Add(Me.grbRemembrancer)
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Controls.Add(Me.radRemembrancer)
        Me.Panel3.Controls.Add(Me.radST)
        Me.Panel3.Controls.Add(Me.grbShutdownType)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(513, 279)
        Me.Panel3.TabIndex = 3
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(22, 228)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 83
        Me.PictureBox5.TabStop = False
        '
        'radRunApp
        '
        Me.radRunApp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radRunApp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radRunApp.Location = New System.Drawing.Point(62, 232)
        Me.radRunApp.Name = "radRunApp"
        Me.radRunApp.Size = New System.Drawing.Size(71, 22)
        Me.radRunApp.TabIndex = 82
        Me.radRunApp.Text = "运行程序"
        '
        'grbRunApp
        '
        Me.grbRunApp.Controls.Add(Me.btnOpenFile)
        Me.grbRunApp.Controls.Add(Me.txtRunApp)
        Me.grbRunApp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbRunApp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grbRunApp.Location = New System.Drawing.Point(139, 216)
        Me.grbRunApp.Name = "grbRunApp"
        Me.grbRunApp.Size = New System.Drawing.Size(360, 51)
        Me.grbRunApp.TabIndex = 81
        Me.grbRunApp.TabStop = False
        '
        'btnOpenFile
        '
        Me.btnOpenFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenFile.Location = New System.Drawing.Point(304, 20)
        Me.btnOpenFile.Name = "btnOpenFile"
        Me.btnOpenFile.Size = New System.Drawing.Size(44, 20)
        Me.btnOpenFile.TabIndex = 1
        Me.btnOpenFile.Text = "..."
        '
        'txtRunApp
        '
        Me.txtRunApp.Location = New System.Drawing.Point(10, 18)
        Me.txtRunApp.Name = "txtRunApp"
        Me.txtRunApp.Size = New System.Drawing.Size(281, 21)
        Me.txtRunApp.TabIndex = 0
        Me.txtRunApp.Text = ""
        '
        'grbRemembrancer
        '
        Me.grbRemembrancer.Controls.Add(Me.txtRemembrancer)
        Me.grbRemembrancer.Controls.Add(Me.Label13)
        Me.grbRemembrancer.Controls.Add(Me.nudRemainSecond)
        Me.grbRemembrancer.Controls.Add(Me.chkEnableRemain)
        Me.grbRemembrancer.Enabled = False
        Me.grbRemembrancer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbRemembrancer.Location = New System.Drawing.Point(139, 108)
        Me.grbRemembrancer.Name = "grbRemembrancer"
        Me.grbRemembrancer.Size = New System.Drawing.Size(360, 104)
        Me.grbRemembrancer.TabIndex = 80
        Me.grbRemembrancer.TabStop = False
        '
        'txtRemembrancer
        '
        Me.txtRemembrancer.Location = New System.Drawing.Point(8, 14)
        Me.txtRemembrancer.Multiline = True
        Me.txtRemembrancer.Name = "txtRemembrancer"
        Me.txtRemembrancer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemembrancer.Size = New System.Drawing.Size(341, 59)
        Me.txtRemembrancer.TabIndex = 67
        Me.txtRemembrancer.Text = "[在这里添写提醒文本]"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(196, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 17)
        Me.Label13.TabIndex = 72
        Me.Label13.Text = "秒"
        '
        'nudRemainSecond
        '
        Me.nudRemainSecond.Location = New System.Drawing.Point(142, 78)
        Me.nudRemainSecond.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.nudRemainSecond.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudRemainSecond.Name = "nudRemainSecond"
        Me.nudRemainSecond.Size = New System.Drawing.Size(51, 21)
        Me.nudRemainSecond.TabIndex = 71
        Me.nudRemainSecond.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudRemainSecond.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'chkEnableRemain
        '
        Me.chkEnableRemain.Checked = True
        Me.chkEnableRemain.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnableRemain.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableRemain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEnableRemain.Location = New System.Drawing.Point(24, 76)
        Me.chkEnableRemain.Name = "chkEnableRemain"
        Me.chkEnableRemain.Size = New System.Drawing.Size(124, 24)
        Me.chkEnableRemain.TabIndex = 73
        Me.chkEnableRemain.Text = "打开提醒持续时间"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(22, 132)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 79
        Me.PictureBox3.TabStop = False
        '
        'radRemembrancer
        '
        Me.radRemembrancer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radRemembrancer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radRemembrancer.Location = New System.Drawing.Point(62, 136)
        Me.radRemembrancer.Name = "radRemembrancer"
        Me.radRemembrancer.Size = New System.Drawing.Size(70, 24)
        Me.radRemembrancer.TabIndex = 77
        Me.radRemembrancer.Text = "定时提醒"
        '
        'radST
        '
        Me.radST.Checked = True
        Me.radST.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radST.Location = New System.Drawing.Point(62, 36)
        Me.radST.Name = "radST"
        Me.radST.Size = New System.Drawing.Size(72, 19)
        Me.radST.TabIndex = 76
        Me.radST.TabStop = True
        Me.radST.Text = "定时关机"
        '
        'grbShutdownType
        '
        Me.grbShutdownType.Controls.Add(Me.Label11)
        Me.grbShutdownType.Controls.Add(Me.nudTipSTSec)
        Me.grbShutdownType.Controls.Add(Me.chkTipSTSec)
        Me.grbShutdownType.Controls.Add(Me.RBPoweroff)
        Me.grbShutdownType.Controls.Add(Me.RBShutdown)
        Me.grbShutdownType.Controls.Add(Me.RBSuspend)
        Me.grbShutdownType.Controls.Add(Me.RBHibernate)
        Me.grbShutdownType.Controls.Add(Me.RBLogoff)
        Me.grbShutdownType.Controls.Add(Me.RBReboot)
        Me.grbShutdownType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbShutdownType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grbShutdownType.Location = New System.Drawing.Point(139, 6)
        Me.grbShutdownType.Name = "grbShutdownType"
        Me.grbShutdownType.Size = New System.Drawing.Size(360, 98)
        Me.grbShutdownType.TabIndex = 75
        Me.grbShutdownType.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(126, 70)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 17)
        Me.Label11.TabIndex = 75
        Me.Label11.Text = "秒提示关机"
        '
        'nudTipSTSec
        '
        Me.nudTipSTSec.Location = New System.Drawing.Point(72, 68)
        Me.nudTipSTSec.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.nudTipSTSec.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudTipSTSec.Name = "nudTipSTSec"
        Me.nudTipSTSec.Size = New System.Drawing.Size(51, 21)
        Me.nudTipSTSec.TabIndex = 74
        Me.nudTipSTSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudTipSTSec.Value = New Decimal(New Integer() {180, 0, 0, 0})
        '
        'chkTipSTSec
        '
        Me.chkTipSTSec.Checked = True
        Me.chkTipSTSec.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTipSTSec.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTipSTSec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTipSTSec.Location = New System.Drawing.Point(24, 66)
        Me.chkTipSTSec.Name = "chkTipSTSec"
        Me.chkTipSTSec.Size = New System.Drawing.Size(48, 24)
        Me.chkTipSTSec.TabIndex = 76
        Me.chkTipSTSec.Text = "提前"
        '
        'RBPoweroff
        '
        Me.RBPoweroff.Checked = True
        Me.RBPoweroff.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBPoweroff.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.RBPoweroff.Location = New System.Drawing.Point(20, 16)
        Me.RBPoweroff.Name = "RBPoweroff"
        Me.RBPoweroff.Size = New System.Drawing.Size(68, 18)
        Me.RBPoweroff.TabIndex = 0
        Me.RBPoweroff.TabStop = True
        Me.RBPoweroff.Text = "关闭电源"
        Me.RBPoweroff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.RBPoweroff, "关闭系统并关闭电源(主板为ATX).")
        '
        'RBShutdown
        '
        Me.RBShutdown.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBShutdown.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.RBShutdown.Location = New System.Drawing.Point(152, 16)
        Me.RBShutdown.Name = "RBShutdown"
        Me.RBShutdown.Size = New System.Drawing.Size(71, 18)
        Me.RBShutdown.TabIndex = 5
        Me.RBShutdown.Text = "关闭系统"
        Me.RBShutdown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.RBShutdown, "仅关闭 Windows.")
        '
        'RBSuspend
        '
        Me.RBSuspend.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBSuspend.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.RBSuspend.Location = New System.Drawing.Point(272, 40)
        Me.RBSuspend.Name = "RBSuspend"
        Me.RBSuspend.Size = New System.Drawing.Size(45, 18)
        Me.RBSuspend.TabIndex = 4
        Me.RBSuspend.Text = "待机"
        Me.RBSuspend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.RBSuspend, "将您的计算机处于低功耗状态,这样您就能快速地恢复您的 Windows 会话.")
        '
        'RBHibernate
        '
        Me.RBHibernate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBHibernate.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.RBHibernate.Location = New System.Drawing.Point(152, 40)
        Me.RBHibernate.Name = "RBHibernate"
        Me.RBHibernate.Size = New System.Drawing.Size(45, 18)
        Me.RBHibernate.TabIndex = 3
        Me.RBHibernate.Text = "休眠"
        Me.RBHibernate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.RBHibernate, "将您当前的桌面状态保存到硬盘上,这样就能从您离开的地方恢复,然后关闭您的计算机.")
        '
        'RBLogoff
        '
        Me.RBLogoff.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBLogoff.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.RBLogoff.Location = New System.Drawing.Point(20, 40)
        Me.RBLogoff.Name = "RBLogoff"
        Me.RBLogoff.Size = New System.Drawing.Size(46, 18)
        Me.RBLogoff.TabIndex = 2
        Me.RBLogoff.Text = "注销"
        Me.RBLogoff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.RBLogoff, "关闭您的程序并结束您的 Windows 会话.")
        '
        'RBReboot
        '
        Me.RBReboot.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBReboot.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.RBReboot.Location = New System.Drawing.Point(272, 16)
        Me.RBReboot.Name = "RBReboot"
        Me.RBReboot.Size = New System.Drawing.Size(69, 18)
        Me.RBReboot.TabIndex = 1
        Me.RBReboot.Text = "重新启动"
        Me.RBReboot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.RBReboot, "关闭并重新启动 Windows.")
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(22, 30)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 78
        Me.PictureBox2.TabStop = False
        '
        'PageTaskSettings
        '
        Me.PageTaskSettings.Controls.Add(Me.Panel6)
        Me.PageTaskSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageTaskSettings.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.PageTaskSettings.Header = True
        Me.PageTaskSettings.HeaderBackgroundColor = System.Drawing.SystemColors.Highlight
        Me.PageTaskSettings.HeaderFont = New System.Drawing.Font("Tahoma", 11.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PageTaskSettings.HeaderImage = CType(resources.GetObject("PageTaskSettings.HeaderImage"), System.Drawing.Image)
        Me.PageTaskSettings.HeaderImageVisible = True
        Me.PageTaskSettings.HeaderTitle = "欢迎使用WinXP总管 - 自动关机及提醒"
        Me.PageTaskSettings.Location = New System.Drawing.Point(0, 0)
        Me.PageTaskSettings.Name = "PageTaskSettings"
        Me.PageTaskSettings.PreviousPage = 0
        Me.PageTaskSettings.Size = New System.Drawing.Size(513, 279)
        Me.PageTaskSettings.SubTitle = "设置任务计划"
        Me.PageTaskSettings.SubTitleFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PageTaskSettings.TabIndex = 6
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Window
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label9)
        Me.Panel6.Controls.Add(Me.txtTaskName)
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(513, 279)
        Me.Panel6.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(130, 121)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(241, 17)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "（在这里可以为本次任务计划指定一个名称）"
        '
        'txtTaskName
        '
        Me.txtTaskName.Location = New System.Drawing.Point(123, 91)
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.Size = New System.Drawing.Size(231, 21)
        Me.txtTaskName.TabIndex = 6
        Me.txtTaskName.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(57, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 17)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "任务名称："
        '
        'PageConfirm
        '
        Me.PageConfirm.Controls.Add(Me.Panel5)
        Me.PageConfirm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageConfirm.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.PageConfirm.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.PageConfirm.Header = True
        Me.PageConfirm.HeaderBackgroundColor = System.Drawing.SystemColors.Highlight
        Me.PageConfirm.HeaderFont = New System.Drawing.Font("Tahoma", 11.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PageConfirm.HeaderImage = CType(resources.GetObject("PageConfirm.HeaderImage"), System.Drawing.Image)
        Me.PageConfirm.HeaderImageVisible = True
        Me.PageConfirm.HeaderTitle = "欢迎使用WinXP总管 - 自动关机及提醒"
        Me.PageConfirm.Location = New System.Drawing.Point(0, 0)
        Me.PageConfirm.Name = "PageConfirm"
        Me.PageConfirm.PreviousPage = 0
        Me.PageConfirm.Size = New System.Drawing.Size(513, 279)
        Me.PageConfirm.SubTitle = "确认设置"
        Me.PageConfirm.SubTitleFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PageConfirm.TabIndex = 3
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Window
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.lblDateSettings)
        Me.Panel5.Controls.Add(Me.lblShutdownType)
        Me.Panel5.Controls.Add(Me.lblType)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(513, 279)
        Me.Panel5.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(36, 161)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "时间设置："
        '
        'lblDateSettings
        '
        Me.lblDateSettings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateSettings.Location = New System.Drawing.Point(100, 162)
        Me.lblDateSettings.Name = "lblDateSettings"
        Me.lblDateSettings.Size = New System.Drawing.Size(395, 100)
        Me.lblDateSettings.TabIndex = 6
        '
        'lblShutdownType
        '
        Me.lblShutdownType.AutoSize = True
        Me.lblShutdownType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShutdownType.Location = New System.Drawing.Point(36, 124)
        Me.lblShutdownType.Name = "lblShutdownType"
        Me.lblShutdownType.Size = New System.Drawing.Size(66, 17)
        Me.lblShutdownType.TabIndex = 5
        Me.lblShutdownType.Text = "关机类型："
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblType.Location = New System.Drawing.Point(36, 87)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(66, 17)
        Me.lblType.TabIndex = 4
        Me.lblType.Text = "执行类型："
        '
        'PageShutdownDate
        '
        Me.PageShutdownDate.Controls.Add(Me.Panel4)
        Me.PageShutdownDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageShutdownDate.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.PageShutdownDate.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.PageShutdownDate.Header = False
        Me.PageShutdownDate.HeaderBackgroundColor = System.Drawing.SystemColors.Highlight
        Me.PageShutdownDate.HeaderFont = New System.Drawing.Font("Tahoma", 11.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PageShutdownDate.HeaderImage = CType(resources.GetObject("PageShutdownDate.HeaderImage"), System.Drawing.Image)
        Me.PageShutdownDate.HeaderImageVisible = True
        Me.PageShutdownDate.HeaderTitle = "欢迎使用WinXP总管 - 自动关机及提醒"
        Me.PageShutdownDate.Location = New System.Drawing.Point(0, 0)
        Me.PageShutdownDate.Name = "PageShutdownDate"
        Me.PageShutdownDate.PreviousPage = 0
        Me.PageShutdownDate.Size = New System.Drawing.Size(513, 279)
        Me.PageShutdownDate.SubTitle = "关机或提醒的日期及时间"
        Me.PageShutdownDate.SubTitleFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PageShutdownDate.TabIndex = 4
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Window
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.clbMonthDay)
        Me.Panel4.Controls.Add(Me.clbWeekDay)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.nudWeek)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.DateTimePicker1)
        Me.Panel4.Controls.Add(Me.grbInterval)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(513, 279)
        Me.Panel4.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(131, 99)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(228, 17)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "请选择在每周中的哪几天启动（可多选）"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(28, 190)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(228, 17)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "请选择在每月中的哪些天启动（可多选）"
        '
        'clbMonthDay
        '
        Me.clbMonthDay.CheckOnClick = True
        Me.clbMonthDay.ColumnWidth = 40
        Me.clbMonthDay.Enabled = False
        Me.clbMonthDay.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.clbMonthDay.Location = New System.Drawing.Point(24, 209)
        Me.clbMonthDay.MultiColumn = True
        Me.clbMonthDay.Name = "clbMonthDay"
        Me.clbMonthDay.Size = New System.Drawing.Size(464, 52)
        Me.clbMonthDay.TabIndex = 20
        '
        'clbWeekDay
        '
        Me.clbWeekDay.CheckOnClick = True
        Me.clbWeekDay.ColumnWidth = 80
        Me.clbWeekDay.Enabled = False
        Me.clbWeekDay.Items.AddRange(New Object() {"星期一", "星期二", "星期三", "星期四", "星期五", "星期六", "星期日"})
        Me.clbWeekDay.Location = New System.Drawing.Point(130, 120)
        Me.clbWeekDay.MultiColumn = True
        Me.clbWeekDay.Name = "clbWeekDay"
        Me.clbWeekDay.Size = New System.Drawing.Size(359, 52)
        Me.clbWeekDay.TabIndex = 19
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(98, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 17)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "周"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(35, 99)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 17)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "每"
        '
        'nudWeek
        '
        Me.nudWeek.Enabled = False
        Me.nudWeek.Location = New System.Drawing.Point(54, 96)
        Me.nudWeek.Maximum = New Decimal(New Integer() {52, 0, 0, 0})
        Me.nudWeek.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudWeek.Name = "nudWeek"
        Me.nudWeek.Size = New System.Drawing.Size(42, 21)
        Me.nudWeek.TabIndex = 16
        Me.nudWeek.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudWeek.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(30, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 17)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "运行日期及时间："
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy-MM-dd HH:mm"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(134, 57)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.TabIndex = 14
        '
        'grbInterval
        '
        Me.grbInterval.Controls.Add(Me.radMonth)
        Me.grbInterval.Controls.Add(Me.radWeek)
        Me.grbInterval.Controls.Add(Me.radDay)
        Me.grbInterval.Controls.Add(Me.radRunOnce)
        Me.grbInterval.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbInterval.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grbInterval.Location = New System.Drawing.Point(30, 9)
        Me.grbInterval.Name = "grbInterval"
        Me.grbInterval.Size = New System.Drawing.Size(452, 38)
        Me.grbInterval.TabIndex = 13
        Me.grbInterval.TabStop = False
        '
        'radMonth
        '
        Me.radMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radMonth.Location = New System.Drawing.Point(359, 14)
        Me.radMonth.Name = "radMonth"
        Me.radMonth.Size = New System.Drawing.Size(55, 17)
        Me.radMonth.TabIndex = 3
        Me.radMonth.Text = "每月"
        '
        'radWeek
        '
        Me.radWeek.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radWeek.Location = New System.Drawing.Point(263, 14)
        Me.radWeek.Name = "radWeek"
        Me.radWeek.Size = New System.Drawing.Size(55, 17)
        Me.radWeek.TabIndex = 2
        Me.radWeek.Text = "每周"
        '
        'radDay
        '
        Me.radDay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radDay.Location = New System.Drawing.Point(167, 14)
        Me.radDay.Name = "radDay"
        Me.radDay.Size = New System.Drawing.Size(55, 17)
        Me.radDay.TabIndex = 1
        Me.radDay.Text = "每天"
        '
        'radRunOnce
        '
        Me.radRunOnce.Checked = True
        Me.radRunOnce.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radRunOnce.Location = New System.Drawing.Point(37, 14)
        Me.radRunOnce.Name = "radRunOnce"
        Me.radRunOnce.Size = New System.Drawing.Size(89, 17)
        Me.radRunOnce.TabIndex = 0
        Me.radRunOnce.TabStop = True
        Me.radRunOnce.Text = "只执行一次"
        '
        'PageFinish
        '
        Me.PageFinish.Controls.Add(Me.Panel7)
        Me.PageFinish.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageFinish.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.PageFinish.Header = True
        Me.PageFinish.HeaderBackgroundColor = System.Drawing.SystemColors.Highlight
        Me.PageFinish.HeaderFont = New System.Drawing.Font("Tahoma", 11.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.PageFinish.HeaderImage = CType(resources.GetObject("PageFinish.HeaderImage"), System.Drawing.Image)
        Me.PageFinish.HeaderImageVisible = True
        Me.PageFinish.HeaderTitle = "欢迎使用WinXP总管 - 自动关机及提醒"
        Me.PageFinish.Location = New System.Drawing.Point(0, 0)
        Me.PageFinish.Name = "PageFinish"
        Me.PageFinish.PreviousPage = 0
        Me.PageFinish.Size = New System.Drawing.Size(513, 279)
        Me.PageFinish.SubTitle = "设置完成"
        Me.PageFinish.SubTitleFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.PageFinish.TabIndex = 5
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.Window
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label14)
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.PictureBox7)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(513, 279)
        Me.Panel7.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(180, 125)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(123, 17)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "您可以退出本程序了。"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(143, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(271, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "恭喜！您已完成WinXP总管的自动关机及提醒向导。"
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(62, 94)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 4
        Me.PictureBox7.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 200
        Me.ToolTip1.AutoPopDelay = 20000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 40
        '
        'frmShutDownMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(513, 319)
        Me.Controls.Add(Me.AdvancedWizard1)
        Me.Font = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmShutDownMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WinXP总管 - 自动关机及提醒 v5.0"
        Me.AdvancedWizard1.ResumeLayout(False)
        Me.PageCreateView.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.PageView.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.PageShutdownType.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.grbRunApp.ResumeLayout(False)
        Me.grbRemembrancer.ResumeLayout(False)
        CType(Me.nudRemainSecond, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbShutdownType.ResumeLayout(False)
        CType(Me.nudTipSTSec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageTaskSettings.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.PageConfirm.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.PageShutdownDate.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.nudWeek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbInterval.ResumeLayout(False)
        Me.PageFinish.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
