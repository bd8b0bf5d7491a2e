<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _f_VinMain
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_f_VinMain))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.t_ch3_luminance = New System.Windows.Forms.TrackBar()
        Me.t_ch2_luminance = New System.Windows.Forms.TrackBar()
        Me.bt_ch4_open = New System.Windows.Forms.Button()
        Me.bt_ch3_open = New System.Windows.Forms.Button()
        Me.bt_ch2_open = New System.Windows.Forms.Button()
        Me.bt_ch1_open = New System.Windows.Forms.Button()
        Me.t_ch4_luminance = New System.Windows.Forms.TrackBar()
        Me.t_ch1_luminance = New System.Windows.Forms.TrackBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.c_ch4_luminance = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.c_ch1_luminance = New System.Windows.Forms.ComboBox()
        Me.c_ch3_luminance = New System.Windows.Forms.ComboBox()
        Me.c_ch2_luminance = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.t_ch3_WorkTime = New System.Windows.Forms.TrackBar()
        Me.t_ch4_WorkTime = New System.Windows.Forms.TrackBar()
        Me.t_ch2_WorkTime = New System.Windows.Forms.TrackBar()
        Me.t_ch1_WorkTime = New System.Windows.Forms.TrackBar()
        Me.bt_ch4_trigger = New System.Windows.Forms.Button()
        Me.bt_ch3_trigger = New System.Windows.Forms.Button()
        Me.bt_ch2_trigger = New System.Windows.Forms.Button()
        Me.bt_ch1_trigger = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.c_ch4_WorkTime = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.c_ch1_WorkTime = New System.Windows.Forms.ComboBox()
        Me.c_ch3_WorkTime = New System.Windows.Forms.ComboBox()
        Me.c_ch2_WorkTime = New System.Windows.Forms.ComboBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lb_receive = New System.Windows.Forms.ListBox()
        Me.b_send = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.tb_send = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.文件FToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.新建NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.打开OToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.另存为AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.打印PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.打印预览VToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.退出XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.编辑EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.撤消UToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.重复RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.剪切TToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.复制CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.粘贴PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.全选AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.工具TToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.自定义CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.选项OToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.帮助HToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.内容CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.索引IToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.搜索SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.关于AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.lb_SystemInformation = New System.Windows.Forms.ListBox()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.bt_SAC = New System.Windows.Forms.Button()
        Me.bt_SAVE = New System.Windows.Forms.Button()
        Me.bt_GT = New System.Windows.Forms.Button()
        Me.bt_RSTPT = New System.Windows.Forms.Button()
        Me.bt_RSTAT = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.t_ch3_luminance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_ch2_luminance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_ch4_luminance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_ch1_luminance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.t_ch3_WorkTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_ch4_WorkTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_ch2_WorkTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t_ch1_WorkTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 409)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(879, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(170, 16)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(177, 159)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(700, 245)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.t_ch3_luminance)
        Me.TabPage1.Controls.Add(Me.t_ch2_luminance)
        Me.TabPage1.Controls.Add(Me.bt_ch4_open)
        Me.TabPage1.Controls.Add(Me.bt_ch3_open)
        Me.TabPage1.Controls.Add(Me.bt_ch2_open)
        Me.TabPage1.Controls.Add(Me.bt_ch1_open)
        Me.TabPage1.Controls.Add(Me.t_ch4_luminance)
        Me.TabPage1.Controls.Add(Me.t_ch1_luminance)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.c_ch4_luminance)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.c_ch1_luminance)
        Me.TabPage1.Controls.Add(Me.c_ch3_luminance)
        Me.TabPage1.Controls.Add(Me.c_ch2_luminance)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(692, 219)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "亮度控制窗口"
        '
        't_ch3_luminance
        '
        Me.t_ch3_luminance.BackColor = System.Drawing.SystemColors.Control
        Me.t_ch3_luminance.Location = New System.Drawing.Point(109, 93)
        Me.t_ch3_luminance.Maximum = 255
        Me.t_ch3_luminance.Name = "t_ch3_luminance"
        Me.t_ch3_luminance.Size = New System.Drawing.Size(510, 45)
        Me.t_ch3_luminance.TabIndex = 19
        Me.t_ch3_luminance.TickFrequency = 5
        '
        't_ch2_luminance
        '
        Me.t_ch2_luminance.BackColor = System.Drawing.SystemColors.Control
        Me.t_ch2_luminance.Location = New System.Drawing.Point(109, 50)
        Me.t_ch2_luminance.Maximum = 255
        Me.t_ch2_luminance.Name = "t_ch2_luminance"
        Me.t_ch2_luminance.Size = New System.Drawing.Size(510, 45)
        Me.t_ch2_luminance.TabIndex = 9
        Me.t_ch2_luminance.TickFrequency = 5
        '
        'bt_ch4_open
        '
        Me.bt_ch4_open.Location = New System.Drawing.Point(623, 135)
        Me.bt_ch4_open.Name = "bt_ch4_open"
        Me.bt_ch4_open.Size = New System.Drawing.Size(63, 22)
        Me.bt_ch4_open.TabIndex = 24
        Me.bt_ch4_open.Text = "打开"
        Me.bt_ch4_open.UseVisualStyleBackColor = True
        '
        'bt_ch3_open
        '
        Me.bt_ch3_open.Location = New System.Drawing.Point(623, 92)
        Me.bt_ch3_open.Name = "bt_ch3_open"
        Me.bt_ch3_open.Size = New System.Drawing.Size(63, 22)
        Me.bt_ch3_open.TabIndex = 23
        Me.bt_ch3_open.Text = "打开"
        Me.bt_ch3_open.UseVisualStyleBackColor = True
        '
        'bt_ch2_open
        '
        Me.bt_ch2_open.Location = New System.Drawing.Point(623, 50)
        Me.bt_ch2_open.Name = "bt_ch2_open"
        Me.bt_ch2_open.Size = New System.Drawing.Size(63, 22)
        Me.bt_ch2_open.TabIndex = 22
        Me.bt_ch2_open.Text = "打开"
        Me.bt_ch2_open.UseVisualStyleBackColor = True
        '
        'bt_ch1_open
        '
        Me.bt_ch1_open.Location = New System.Drawing.Point(623, 9)
        Me.bt_ch1_open.Name = "bt_ch1_open"
        Me.bt_ch1_open.Size = New System.Drawing.Size(63, 22)
        Me.bt_ch1_open.TabIndex = 21
        Me.bt_ch1_open.Text = "打开"
        Me.bt_ch1_open.UseVisualStyleBackColor = True
        '
        't_ch4_luminance
        '
        Me.t_ch4_luminance.BackColor = System.Drawing.SystemColors.Control
        Me.t_ch4_luminance.Location = New System.Drawing.Point(109, 136)
        Me.t_ch4_luminance.Maximum = 255
        Me.t_ch4_luminance.Name = "t_ch4_luminance"
        Me.t_ch4_luminance.Size = New System.Drawing.Size(510, 45)
        Me.t_ch4_luminance.TabIndex = 20
        Me.t_ch4_luminance.TickFrequency = 5
        '
        't_ch1_luminance
        '
        Me.t_ch1_luminance.BackColor = System.Drawing.SystemColors.Control
        Me.t_ch1_luminance.Location = New System.Drawing.Point(109, 7)
        Me.t_ch1_luminance.Maximum = 255
        Me.t_ch1_luminance.Name = "t_ch1_luminance"
        Me.t_ch1_luminance.Size = New System.Drawing.Size(510, 45)
        Me.t_ch1_luminance.TabIndex = 18
        Me.t_ch1_luminance.TickFrequency = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "CH4："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "CH3："
        '
        'c_ch4_luminance
        '
        Me.c_ch4_luminance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_ch4_luminance.FormattingEnabled = True
        Me.c_ch4_luminance.Location = New System.Drawing.Point(39, 137)
        Me.c_ch4_luminance.MaxDropDownItems = 16
        Me.c_ch4_luminance.Name = "c_ch4_luminance"
        Me.c_ch4_luminance.Size = New System.Drawing.Size(67, 20)
        Me.c_ch4_luminance.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "CH2："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "CH1："
        '
        'c_ch1_luminance
        '
        Me.c_ch1_luminance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_ch1_luminance.FormattingEnabled = True
        Me.c_ch1_luminance.Location = New System.Drawing.Point(39, 9)
        Me.c_ch1_luminance.MaxDropDownItems = 16
        Me.c_ch1_luminance.Name = "c_ch1_luminance"
        Me.c_ch1_luminance.Size = New System.Drawing.Size(67, 20)
        Me.c_ch1_luminance.TabIndex = 8
        '
        'c_ch3_luminance
        '
        Me.c_ch3_luminance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_ch3_luminance.FormattingEnabled = True
        Me.c_ch3_luminance.Location = New System.Drawing.Point(39, 94)
        Me.c_ch3_luminance.MaxDropDownItems = 16
        Me.c_ch3_luminance.Name = "c_ch3_luminance"
        Me.c_ch3_luminance.Size = New System.Drawing.Size(67, 20)
        Me.c_ch3_luminance.TabIndex = 14
        '
        'c_ch2_luminance
        '
        Me.c_ch2_luminance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_ch2_luminance.FormattingEnabled = True
        Me.c_ch2_luminance.Location = New System.Drawing.Point(39, 51)
        Me.c_ch2_luminance.MaxDropDownItems = 16
        Me.c_ch2_luminance.Name = "c_ch2_luminance"
        Me.c_ch2_luminance.Size = New System.Drawing.Size(67, 20)
        Me.c_ch2_luminance.TabIndex = 11
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.t_ch3_WorkTime)
        Me.TabPage2.Controls.Add(Me.t_ch4_WorkTime)
        Me.TabPage2.Controls.Add(Me.t_ch2_WorkTime)
        Me.TabPage2.Controls.Add(Me.t_ch1_WorkTime)
        Me.TabPage2.Controls.Add(Me.bt_ch4_trigger)
        Me.TabPage2.Controls.Add(Me.bt_ch3_trigger)
        Me.TabPage2.Controls.Add(Me.bt_ch2_trigger)
        Me.TabPage2.Controls.Add(Me.bt_ch1_trigger)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.c_ch4_WorkTime)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.c_ch1_WorkTime)
        Me.TabPage2.Controls.Add(Me.c_ch3_WorkTime)
        Me.TabPage2.Controls.Add(Me.c_ch2_WorkTime)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(692, 219)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "触发控制窗口"
        '
        't_ch3_WorkTime
        '
        Me.t_ch3_WorkTime.BackColor = System.Drawing.SystemColors.Control
        Me.t_ch3_WorkTime.Location = New System.Drawing.Point(109, 93)
        Me.t_ch3_WorkTime.Maximum = 999
        Me.t_ch3_WorkTime.Name = "t_ch3_WorkTime"
        Me.t_ch3_WorkTime.Size = New System.Drawing.Size(510, 45)
        Me.t_ch3_WorkTime.TabIndex = 31
        Me.t_ch3_WorkTime.TickFrequency = 5
        '
        't_ch4_WorkTime
        '
        Me.t_ch4_WorkTime.BackColor = System.Drawing.SystemColors.Control
        Me.t_ch4_WorkTime.Location = New System.Drawing.Point(109, 136)
        Me.t_ch4_WorkTime.Maximum = 999
        Me.t_ch4_WorkTime.Name = "t_ch4_WorkTime"
        Me.t_ch4_WorkTime.Size = New System.Drawing.Size(510, 45)
        Me.t_ch4_WorkTime.TabIndex = 32
        Me.t_ch4_WorkTime.TickFrequency = 5
        '
        't_ch2_WorkTime
        '
        Me.t_ch2_WorkTime.BackColor = System.Drawing.SystemColors.Control
        Me.t_ch2_WorkTime.Location = New System.Drawing.Point(109, 50)
        Me.t_ch2_WorkTime.Maximum = 999
        Me.t_ch2_WorkTime.Name = "t_ch2_WorkTime"
        Me.t_ch2_WorkTime.Size = New System.Drawing.Size(510, 45)
        Me.t_ch2_WorkTime.TabIndex = 23
        Me.t_ch2_WorkTime.TickFrequency = 5
        '
        't_ch1_WorkTime
        '
        Me.t_ch1_WorkTime.BackColor = System.Drawing.SystemColors.Control
        Me.t_ch1_WorkTime.Location = New System.Drawing.Point(109, 7)
        Me.t_ch1_WorkTime.Maximum = 999
        Me.t_ch1_WorkTime.Name = "t_ch1_WorkTime"
        Me.t_ch1_WorkTime.Size = New System.Drawing.Size(510, 45)
        Me.t_ch1_WorkTime.TabIndex = 30
        Me.t_ch1_WorkTime.TickFrequency = 5
        '
        'bt_ch4_trigger
        '
        Me.bt_ch4_trigger.Location = New System.Drawing.Point(623, 135)
        Me.bt_ch4_trigger.Name = "bt_ch4_trigger"
        Me.bt_ch4_trigger.Size = New System.Drawing.Size(63, 22)
        Me.bt_ch4_trigger.TabIndex = 36
        Me.bt_ch4_trigger.Text = "触发"
        Me.bt_ch4_trigger.UseVisualStyleBackColor = True
        '
        'bt_ch3_trigger
        '
        Me.bt_ch3_trigger.Location = New System.Drawing.Point(623, 92)
        Me.bt_ch3_trigger.Name = "bt_ch3_trigger"
        Me.bt_ch3_trigger.Size = New System.Drawing.Size(63, 22)
        Me.bt_ch3_trigger.TabIndex = 35
        Me.bt_ch3_trigger.Text = "触发"
        Me.bt_ch3_trigger.UseVisualStyleBackColor = True
        '
        'bt_ch2_trigger
        '
        Me.bt_ch2_trigger.Location = New System.Drawing.Point(623, 50)
        Me.bt_ch2_trigger.Name = "bt_ch2_trigger"
        Me.bt_ch2_trigger.Size = New System.Drawing.Size(63, 22)
        Me.bt_ch2_trigger.TabIndex = 34
        Me.bt_ch2_trigger.Text = "触发"
        Me.bt_ch2_trigger.UseVisualStyleBackColor = True
        '
        'bt_ch1_trigger
        '
        Me.bt_ch1_trigger.Location = New System.Drawing.Point(623, 9)
        Me.bt_ch1_trigger.Name = "bt_ch1_trigger"
        Me.bt_ch1_trigger.Size = New System.Drawing.Size(63, 22)
        Me.bt_ch1_trigger.TabIndex = 33
        Me.bt_ch1_trigger.Text = "触发"
        Me.bt_ch1_trigger.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 141)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 12)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "CH4："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 12)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "CH3："
        '
        'c_ch4_WorkTime
        '
        Me.c_ch4_WorkTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_ch4_WorkTime.FormattingEnabled = True
        Me.c_ch4_WorkTime.Location = New System.Drawing.Point(39, 137)
        Me.c_ch4_WorkTime.MaxDropDownItems = 16
        Me.c_ch4_WorkTime.Name = "c_ch4_WorkTime"
        Me.c_ch4_WorkTime.Size = New System.Drawing.Size(67, 20)
        Me.c_ch4_WorkTime.TabIndex = 29
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 12)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "CH2："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 12)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "CH1："
        '
        'c_ch1_WorkTime
        '
        Me.c_ch1_WorkTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_ch1_WorkTime.FormattingEnabled = True
        Me.c_ch1_WorkTime.Location = New System.Drawing.Point(39, 9)
        Me.c_ch1_WorkTime.MaxDropDownItems = 16
        Me.c_ch1_WorkTime.Name = "c_ch1_WorkTime"
        Me.c_ch1_WorkTime.Size = New System.Drawing.Size(67, 20)
        Me.c_ch1_WorkTime.TabIndex = 22
        '
        'c_ch3_WorkTime
        '
        Me.c_ch3_WorkTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_ch3_WorkTime.FormattingEnabled = True
        Me.c_ch3_WorkTime.Location = New System.Drawing.Point(39, 94)
        Me.c_ch3_WorkTime.MaxDropDownItems = 16
        Me.c_ch3_WorkTime.Name = "c_ch3_WorkTime"
        Me.c_ch3_WorkTime.Size = New System.Drawing.Size(67, 20)
        Me.c_ch3_WorkTime.TabIndex = 27
        '
        'c_ch2_WorkTime
        '
        Me.c_ch2_WorkTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c_ch2_WorkTime.FormattingEnabled = True
        Me.c_ch2_WorkTime.Location = New System.Drawing.Point(39, 51)
        Me.c_ch2_WorkTime.MaxDropDownItems = 16
        Me.c_ch2_WorkTime.Name = "c_ch2_WorkTime"
        Me.c_ch2_WorkTime.Size = New System.Drawing.Size(67, 20)
        Me.c_ch2_WorkTime.TabIndex = 25
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.lb_receive)
        Me.TabPage3.Controls.Add(Me.b_send)
        Me.TabPage3.Controls.Add(Me.TextBox1)
        Me.TabPage3.Controls.Add(Me.CheckBox1)
        Me.TabPage3.Controls.Add(Me.tb_send)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(692, 219)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "命令窗口"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(654, 195)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 12)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "ms/次"
        '
        'lb_receive
        '
        Me.lb_receive.ForeColor = System.Drawing.Color.Blue
        Me.lb_receive.FormattingEnabled = True
        Me.lb_receive.HorizontalScrollbar = True
        Me.lb_receive.ItemHeight = 12
        Me.lb_receive.Location = New System.Drawing.Point(3, 3)
        Me.lb_receive.Name = "lb_receive"
        Me.lb_receive.Size = New System.Drawing.Size(686, 184)
        Me.lb_receive.TabIndex = 1
        '
        'b_send
        '
        Me.b_send.Location = New System.Drawing.Point(433, 191)
        Me.b_send.Name = "b_send"
        Me.b_send.Size = New System.Drawing.Size(77, 22)
        Me.b_send.TabIndex = 3
        Me.b_send.Text = "发送"
        Me.b_send.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(595, 192)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(54, 21)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.Text = "500"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(519, 194)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "定时发送"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'tb_send
        '
        Me.tb_send.Location = New System.Drawing.Point(4, 192)
        Me.tb_send.Name = "tb_send"
        Me.tb_send.Size = New System.Drawing.Size(423, 21)
        Me.tb_send.TabIndex = 2
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.文件FToolStripMenuItem, Me.编辑EToolStripMenuItem, Me.工具TToolStripMenuItem, Me.帮助HToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(879, 25)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '文件FToolStripMenuItem
        '
        Me.文件FToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新建NToolStripMenuItem, Me.打开OToolStripMenuItem, Me.toolStripSeparator2, Me.保存SToolStripMenuItem, Me.另存为AToolStripMenuItem, Me.toolStripSeparator3, Me.打印PToolStripMenuItem, Me.打印预览VToolStripMenuItem, Me.toolStripSeparator4, Me.退出XToolStripMenuItem})
        Me.文件FToolStripMenuItem.Name = "文件FToolStripMenuItem"
        Me.文件FToolStripMenuItem.Size = New System.Drawing.Size(58, 21)
        Me.文件FToolStripMenuItem.Text = "文件(&F)"
        '
        '新建NToolStripMenuItem
        '
        Me.新建NToolStripMenuItem.Image = CType(resources.GetObject("新建NToolStripMenuItem.Image"), System.Drawing.Image)
        Me.新建NToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.新建NToolStripMenuItem.Name = "新建NToolStripMenuItem"
        Me.新建NToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.新建NToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.新建NToolStripMenuItem.Text = "新建(&N)"
        '
        '打开OToolStripMenuItem
        '
        Me.打开OToolStripMenuItem.Image = CType(resources.GetObject("打开OToolStripMenuItem.Image"), System.Drawing.Image)
        Me.打开OToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.打开OToolStripMenuItem.Name = "打开OToolStripMenuItem"
        Me.打开OToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.打开OToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.打开OToolStripMenuItem.Text = "打开(&O)"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(162, 6)
        '
        '保存SToolStripMenuItem
        '
        Me.保存SToolStripMenuItem.Image = CType(resources.GetObject("保存SToolStripMenuItem.Image"), System.Drawing.Image)
        Me.保存SToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.保存SToolStripMenuItem.Name = "保存SToolStripMenuItem"
        Me.保存SToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.保存SToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.保存SToolStripMenuItem.Text = "保存(&S)"
        '
        '另存为AToolStripMenuItem
        '
        Me.另存为AToolStripMenuItem.Name = "另存为AToolStripMenuItem"
        Me.另存为AToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.另存为AToolStripMenuItem.Text = "另存为(&A)"
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(162, 6)
        '
        '打印PToolStripMenuItem
        '
        Me.打印PToolStripMenuItem.Image = CType(resources.GetObject("打印PToolStripMenuItem.Image"), System.Drawing.Image)
        Me.打印PToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.打印PToolStripMenuItem.Name = "打印PToolStripMenuItem"
        Me.打印PToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.打印PToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.打印PToolStripMenuItem.Text = "打印(&P)"
        '
        '打印预览VToolStripMenuItem
        '
        Me.打印预览VToolStripMenuItem.Image = CType(resources.GetObject("打印预览VToolStripMenuItem.Image"), System.Drawing.Image)
        Me.打印预览VToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.打印预览VToolStripMenuItem.Name = "打印预览VToolStripMenuItem"
        Me.打印预览VToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.打印预览VToolStripMenuItem.Text = "打印预览(&V)"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(162, 6)
        '
        '退出XToolStripMenuItem
        '
        Me.退出XToolStripMenuItem.Name = "退出XToolStripMenuItem"
        Me.退出XToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.退出XToolStripMenuItem.Text = "退出(&X)"
        '
        '编辑EToolStripMenuItem
        '
        Me.编辑EToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.撤消UToolStripMenuItem, Me.重复RToolStripMenuItem, Me.toolStripSeparator5, Me.剪切TToolStripMenuItem, Me.复制CToolStripMenuItem, Me.粘贴PToolStripMenuItem, Me.toolStripSeparator6, Me.全选AToolStripMenuItem})
        Me.编辑EToolStripMenuItem.Name = "编辑EToolStripMenuItem"
        Me.编辑EToolStripMenuItem.Size = New System.Drawing.Size(59, 21)
        Me.编辑EToolStripMenuItem.Text = "编辑(&E)"
        '
        '撤消UToolStripMenuItem
        '
        Me.撤消UToolStripMenuItem.Name = "撤消UToolStripMenuItem"
        Me.撤消UToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.撤消UToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.撤消UToolStripMenuItem.Text = "撤消(&U)"
        '
        '重复RToolStripMenuItem
        '
        Me.重复RToolStripMenuItem.Name = "重复RToolStripMenuItem"
        Me.重复RToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.重复RToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.重复RToolStripMenuItem.Text = "重复(&R)"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(158, 6)
        '
        '剪切TToolStripMenuItem
        '
        Me.剪切TToolStripMenuItem.Image = CType(resources.GetObject("剪切TToolStripMenuItem.Image"), System.Drawing.Image)
        Me.剪切TToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.剪切TToolStripMenuItem.Name = "剪切TToolStripMenuItem"
        Me.剪切TToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.剪切TToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.剪切TToolStripMenuItem.Text = "剪切(&T)"
        '
        '复制CToolStripMenuItem
        '
        Me.复制CToolStripMenuItem.Image = CType(resources.GetObject("复制CToolStripMenuItem.Image"), System.Drawing.Image)
        Me.复制CToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.复制CToolStripMenuItem.Name = "复制CToolStripMenuItem"
        Me.复制CToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.复制CToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.复制CToolStripMenuItem.Text = "复制(&C)"
        '
        '粘贴PToolStripMenuItem
        '
        Me.粘贴PToolStripMenuItem.Image = CType(resources.GetObject("粘贴PToolStripMenuItem.Image"), System.Drawing.Image)
        Me.粘贴PToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.粘贴PToolStripMenuItem.Name = "粘贴PToolStripMenuItem"
        Me.粘贴PToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.粘贴PToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.粘贴PToolStripMenuItem.Text = "粘贴(&P)"
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(158, 6)
        '
        '全选AToolStripMenuItem
        '
        Me.全选AToolStripMenuItem.Name = "全选AToolStripMenuItem"
        Me.全选AToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.全选AToolStripMenuItem.Text = "全选(&A)"
        '
        '工具TToolStripMenuItem
        '
        Me.工具TToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.自定义CToolStripMenuItem, Me.选项OToolStripMenuItem})
        Me.工具TToolStripMenuItem.Name = "工具TToolStripMenuItem"
        Me.工具TToolStripMenuItem.Size = New System.Drawing.Size(59, 21)
        Me.工具TToolStripMenuItem.Text = "工具(&T)"
        '
        '自定义CToolStripMenuItem
        '
        Me.自定义CToolStripMenuItem.Name = "自定义CToolStripMenuItem"
        Me.自定义CToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.自定义CToolStripMenuItem.Text = "自定义(&C)"
        '
        '选项OToolStripMenuItem
        '
        Me.选项OToolStripMenuItem.Name = "选项OToolStripMenuItem"
        Me.选项OToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.选项OToolStripMenuItem.Text = "选项(&O)"
        '
        '帮助HToolStripMenuItem
        '
        Me.帮助HToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.内容CToolStripMenuItem, Me.索引IToolStripMenuItem, Me.搜索SToolStripMenuItem, Me.toolStripSeparator7, Me.关于AToolStripMenuItem})
        Me.帮助HToolStripMenuItem.Name = "帮助HToolStripMenuItem"
        Me.帮助HToolStripMenuItem.Size = New System.Drawing.Size(61, 21)
        Me.帮助HToolStripMenuItem.Text = "帮助(&H)"
        '
        '内容CToolStripMenuItem
        '
        Me.内容CToolStripMenuItem.Name = "内容CToolStripMenuItem"
        Me.内容CToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.内容CToolStripMenuItem.Text = "内容(&C)"
        '
        '索引IToolStripMenuItem
        '
        Me.索引IToolStripMenuItem.Name = "索引IToolStripMenuItem"
        Me.索引IToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.索引IToolStripMenuItem.Text = "索引(&I)"
        '
        '搜索SToolStripMenuItem
        '
        Me.搜索SToolStripMenuItem.Name = "搜索SToolStripMenuItem"
        Me.搜索SToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.搜索SToolStripMenuItem.Text = "搜索(&S)"
        '
        'toolStripSeparator7
        '
        Me.toolStripSeparator7.Name = "toolStripSeparator7"
        Me.toolStripSeparator7.Size = New System.Drawing.Size(122, 6)
        '
        '关于AToolStripMenuItem
        '
        Me.关于AToolStripMenuItem.Name = "关于AToolStripMenuItem"
        Me.关于AToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.关于AToolStripMenuItem.Text = "关于(&A)..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(2, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(170, 121)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "通讯设置"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "波特率："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "端口号："
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(63, 60)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 31)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "COM打开"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"9600", "14400", "19200", "38400", "56000", "57600", "115200"})
        Me.ComboBox2.Location = New System.Drawing.Point(64, 38)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(100, 20)
        Me.ComboBox2.TabIndex = 3
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(64, 16)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(100, 20)
        Me.ComboBox1.TabIndex = 2
        '
        'lb_SystemInformation
        '
        Me.lb_SystemInformation.ForeColor = System.Drawing.Color.Blue
        Me.lb_SystemInformation.FormattingEnabled = True
        Me.lb_SystemInformation.HorizontalScrollbar = True
        Me.lb_SystemInformation.ItemHeight = 12
        Me.lb_SystemInformation.Location = New System.Drawing.Point(2, 159)
        Me.lb_SystemInformation.Name = "lb_SystemInformation"
        Me.lb_SystemInformation.Size = New System.Drawing.Size(170, 244)
        Me.lb_SystemInformation.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBox2)
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.bt_SAC)
        Me.GroupBox4.Controls.Add(Me.bt_SAVE)
        Me.GroupBox4.Controls.Add(Me.bt_GT)
        Me.GroupBox4.Controls.Add(Me.bt_RSTPT)
        Me.GroupBox4.Controls.Add(Me.bt_RSTAT)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(178, 32)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(696, 121)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(213, 78)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(86, 21)
        Me.TextBox2.TabIndex = 14
        Me.TextBox2.Text = "1000"
        Me.TextBox2.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(315, 73)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(102, 31)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "test"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'bt_SAC
        '
        Me.bt_SAC.Location = New System.Drawing.Point(554, 16)
        Me.bt_SAC.Name = "bt_SAC"
        Me.bt_SAC.Size = New System.Drawing.Size(137, 51)
        Me.bt_SAC.TabIndex = 12
        Me.bt_SAC.Text = "报警清除"
        Me.bt_SAC.UseVisualStyleBackColor = True
        '
        'bt_SAVE
        '
        Me.bt_SAVE.Location = New System.Drawing.Point(280, 16)
        Me.bt_SAVE.Name = "bt_SAVE"
        Me.bt_SAVE.Size = New System.Drawing.Size(137, 51)
        Me.bt_SAVE.TabIndex = 8
        Me.bt_SAVE.Text = "保存参数"
        Me.bt_SAVE.UseVisualStyleBackColor = True
        '
        'bt_GT
        '
        Me.bt_GT.Location = New System.Drawing.Point(417, 16)
        Me.bt_GT.Name = "bt_GT"
        Me.bt_GT.Size = New System.Drawing.Size(137, 51)
        Me.bt_GT.TabIndex = 7
        Me.bt_GT.Text = "测温"
        Me.bt_GT.UseVisualStyleBackColor = True
        '
        'bt_RSTPT
        '
        Me.bt_RSTPT.Location = New System.Drawing.Point(143, 16)
        Me.bt_RSTPT.Name = "bt_RSTPT"
        Me.bt_RSTPT.Size = New System.Drawing.Size(137, 51)
        Me.bt_RSTPT.TabIndex = 6
        Me.bt_RSTPT.Text = "恢复出厂"
        Me.bt_RSTPT.UseVisualStyleBackColor = True
        '
        'bt_RSTAT
        '
        Me.bt_RSTAT.Location = New System.Drawing.Point(6, 15)
        Me.bt_RSTAT.Name = "bt_RSTAT"
        Me.bt_RSTAT.Size = New System.Drawing.Size(137, 52)
        Me.bt_RSTAT.TabIndex = 5
        Me.bt_RSTAT.Text = "重启控制器"
        Me.bt_RSTAT.UseVisualStyleBackColor = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        '_f_VinMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(879, 431)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lb_SystemInformation)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "_f_VinMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VELBEVEX LC-24-A Control program"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.t_ch3_luminance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_ch2_luminance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_ch4_luminance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_ch1_luminance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.t_ch3_WorkTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_ch4_WorkTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_ch2_WorkTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t_ch1_WorkTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 文件FToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新建NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打开OToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 保存SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 另存为AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 打印PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打印预览VToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 退出XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 编辑EToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 撤消UToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 重复RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 剪切TToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 复制CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 粘贴PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 全选AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 工具TToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 自定义CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 选项OToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 帮助HToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 内容CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 索引IToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 搜索SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 关于AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lb_SystemInformation As System.Windows.Forms.ListBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents t_ch4_luminance As System.Windows.Forms.TrackBar
    Friend WithEvents t_ch3_luminance As System.Windows.Forms.TrackBar
    Friend WithEvents t_ch1_luminance As System.Windows.Forms.TrackBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents c_ch4_luminance As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents c_ch1_luminance As System.Windows.Forms.ComboBox
    Friend WithEvents c_ch3_luminance As System.Windows.Forms.ComboBox
    Friend WithEvents t_ch2_luminance As System.Windows.Forms.TrackBar
    Friend WithEvents c_ch2_luminance As System.Windows.Forms.ComboBox
    Friend WithEvents t_ch4_WorkTime As System.Windows.Forms.TrackBar
    Friend WithEvents t_ch3_WorkTime As System.Windows.Forms.TrackBar
    Friend WithEvents t_ch1_WorkTime As System.Windows.Forms.TrackBar
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents c_ch4_WorkTime As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents c_ch1_WorkTime As System.Windows.Forms.ComboBox
    Friend WithEvents c_ch3_WorkTime As System.Windows.Forms.ComboBox
    Friend WithEvents t_ch2_WorkTime As System.Windows.Forms.TrackBar
    Friend WithEvents c_ch2_WorkTime As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents b_send As System.Windows.Forms.Button
    Friend WithEvents tb_send As System.Windows.Forms.TextBox
    Friend WithEvents lb_receive As System.Windows.Forms.ListBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents bt_ch4_open As System.Windows.Forms.Button
    Friend WithEvents bt_ch3_open As System.Windows.Forms.Button
    Friend WithEvents bt_ch2_open As System.Windows.Forms.Button
    Friend WithEvents bt_ch1_open As System.Windows.Forms.Button
    Friend WithEvents bt_ch4_trigger As System.Windows.Forms.Button
    Friend WithEvents bt_ch3_trigger As System.Windows.Forms.Button
    Friend WithEvents bt_ch2_trigger As System.Windows.Forms.Button
    Friend WithEvents bt_ch1_trigger As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents bt_SAC As System.Windows.Forms.Button
    Friend WithEvents bt_SAVE As System.Windows.Forms.Button
    Friend WithEvents bt_GT As System.Windows.Forms.Button
    Friend WithEvents bt_RSTPT As System.Windows.Forms.Button
    Friend WithEvents bt_RSTAT As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

End Class
