Namespace 剑儿服务器木马监控器
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Components IsNot Nothing Then
            Components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.雷达效果 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel监控状态 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.邮箱方式 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel硬盘号 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.底部进度条信息 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.底部进度条 = New System.Windows.Forms.ToolStripProgressBar()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.监控中心 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox_软件皮肤 = New System.Windows.Forms.ComboBox()
        Me.CheckBox改名保护 = New System.Windows.Forms.CheckBox()
        Me.CheckBox木马特征 = New System.Windows.Forms.CheckBox()
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser()
        Me.雷达效果1 = New System.Windows.Forms.PictureBox()
        Me.Button发送Email设置 = New System.Windows.Forms.Button()
        Me.版本 = New System.Windows.Forms.Label()
        Me.LogListView = New 剑儿服务器木马监控器.Form1.DoubleBufferListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(Lookup.StringTable.ch(20888)), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(Lookup.StringTable.ch(20908)), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(Lookup.StringTable.ch(20934)), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(Lookup.StringTable.ch(20950)), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.Components)
        Me.查看内容ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.打开目录ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.删除选中ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IconList = New System.Windows.Forms.ImageList(Me.Components)
        Me.Button监控后缀 = New System.Windows.Forms.Button()
        Me.Button清空记录 = New System.Windows.Forms.Button()
        Me.Button停止监控 = New System.Windows.Forms.Button()
        Me.Button开始监控 = New System.Windows.Forms.Button()
        Me.CheckBox开机运行 = New System.Windows.Forms.CheckBox()
        Me.CheckBox包含子目录 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button清空目录 = New System.Windows.Forms.Button()
        Me.Button删除选中 = New System.Windows.Forms.Button()
        Me.ListBox监控目录 = New System.Windows.Forms.ListBox()
        Me.ContextMenuStrip监控目录 = New System.Windows.Forms.ContextMenuStrip(Me.Components)
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button添加目录 = New System.Windows.Forms.Button()
        Me.软件公告 = New System.Windows.Forms.Label()
        Me.监控日志中心 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BT_日志_停止加载日志 = New System.Windows.Forms.Button()
        Me.ListBox日志列表 = New System.Windows.Forms.ListBox()
        Me.LogListView2 = New 剑儿服务器木马监控器.Form1.DoubleBufferListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(Lookup.StringTable.ch(20968)), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(Lookup.StringTable.ch(20988)), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(Lookup.StringTable.ch(21014)), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(Lookup.StringTable.ch(21030)), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip日志 = New System.Windows.Forms.ContextMenuStrip(Me.Components)
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TB_日志_读取日志 = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip_日志详细右键 = New System.Windows.Forms.ContextMenuStrip(Me.Components)
        Me.ToolStripMenuItem_复制 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button_用记事本打开 = New System.Windows.Forms.Button()
        Me.Button_日志详细颜色 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox_日志详细字体 = New System.Windows.Forms.ComboBox()
        Me.Label日志加载中 = New System.Windows.Forms.Label()
        Me.TP网站木马查杀 = New System.Windows.Forms.TabPage()
        Me.GB查杀实时情况 = New System.Windows.Forms.GroupBox()
        Me.LB_查杀_发现木马 = New System.Windows.Forms.Label()
        Me.CB_查杀_查找木马 = New System.Windows.Forms.CheckBox()
        Me.LB_查杀_等待查杀 = New System.Windows.Forms.Label()
        Me.LB_查杀_代查杀文件 = New System.Windows.Forms.ListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CB_查杀_替换木马 = New System.Windows.Forms.CheckBox()
        Me.BT_查杀_开始查杀 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TB_查杀_替换内容 = New System.Windows.Forms.TextBox()
        Me.LB_查杀_状况 = New System.Windows.Forms.Label()
        Me.PB_查杀_查杀放大镜 = New System.Windows.Forms.PictureBox()
        Me.GB_查杀_查杀结果 = New System.Windows.Forms.GroupBox()
        Me.PB_查杀_进度 = New System.Windows.Forms.ProgressBar()
        Me.LB_查杀_结果 = New System.Windows.Forms.ListBox()
        Me.CMS_查杀_查看结果 = New System.Windows.Forms.ContextMenuStrip(Me.Components)
        Me.TSM_查杀_查看内容右键 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_查杀_打开目录右键 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GB_查杀_木马内容 = New System.Windows.Forms.GroupBox()
        Me.TB_查杀_木马内容 = New System.Windows.Forms.TextBox()
        Me.GB_查杀_查杀文件类型 = New System.Windows.Forms.GroupBox()
        Me.TB_查杀_文件类型 = New System.Windows.Forms.TextBox()
        Me.GB查杀目录 = New System.Windows.Forms.GroupBox()
        Me.BT_查杀_清空目录 = New System.Windows.Forms.Button()
        Me.BT_查杀_添加目录 = New System.Windows.Forms.Button()
        Me.LB_查杀_目录 = New System.Windows.Forms.ListBox()
        Me.其它安全工具 = New System.Windows.Forms.TabPage()
        Me.GroupBox_修改3389远程连接端口 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button_其它安全工具_确定修改3389 = New System.Windows.Forms.Button()
        Me.ComboBox其它安全工具_定时重启服务器分 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox其它安全工具_定时重启服务器时 = New System.Windows.Forms.ComboBox()
        Me.TextBox_其它安全工具_3389端口 = New System.Windows.Forms.TextBox()
        Me.CheckBox其它安全工具_定时重启系统 = New System.Windows.Forms.CheckBox()
        Me.GroupBox_防止ASP加密的木马运行 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_关闭shellapplication = New System.Windows.Forms.CheckBox()
        Me.CheckBox_关闭WscriptShell = New System.Windows.Forms.CheckBox()
        Me.CheckBox防止SYN洪水攻击 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_防止ASP加密的木马运行 = New System.Windows.Forms.CheckBox()
        Me.Button_其它安全工具_获取内存及CPU = New System.Windows.Forms.Button()
        Me.GroupBoxCPU管理 = New System.Windows.Forms.GroupBox()
        Me.LabelCPU管理 = New System.Windows.Forms.Label()
        Me.ProgressBarCPU管理 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox内存管理 = New System.Windows.Forms.GroupBox()
        Me.Label内存管理 = New System.Windows.Forms.Label()
        Me.ProgressBar内存管理 = New System.Windows.Forms.ProgressBar()
        Me.GroupBoxIIS管理 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox_其它安全工具_定时重启iis分 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_其它安全工具_定时重启iis时 = New System.Windows.Forms.ComboBox()
        Me.CheckBox_其它安全工具_定时重启iis = New System.Windows.Forms.CheckBox()
        Me.Label_其它安全工具_IIS状态 = New System.Windows.Forms.Label()
        Me.Button重启IIS = New System.Windows.Forms.Button()
        Me.Button启动IIS = New System.Windows.Forms.Button()
        Me.Button停止IIS = New System.Windows.Forms.Button()
        Me.意见建议反馈 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.QQ = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox反馈内容 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.folderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.Components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.Components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.Components)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.Components)
        Me.显示窗口ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.添加目录ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.开始监控ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.停止监控ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.监控设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.日志中心ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.关闭程序ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer发送邮件 = New System.Windows.Forms.Timer(Me.Components)
        Me.Timer每天时间 = New System.Windows.Forms.Timer(Me.Components)
        Me.Timer定时检测版本 = New System.Windows.Forms.Timer(Me.Components)
        Me.Timer木马特征 = New System.Windows.Forms.Timer(Me.Components)
        Me.SkinEngine1 = New Sunisoft.IrisSkin.SkinEngine(CType(Me, System.ComponentModel.Component))
        Me.Timer打开日志 = New System.Windows.Forms.Timer(Me.Components)
        Me.Timer每隔5分钟保全日志 = New System.Windows.Forms.Timer(Me.Components)
        Me.Timer暂停软件 = New System.Windows.Forms.Timer(Me.Components)
        Me.Timer开始查杀木马 = New System.Windows.Forms.Timer(Me.Components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Timer_每分 = New System.Windows.Forms.Timer(Me.Components)
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.监控中心.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.雷达效果1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ContextMenuStrip监控目录.SuspendLayout()
        Me.监控日志中心.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.ContextMenuStrip日志.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.ContextMenuStrip_日志详细右键.SuspendLayout()
        Me.TP网站木马查杀.SuspendLayout()
        Me.GB查杀实时情况.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PB_查杀_查杀放大镜, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB_查杀_查杀结果.SuspendLayout()
        Me.CMS_查杀_查看结果.SuspendLayout()
        Me.GB_查杀_木马内容.SuspendLayout()
        Me.GB_查杀_查杀文件类型.SuspendLayout()
        Me.GB查杀目录.SuspendLayout()
        Me.其它安全工具.SuspendLayout()
        Me.GroupBox_修改3389远程连接端口.SuspendLayout()
        Me.GroupBox_防止ASP加密的木马运行.SuspendLayout()
        Me.GroupBoxCPU管理.SuspendLayout()
        Me.GroupBox内存管理.SuspendLayout()
        Me.GroupBoxIIS管理.SuspendLayout()
        Me.意见建议反馈.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.雷达效果, Me.ToolStripStatusLabel监控状态, Me.邮箱方式, Me.ToolStripStatusLabel1, Me.StatusLabel2, Me.ToolStripStatusLabel硬盘号, Me.底部进度条信息, Me.底部进度条})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 528)
        Me.StatusStrip1.Name = Lookup.StringTable.ch(21048)
        Me.StatusStrip1.Size = New System.Drawing.Size(930, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = Lookup.StringTable.ch(21076)
        '
        '雷达效果
        '
        Me.雷达效果.Image = CType(resources.GetObject(Lookup.StringTable.ch(21104)), System.Drawing.Image)
        Me.雷达效果.Name = Lookup.StringTable.ch(21128)
        Me.雷达效果.Size = New System.Drawing.Size(16, 17)
        Me.雷达效果.Visible = False
        '
        'ToolStripStatusLabel监控状态
        '
        Me.ToolStripStatusLabel监控状态.Name = Lookup.StringTable.ch(21140)
        Me.ToolStripStatusLabel监控状态.Size = New System.Drawing.Size(29, 17)
        Me.ToolStripStatusLabel监控状态.Text = Lookup.StringTable.ch(21192)
        '
        '邮箱方式
        '
        Me.邮箱方式.Name = Lookup.StringTable.ch(21200)
        Me.邮箱方式.Size = New System.Drawing.Size(53, 17)
        Me.邮箱方式.Text = Lookup.StringTable.ch(21212)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = Lookup.StringTable.ch(21224)
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(227, 17)
        Me.ToolStripStatusLabel1.Text = Lookup.StringTable.ch(21270)
        '
        'StatusLabel2
        '
        Me.StatusLabel2.Name = Lookup.StringTable.ch(21336)
        Me.StatusLabel2.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel硬盘号
        '
        Me.ToolStripStatusLabel硬盘号.Name = Lookup.StringTable.ch(21344)
        Me.ToolStripStatusLabel硬盘号.Size = New System.Drawing.Size(47, 17)
        Me.ToolStripStatusLabel硬盘号.Text = Lookup.StringTable.ch(21394)
        Me.ToolStripStatusLabel硬盘号.ToolTipText = Lookup.StringTable.ch(21406)
        '
        '底部进度条信息
        '
        Me.底部进度条信息.Name = Lookup.StringTable.ch(21424)
        Me.底部进度条信息.Size = New System.Drawing.Size(0, 17)
        Me.底部进度条信息.Visible = False
        '
        '底部进度条
        '
        Me.底部进度条.Name = Lookup.StringTable.ch(21442)
        Me.底部进度条.Size = New System.Drawing.Size(100, 16)
        Me.底部进度条.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.监控中心)
        Me.TabControl1.Controls.Add(Me.监控日志中心)
        Me.TabControl1.Controls.Add(Me.TP网站木马查杀)
        Me.TabControl1.Controls.Add(Me.其它安全工具)
        Me.TabControl1.Controls.Add(Me.意见建议反馈)
        Me.TabControl1.ItemSize = New System.Drawing.Size(80, 25)
        Me.TabControl1.Location = New System.Drawing.Point(0, 1)
        Me.TabControl1.Name = Lookup.StringTable.ch(21456)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(930, 524)
        Me.TabControl1.TabIndex = 3
        '
        '监控中心
        '
        Me.监控中心.Controls.Add(Me.GroupBox2)
        Me.监控中心.Controls.Add(Me.GroupBox1)
        Me.监控中心.Controls.Add(Me.软件公告)
        Me.监控中心.Location = New System.Drawing.Point(4, 29)
        Me.监控中心.Name = Lookup.StringTable.ch(21482)
        Me.监控中心.Padding = New System.Windows.Forms.Padding(3)
        Me.监控中心.Size = New System.Drawing.Size(922, 491)
        Me.监控中心.TabIndex = 0
        Me.监控中心.Text = Lookup.StringTable.ch(21494)
        Me.监控中心.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ProgressBar1)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.ComboBox_软件皮肤)
        Me.GroupBox2.Controls.Add(Me.CheckBox改名保护)
        Me.GroupBox2.Controls.Add(Me.CheckBox木马特征)
        Me.GroupBox2.Controls.Add(Me.WebBrowser2)
        Me.GroupBox2.Controls.Add(Me.雷达效果1)
        Me.GroupBox2.Controls.Add(Me.Button发送Email设置)
        Me.GroupBox2.Controls.Add(Me.版本)
        Me.GroupBox2.Controls.Add(Me.LogListView)
        Me.GroupBox2.Controls.Add(Me.Button监控后缀)
        Me.GroupBox2.Controls.Add(Me.Button清空记录)
        Me.GroupBox2.Controls.Add(Me.Button停止监控)
        Me.GroupBox2.Controls.Add(Me.Button开始监控)
        Me.GroupBox2.Controls.Add(Me.CheckBox开机运行)
        Me.GroupBox2.Controls.Add(Me.CheckBox包含子目录)
        Me.GroupBox2.Location = New System.Drawing.Point(236, 6)
        Me.GroupBox2.Name = Lookup.StringTable.ch(21506)
        Me.GroupBox2.Size = New System.Drawing.Size(678, 458)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = Lookup.StringTable.ch(21528)
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(572, -3)
        Me.ProgressBar1.Name = Lookup.StringTable.ch(21544)
        Me.ProgressBar1.Size = New System.Drawing.Size(100, 10)
        Me.ProgressBar1.TabIndex = 19
        Me.ProgressBar1.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(549, 45)
        Me.Label8.Name = Lookup.StringTable.ch(21572)
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = Lookup.StringTable.ch(21588)
        '
        'ComboBox_软件皮肤
        '
        Me.ComboBox_软件皮肤.DropDownHeight = 206
        Me.ComboBox_软件皮肤.FormattingEnabled = True
        Me.ComboBox_软件皮肤.IntegralHeight = False
        Me.ComboBox_软件皮肤.Items.AddRange(New Object() {Lookup.StringTable.ch(21602), Lookup.StringTable.ch(21612), Lookup.StringTable.ch(21622), Lookup.StringTable.ch(21632), Lookup.StringTable.ch(21642), Lookup.StringTable.ch(21652), Lookup.StringTable.ch(21662), Lookup.StringTable.ch(21672), Lookup.StringTable.ch(21682), Lookup.StringTable.ch(21692), Lookup.StringTable.ch(21702)})
        Me.ComboBox_软件皮肤.Location = New System.Drawing.Point(609, 41)
        Me.ComboBox_软件皮肤.Name = Lookup.StringTable.ch(21714)
        Me.ComboBox_软件皮肤.Size = New System.Drawing.Size(63, 20)
        Me.ComboBox_软件皮肤.TabIndex = 17
        '
        'CheckBox改名保护
        '
        Me.CheckBox改名保护.AutoSize = True
        Me.CheckBox改名保护.Location = New System.Drawing.Point(394, 45)
        Me.CheckBox改名保护.Name = Lookup.StringTable.ch(21744)
        Me.CheckBox改名保护.Size = New System.Drawing.Size(144, 16)
        Me.CheckBox改名保护.TabIndex = 16
        Me.CheckBox改名保护.Text = Lookup.StringTable.ch(21772)
        Me.ToolTip1.SetToolTip(Me.CheckBox改名保护, Lookup.StringTable.ch(21796))
        Me.CheckBox改名保护.UseVisualStyleBackColor = True
        '
        'CheckBox木马特征
        '
        Me.CheckBox木马特征.AutoSize = True
        Me.CheckBox木马特征.Location = New System.Drawing.Point(236, 45)
        Me.CheckBox木马特征.Name = Lookup.StringTable.ch(21834)
        Me.CheckBox木马特征.Size = New System.Drawing.Size(144, 16)
        Me.CheckBox木马特征.TabIndex = 15
        Me.CheckBox木马特征.Text = Lookup.StringTable.ch(21862)
        Me.ToolTip1.SetToolTip(Me.CheckBox木马特征, Lookup.StringTable.ch(21886))
        Me.CheckBox木马特征.UseVisualStyleBackColor = True
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Location = New System.Drawing.Point(579, 381)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = Lookup.StringTable.ch(21958)
        Me.WebBrowser2.Size = New System.Drawing.Size(55, 40)
        Me.WebBrowser2.TabIndex = 14
        Me.WebBrowser2.Visible = False
        '
        '雷达效果1
        '
        Me.雷达效果1.Image = CType(resources.GetObject(Lookup.StringTable.ch(21984)), System.Drawing.Image)
        Me.雷达效果1.Location = New System.Drawing.Point(7, 16)
        Me.雷达效果1.Name = Lookup.StringTable.ch(22010)
        Me.雷达效果1.Size = New System.Drawing.Size(25, 25)
        Me.雷达效果1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.雷达效果1.TabIndex = 2
        Me.雷达效果1.TabStop = False
        Me.雷达效果1.Visible = False
        '
        'Button发送Email设置
        '
        Me.Button发送Email设置.Location = New System.Drawing.Point(391, 16)
        Me.Button发送Email设置.Name = Lookup.StringTable.ch(22024)
        Me.Button发送Email设置.Size = New System.Drawing.Size(119, 23)
        Me.Button发送Email设置.TabIndex = 13
        Me.Button发送Email设置.Text = Lookup.StringTable.ch(22058)
        Me.Button发送Email设置.UseVisualStyleBackColor = True
        '
        '版本
        '
        Me.版本.AutoSize = True
        Me.版本.Location = New System.Drawing.Point(198, 0)
        Me.版本.Name = Lookup.StringTable.ch(22080)
        Me.版本.Size = New System.Drawing.Size(23, 12)
        Me.版本.TabIndex = 12
        Me.版本.Text = Lookup.StringTable.ch(22088)
        Me.版本.Visible = False
        '
        'LogListView
        '
        Me.LogListView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LogListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.LogListView.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LogListView.FullRowSelect = True
        Me.LogListView.GridLines = True
        Me.LogListView.Location = New System.Drawing.Point(5, 67)
        Me.LogListView.Name = Lookup.StringTable.ch(22098)
        Me.LogListView.Size = New System.Drawing.Size(667, 385)
        Me.LogListView.SmallImageList = Me.IconList
        Me.LogListView.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.LogListView, Lookup.StringTable.ch(22120))
        Me.LogListView.UseCompatibleStateImageBehavior = False
        Me.LogListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = Lookup.StringTable.ch(22146)
        Me.ColumnHeader1.Width = 67
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = Lookup.StringTable.ch(22154)
        Me.ColumnHeader2.Width = 345
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = Lookup.StringTable.ch(22162)
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = Lookup.StringTable.ch(22174)
        Me.ColumnHeader4.Width = 120
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.查看内容ToolStripMenuItem, Me.打开目录ToolStripMenuItem, Me.ToolStripMenuItem1, Me.删除选中ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = Lookup.StringTable.ch(22182)
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(203, 76)
        '
        '查看内容ToolStripMenuItem
        '
        Me.查看内容ToolStripMenuItem.Image = CType(resources.GetObject(Lookup.StringTable.ch(22220)), System.Drawing.Image)
        Me.查看内容ToolStripMenuItem.Name = Lookup.StringTable.ch(22278)
        Me.查看内容ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.查看内容ToolStripMenuItem.Text = Lookup.StringTable.ch(22324)
        '
        '打开目录ToolStripMenuItem
        '
        Me.打开目录ToolStripMenuItem.Image = CType(resources.GetObject(Lookup.StringTable.ch(22336)), System.Drawing.Image)
        Me.打开目录ToolStripMenuItem.Name = Lookup.StringTable.ch(22394)
        Me.打开目录ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.打开目录ToolStripMenuItem.Text = Lookup.StringTable.ch(22440)
        Me.打开目录ToolStripMenuItem.ToolTipText = Lookup.StringTable.ch(22452)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = Lookup.StringTable.ch(22468)
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(199, 6)
        '
        '删除选中ToolStripMenuItem
        '
        Me.删除选中ToolStripMenuItem.Image = CType(resources.GetObject(Lookup.StringTable.ch(22508)), System.Drawing.Image)
        Me.删除选中ToolStripMenuItem.Name = Lookup.StringTable.ch(22566)
        Me.删除选中ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.删除选中ToolStripMenuItem.Text = Lookup.StringTable.ch(22612)
        '
        'IconList
        '
        Me.IconList.ImageStream = CType(resources.GetObject(Lookup.StringTable.ch(22640)), System.Windows.Forms.ImageListStreamer)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        Me.IconList.Images.SetKeyName(0, Lookup.StringTable.ch(22674))
        Me.IconList.Images.SetKeyName(1, Lookup.StringTable.ch(22702))
        Me.IconList.Images.SetKeyName(2, Lookup.StringTable.ch(22722))
        Me.IconList.Images.SetKeyName(3, Lookup.StringTable.ch(22740))
        Me.IconList.Images.SetKeyName(4, Lookup.StringTable.ch(22752))
        Me.IconList.Images.SetKeyName(5, Lookup.StringTable.ch(22760))
        Me.IconList.Images.SetKeyName(6, Lookup.StringTable.ch(22772))
        Me.IconList.Images.SetKeyName(7, Lookup.StringTable.ch(22788))
        Me.IconList.Images.SetKeyName(8, Lookup.StringTable.ch(22800))
        Me.IconList.Images.SetKeyName(9, Lookup.StringTable.ch(22814))
        Me.IconList.Images.SetKeyName(10, Lookup.StringTable.ch(22830))
        Me.IconList.Images.SetKeyName(11, Lookup.StringTable.ch(22842))
        Me.IconList.Images.SetKeyName(12, Lookup.StringTable.ch(22868))
        Me.IconList.Images.SetKeyName(13, Lookup.StringTable.ch(22892))
        Me.IconList.Images.SetKeyName(14, Lookup.StringTable.ch(22916))
        Me.IconList.Images.SetKeyName(15, Lookup.StringTable.ch(22944))
        Me.IconList.Images.SetKeyName(16, Lookup.StringTable.ch(22958))
        Me.IconList.Images.SetKeyName(17, Lookup.StringTable.ch(22972))
        Me.IconList.Images.SetKeyName(18, Lookup.StringTable.ch(22990))
        Me.IconList.Images.SetKeyName(19, Lookup.StringTable.ch(23004))
        Me.IconList.Images.SetKeyName(20, Lookup.StringTable.ch(23024))
        Me.IconList.Images.SetKeyName(21, Lookup.StringTable.ch(23042))
        Me.IconList.Images.SetKeyName(22, Lookup.StringTable.ch(23058))
        Me.IconList.Images.SetKeyName(23, Lookup.StringTable.ch(23084))
        Me.IconList.Images.SetKeyName(24, Lookup.StringTable.ch(23098))
        Me.IconList.Images.SetKeyName(25, Lookup.StringTable.ch(23122))
        Me.IconList.Images.SetKeyName(26, Lookup.StringTable.ch(23128))
        Me.IconList.Images.SetKeyName(27, Lookup.StringTable.ch(23150))
        Me.IconList.Images.SetKeyName(28, Lookup.StringTable.ch(23172))
        Me.IconList.Images.SetKeyName(29, Lookup.StringTable.ch(23192))
        Me.IconList.Images.SetKeyName(30, Lookup.StringTable.ch(23210))
        Me.IconList.Images.SetKeyName(31, Lookup.StringTable.ch(23238))
        Me.IconList.Images.SetKeyName(32, Lookup.StringTable.ch(23268))
        Me.IconList.Images.SetKeyName(33, Lookup.StringTable.ch(23306))
        Me.IconList.Images.SetKeyName(34, Lookup.StringTable.ch(23324))
        Me.IconList.Images.SetKeyName(35, Lookup.StringTable.ch(23364))
        Me.IconList.Images.SetKeyName(36, Lookup.StringTable.ch(23388))
        Me.IconList.Images.SetKeyName(37, Lookup.StringTable.ch(23404))
        '
        'Button监控后缀
        '
        Me.Button监控后缀.Location = New System.Drawing.Point(302, 16)
        Me.Button监控后缀.Name = Lookup.StringTable.ch(23428)
        Me.Button监控后缀.Size = New System.Drawing.Size(81, 23)
        Me.Button监控后缀.TabIndex = 5
        Me.Button监控后缀.Text = Lookup.StringTable.ch(23452)
        Me.Button监控后缀.UseVisualStyleBackColor = True
        '
        'Button清空记录
        '
        Me.Button清空记录.Location = New System.Drawing.Point(219, 16)
        Me.Button清空记录.Name = Lookup.StringTable.ch(23464)
        Me.Button清空记录.Size = New System.Drawing.Size(75, 23)
        Me.Button清空记录.TabIndex = 4
        Me.Button清空记录.Text = Lookup.StringTable.ch(23488)
        Me.Button清空记录.UseVisualStyleBackColor = True
        '
        'Button停止监控
        '
        Me.Button停止监控.Enabled = False
        Me.Button停止监控.Location = New System.Drawing.Point(136, 16)
        Me.Button停止监控.Name = Lookup.StringTable.ch(23500)
        Me.Button停止监控.Size = New System.Drawing.Size(75, 23)
        Me.Button停止监控.TabIndex = 3
        Me.Button停止监控.Text = Lookup.StringTable.ch(23524)
        Me.Button停止监控.UseVisualStyleBackColor = True
        '
        'Button开始监控
        '
        Me.Button开始监控.Location = New System.Drawing.Point(53, 16)
        Me.Button开始监控.Name = Lookup.StringTable.ch(23536)
        Me.Button开始监控.Size = New System.Drawing.Size(75, 23)
        Me.Button开始监控.TabIndex = 2
        Me.Button开始监控.Text = Lookup.StringTable.ch(23560)
        Me.Button开始监控.UseVisualStyleBackColor = True
        '
        'CheckBox开机运行
        '
        Me.CheckBox开机运行.AutoSize = True
        Me.CheckBox开机运行.Location = New System.Drawing.Point(150, 45)
        Me.CheckBox开机运行.Name = Lookup.StringTable.ch(23572)
        Me.CheckBox开机运行.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox开机运行.TabIndex = 1
        Me.CheckBox开机运行.Text = Lookup.StringTable.ch(23600)
        Me.CheckBox开机运行.UseVisualStyleBackColor = True
        '
        'CheckBox包含子目录
        '
        Me.CheckBox包含子目录.AutoSize = True
        Me.CheckBox包含子目录.Location = New System.Drawing.Point(52, 45)
        Me.CheckBox包含子目录.Name = Lookup.StringTable.ch(23612)
        Me.CheckBox包含子目录.Size = New System.Drawing.Size(84, 16)
        Me.CheckBox包含子目录.TabIndex = 0
        Me.CheckBox包含子目录.Text = Lookup.StringTable.ch(23642)
        Me.CheckBox包含子目录.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Button清空目录)
        Me.GroupBox1.Controls.Add(Me.Button删除选中)
        Me.GroupBox1.Controls.Add(Me.ListBox监控目录)
        Me.GroupBox1.Controls.Add(Me.Button添加目录)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = Lookup.StringTable.ch(23656)
        Me.GroupBox1.Size = New System.Drawing.Size(222, 458)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = Lookup.StringTable.ch(23678)
        '
        'Button清空目录
        '
        Me.Button清空目录.Location = New System.Drawing.Point(146, 20)
        Me.Button清空目录.Name = Lookup.StringTable.ch(23690)
        Me.Button清空目录.Size = New System.Drawing.Size(68, 23)
        Me.Button清空目录.TabIndex = 3
        Me.Button清空目录.Text = Lookup.StringTable.ch(23714)
        Me.Button清空目录.UseVisualStyleBackColor = True
        '
        'Button删除选中
        '
        Me.Button删除选中.Location = New System.Drawing.Point(75, 20)
        Me.Button删除选中.Name = Lookup.StringTable.ch(23726)
        Me.Button删除选中.Size = New System.Drawing.Size(68, 23)
        Me.Button删除选中.TabIndex = 2
        Me.Button删除选中.Text = Lookup.StringTable.ch(23750)
        Me.Button删除选中.UseVisualStyleBackColor = True
        '
        'ListBox监控目录
        '
        Me.ListBox监控目录.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListBox监控目录.ContextMenuStrip = Me.ContextMenuStrip监控目录
        Me.ListBox监控目录.FormattingEnabled = True
        Me.ListBox监控目录.HorizontalScrollbar = True
        Me.ListBox监控目录.ItemHeight = 12
        Me.ListBox监控目录.Location = New System.Drawing.Point(4, 49)
        Me.ListBox监控目录.Name = Lookup.StringTable.ch(23762)
        Me.ListBox监控目录.Size = New System.Drawing.Size(210, 400)
        Me.ListBox监控目录.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ListBox监控目录, Lookup.StringTable.ch(23788))
        '
        'ContextMenuStrip监控目录
        '
        Me.ContextMenuStrip监控目录.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        Me.ContextMenuStrip监控目录.Name = Lookup.StringTable.ch(23804)
        Me.ContextMenuStrip监控目录.Size = New System.Drawing.Size(119, 48)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = Lookup.StringTable.ch(23848)
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem4.Text = Lookup.StringTable.ch(23888)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = Lookup.StringTable.ch(23900)
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItem5.Text = Lookup.StringTable.ch(23940)
        '
        'Button添加目录
        '
        Me.Button添加目录.Location = New System.Drawing.Point(4, 20)
        Me.Button添加目录.Name = Lookup.StringTable.ch(23952)
        Me.Button添加目录.Size = New System.Drawing.Size(68, 23)
        Me.Button添加目录.TabIndex = 0
        Me.Button添加目录.Text = Lookup.StringTable.ch(23976)
        Me.Button添加目录.UseVisualStyleBackColor = True
        '
        '软件公告
        '
        Me.软件公告.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.软件公告.AutoSize = True
        Me.软件公告.Location = New System.Drawing.Point(11, 470)
        Me.软件公告.Name = Lookup.StringTable.ch(23988)
        Me.软件公告.Size = New System.Drawing.Size(29, 12)
        Me.软件公告.TabIndex = 2
        Me.软件公告.Text = Lookup.StringTable.ch(24000)
        '
        '监控日志中心
        '
        Me.监控日志中心.Controls.Add(Me.GroupBox3)
        Me.监控日志中心.Controls.Add(Me.GroupBox4)
        Me.监控日志中心.Location = New System.Drawing.Point(4, 29)
        Me.监控日志中心.Name = Lookup.StringTable.ch(24008)
        Me.监控日志中心.Padding = New System.Windows.Forms.Padding(3)
        Me.监控日志中心.Size = New System.Drawing.Size(922, 491)
        Me.监控日志中心.TabIndex = 1
        Me.监控日志中心.Text = Lookup.StringTable.ch(24024)
        Me.监控日志中心.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.BT_日志_停止加载日志)
        Me.GroupBox3.Controls.Add(Me.ListBox日志列表)
        Me.GroupBox3.Controls.Add(Me.LogListView2)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox3.Name = Lookup.StringTable.ch(24040)
        Me.GroupBox3.Size = New System.Drawing.Size(222, 476)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = Lookup.StringTable.ch(24062)
        '
        'BT_日志_停止加载日志
        '
        Me.BT_日志_停止加载日志.Location = New System.Drawing.Point(87, 191)
        Me.BT_日志_停止加载日志.Name = Lookup.StringTable.ch(24074)
        Me.BT_日志_停止加载日志.Size = New System.Drawing.Size(109, 23)
        Me.BT_日志_停止加载日志.TabIndex = 1
        Me.BT_日志_停止加载日志.Text = Lookup.StringTable.ch(24102)
        Me.BT_日志_停止加载日志.UseVisualStyleBackColor = True
        Me.BT_日志_停止加载日志.Visible = False
        '
        'ListBox日志列表
        '
        Me.ListBox日志列表.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox日志列表.FormattingEnabled = True
        Me.ListBox日志列表.ItemHeight = 12
        Me.ListBox日志列表.Location = New System.Drawing.Point(6, 20)
        Me.ListBox日志列表.Name = Lookup.StringTable.ch(24118)
        Me.ListBox日志列表.Size = New System.Drawing.Size(210, 448)
        Me.ListBox日志列表.TabIndex = 0
        '
        'LogListView2
        '
        Me.LogListView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.LogListView2.ContextMenuStrip = Me.ContextMenuStrip日志
        Me.LogListView2.FullRowSelect = True
        Me.LogListView2.GridLines = True
        Me.LogListView2.Location = New System.Drawing.Point(172, 4)
        Me.LogListView2.Name = Lookup.StringTable.ch(24144)
        Me.LogListView2.Size = New System.Drawing.Size(24, 10)
        Me.LogListView2.SmallImageList = Me.IconList
        Me.LogListView2.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.LogListView2, Lookup.StringTable.ch(24168))
        Me.LogListView2.UseCompatibleStateImageBehavior = False
        Me.LogListView2.View = System.Windows.Forms.View.Details
        Me.LogListView2.Visible = False
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = Lookup.StringTable.ch(24194)
        Me.ColumnHeader5.Width = 67
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = Lookup.StringTable.ch(24202)
        Me.ColumnHeader6.Width = 325
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = Lookup.StringTable.ch(24210)
        Me.ColumnHeader7.Width = 111
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = Lookup.StringTable.ch(24222)
        Me.ColumnHeader8.Width = 130
        '
        'ContextMenuStrip日志
        '
        Me.ContextMenuStrip日志.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.ToolStripMenuItem7, Me.ToolStripSeparator1, Me.ToolStripMenuItem6})
        Me.ContextMenuStrip日志.Name = Lookup.StringTable.ch(24230)
        Me.ContextMenuStrip日志.Size = New System.Drawing.Size(203, 76)
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Image = CType(resources.GetObject(Lookup.StringTable.ch(24268)), System.Drawing.Image)
        Me.ToolStripMenuItem8.Name = Lookup.StringTable.ch(24320)
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(202, 22)
        Me.ToolStripMenuItem8.Text = Lookup.StringTable.ch(24360)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Image = CType(resources.GetObject(Lookup.StringTable.ch(24372)), System.Drawing.Image)
        Me.ToolStripMenuItem7.Name = Lookup.StringTable.ch(24424)
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(202, 22)
        Me.ToolStripMenuItem7.Text = Lookup.StringTable.ch(24464)
        Me.ToolStripMenuItem7.ToolTipText = Lookup.StringTable.ch(24476)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = Lookup.StringTable.ch(24492)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(199, 6)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject(Lookup.StringTable.ch(24534)), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = Lookup.StringTable.ch(24586)
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(202, 22)
        Me.ToolStripMenuItem6.Text = Lookup.StringTable.ch(24626)
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.TB_日志_读取日志)
        Me.GroupBox4.Controls.Add(Me.Button_用记事本打开)
        Me.GroupBox4.Controls.Add(Me.Button_日志详细颜色)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.ComboBox_日志详细字体)
        Me.GroupBox4.Controls.Add(Me.Label日志加载中)
        Me.GroupBox4.Location = New System.Drawing.Point(236, 6)
        Me.GroupBox4.Name = Lookup.StringTable.ch(24654)
        Me.GroupBox4.Size = New System.Drawing.Size(678, 479)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = Lookup.StringTable.ch(24676)
        '
        'TB_日志_读取日志
        '
        Me.TB_日志_读取日志.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_日志_读取日志.AutoWordSelection = True
        Me.TB_日志_读取日志.ContextMenuStrip = Me.ContextMenuStrip_日志详细右键
        Me.TB_日志_读取日志.Location = New System.Drawing.Point(6, 46)
        Me.TB_日志_读取日志.Name = Lookup.StringTable.ch(24688)
        Me.TB_日志_读取日志.Size = New System.Drawing.Size(666, 422)
        Me.TB_日志_读取日志.TabIndex = 15
        Me.TB_日志_读取日志.Text = ""
        Me.TB_日志_读取日志.WordWrap = False
        '
        'ContextMenuStrip_日志详细右键
        '
        Me.ContextMenuStrip_日志详细右键.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_复制})
        Me.ContextMenuStrip_日志详细右键.Name = Lookup.StringTable.ch(24712)
        Me.ContextMenuStrip_日志详细右键.Size = New System.Drawing.Size(95, 26)
        '
        'ToolStripMenuItem_复制
        '
        Me.ToolStripMenuItem_复制.Name = Lookup.StringTable.ch(24762)
        Me.ToolStripMenuItem_复制.Size = New System.Drawing.Size(94, 22)
        Me.ToolStripMenuItem_复制.Text = Lookup.StringTable.ch(24806)
        '
        'Button_用记事本打开
        '
        Me.Button_用记事本打开.Location = New System.Drawing.Point(293, 17)
        Me.Button_用记事本打开.Name = Lookup.StringTable.ch(24814)
        Me.Button_用记事本打开.Size = New System.Drawing.Size(108, 23)
        Me.Button_用记事本打开.TabIndex = 19
        Me.Button_用记事本打开.Text = Lookup.StringTable.ch(24844)
        Me.Button_用记事本打开.UseVisualStyleBackColor = True
        '
        'Button_日志详细颜色
        '
        Me.Button_日志详细颜色.Location = New System.Drawing.Point(204, 17)
        Me.Button_日志详细颜色.Name = Lookup.StringTable.ch(24860)
        Me.Button_日志详细颜色.Size = New System.Drawing.Size(75, 23)
        Me.Button_日志详细颜色.TabIndex = 18
        Me.Button_日志详细颜色.Text = Lookup.StringTable.ch(24890)
        Me.Button_日志详细颜色.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 23)
        Me.Label7.Name = Lookup.StringTable.ch(24902)
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = Lookup.StringTable.ch(24918)
        '
        'ComboBox_日志详细字体
        '
        Me.ComboBox_日志详细字体.FormattingEnabled = True
        Me.ComboBox_日志详细字体.Items.AddRange(New Object() {Lookup.StringTable.ch(24932), Lookup.StringTable.ch(24938), Lookup.StringTable.ch(24946), Lookup.StringTable.ch(24954), Lookup.StringTable.ch(24962), Lookup.StringTable.ch(24970), Lookup.StringTable.ch(24978), Lookup.StringTable.ch(24986), Lookup.StringTable.ch(24994)})
        Me.ComboBox_日志详细字体.Location = New System.Drawing.Point(67, 20)
        Me.ComboBox_日志详细字体.Name = Lookup.StringTable.ch(25002)
        Me.ComboBox_日志详细字体.Size = New System.Drawing.Size(106, 20)
        Me.ComboBox_日志详细字体.TabIndex = 16
        '
        'Label日志加载中
        '
        Me.Label日志加载中.AutoSize = True
        Me.Label日志加载中.Font = New System.Drawing.Font(Lookup.StringTable.ch(25036), 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label日志加载中.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label日志加载中.Location = New System.Drawing.Point(251, 239)
        Me.Label日志加载中.Name = Lookup.StringTable.ch(25044)
        Me.Label日志加载中.Size = New System.Drawing.Size(117, 21)
        Me.Label日志加载中.TabIndex = 14
        Me.Label日志加载中.Text = Lookup.StringTable.ch(25068)
        Me.Label日志加载中.Visible = False
        '
        'TP网站木马查杀
        '
        Me.TP网站木马查杀.Controls.Add(Me.GB查杀实时情况)
        Me.TP网站木马查杀.Controls.Add(Me.GB查杀目录)
        Me.TP网站木马查杀.Location = New System.Drawing.Point(4, 29)
        Me.TP网站木马查杀.Name = Lookup.StringTable.ch(25086)
        Me.TP网站木马查杀.Padding = New System.Windows.Forms.Padding(3)
        Me.TP网站木马查杀.Size = New System.Drawing.Size(922, 491)
        Me.TP网站木马查杀.TabIndex = 4
        Me.TP网站木马查杀.Text = Lookup.StringTable.ch(25106)
        Me.ToolTip1.SetToolTip(Me.TP网站木马查杀, Lookup.StringTable.ch(25122))
        Me.TP网站木马查杀.ToolTipText = Lookup.StringTable.ch(25144)
        Me.TP网站木马查杀.UseVisualStyleBackColor = True
        '
        'GB查杀实时情况
        '
        Me.GB查杀实时情况.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GB查杀实时情况.Controls.Add(Me.LB_查杀_发现木马)
        Me.GB查杀实时情况.Controls.Add(Me.CB_查杀_查找木马)
        Me.GB查杀实时情况.Controls.Add(Me.LB_查杀_等待查杀)
        Me.GB查杀实时情况.Controls.Add(Me.LB_查杀_代查杀文件)
        Me.GB查杀实时情况.Controls.Add(Me.Label6)
        Me.GB查杀实时情况.Controls.Add(Me.CB_查杀_替换木马)
        Me.GB查杀实时情况.Controls.Add(Me.BT_查杀_开始查杀)
        Me.GB查杀实时情况.Controls.Add(Me.GroupBox5)
        Me.GB查杀实时情况.Controls.Add(Me.LB_查杀_状况)
        Me.GB查杀实时情况.Controls.Add(Me.PB_查杀_查杀放大镜)
        Me.GB查杀实时情况.Controls.Add(Me.GB_查杀_查杀结果)
        Me.GB查杀实时情况.Controls.Add(Me.GB_查杀_木马内容)
        Me.GB查杀实时情况.Controls.Add(Me.GB_查杀_查杀文件类型)
        Me.GB查杀实时情况.Location = New System.Drawing.Point(238, 6)
        Me.GB查杀实时情况.Name = Lookup.StringTable.ch(25166)
        Me.GB查杀实时情况.Size = New System.Drawing.Size(678, 479)
        Me.GB查杀实时情况.TabIndex = 1
        Me.GB查杀实时情况.TabStop = False
        Me.GB查杀实时情况.Text = Lookup.StringTable.ch(25186)
        '
        'LB_查杀_发现木马
        '
        Me.LB_查杀_发现木马.AutoSize = True
        Me.LB_查杀_发现木马.ForeColor = System.Drawing.Color.Red
        Me.LB_查杀_发现木马.Location = New System.Drawing.Point(393, 324)
        Me.LB_查杀_发现木马.Name = Lookup.StringTable.ch(25204)
        Me.LB_查杀_发现木马.Size = New System.Drawing.Size(41, 12)
        Me.LB_查杀_发现木马.TabIndex = 13
        Me.LB_查杀_发现木马.Text = Lookup.StringTable.ch(25228)
        Me.LB_查杀_发现木马.Visible = False
        '
        'CB_查杀_查找木马
        '
        Me.CB_查杀_查找木马.AutoSize = True
        Me.CB_查杀_查找木马.Checked = True
        Me.CB_查杀_查找木马.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_查杀_查找木马.Location = New System.Drawing.Point(8, 276)
        Me.CB_查杀_查找木马.Name = Lookup.StringTable.ch(25244)
        Me.CB_查杀_查找木马.Size = New System.Drawing.Size(72, 16)
        Me.CB_查杀_查找木马.TabIndex = 12
        Me.CB_查杀_查找木马.Text = Lookup.StringTable.ch(25268)
        Me.CB_查杀_查找木马.UseVisualStyleBackColor = True
        '
        'LB_查杀_等待查杀
        '
        Me.LB_查杀_等待查杀.AutoSize = True
        Me.LB_查杀_等待查杀.Location = New System.Drawing.Point(53, 324)
        Me.LB_查杀_等待查杀.Name = Lookup.StringTable.ch(25280)
        Me.LB_查杀_等待查杀.Size = New System.Drawing.Size(59, 12)
        Me.LB_查杀_等待查杀.TabIndex = 10
        Me.LB_查杀_等待查杀.Text = Lookup.StringTable.ch(25304)
        Me.LB_查杀_等待查杀.Visible = False
        '
        'LB_查杀_代查杀文件
        '
        Me.LB_查杀_代查杀文件.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_查杀_代查杀文件.FormattingEnabled = True
        Me.LB_查杀_代查杀文件.ItemHeight = 12
        Me.LB_查杀_代查杀文件.Location = New System.Drawing.Point(482, 274)
        Me.LB_查杀_代查杀文件.Name = Lookup.StringTable.ch(25318)
        Me.LB_查杀_代查杀文件.Size = New System.Drawing.Size(114, 24)
        Me.LB_查杀_代查杀文件.TabIndex = 3
        Me.LB_查杀_代查杀文件.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font(Lookup.StringTable.ch(25344), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(306, 276)
        Me.Label6.Name = Lookup.StringTable.ch(25352)
        Me.Label6.Size = New System.Drawing.Size(152, 16)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = Lookup.StringTable.ch(25368)
        '
        'CB_查杀_替换木马
        '
        Me.CB_查杀_替换木马.AutoSize = True
        Me.CB_查杀_替换木马.Location = New System.Drawing.Point(91, 277)
        Me.CB_查杀_替换木马.Name = Lookup.StringTable.ch(25390)
        Me.CB_查杀_替换木马.Size = New System.Drawing.Size(72, 16)
        Me.CB_查杀_替换木马.TabIndex = 8
        Me.CB_查杀_替换木马.Text = Lookup.StringTable.ch(25414)
        Me.CB_查杀_替换木马.UseVisualStyleBackColor = True
        '
        'BT_查杀_开始查杀
        '
        Me.BT_查杀_开始查杀.Location = New System.Drawing.Point(166, 272)
        Me.BT_查杀_开始查杀.Name = Lookup.StringTable.ch(25426)
        Me.BT_查杀_开始查杀.Size = New System.Drawing.Size(127, 23)
        Me.BT_查杀_开始查杀.TabIndex = 1
        Me.BT_查杀_开始查杀.Text = Lookup.StringTable.ch(25450)
        Me.ToolTip1.SetToolTip(Me.BT_查杀_开始查杀, Lookup.StringTable.ch(25466))
        Me.BT_查杀_开始查杀.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.TB_查杀_替换内容)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 182)
        Me.GroupBox5.Name = Lookup.StringTable.ch(25486)
        Me.GroupBox5.Size = New System.Drawing.Size(666, 85)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = Lookup.StringTable.ch(25508)
        '
        'TB_查杀_替换内容
        '
        Me.TB_查杀_替换内容.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_查杀_替换内容.Location = New System.Drawing.Point(6, 20)
        Me.TB_查杀_替换内容.Multiline = True
        Me.TB_查杀_替换内容.Name = Lookup.StringTable.ch(25522)
        Me.TB_查杀_替换内容.Size = New System.Drawing.Size(654, 59)
        Me.TB_查杀_替换内容.TabIndex = 0
        '
        'LB_查杀_状况
        '
        Me.LB_查杀_状况.AutoSize = True
        Me.LB_查杀_状况.Location = New System.Drawing.Point(53, 304)
        Me.LB_查杀_状况.Name = Lookup.StringTable.ch(25546)
        Me.LB_查杀_状况.Size = New System.Drawing.Size(83, 12)
        Me.LB_查杀_状况.TabIndex = 5
        Me.LB_查杀_状况.Text = Lookup.StringTable.ch(25566)
        Me.LB_查杀_状况.Visible = False
        '
        'PB_查杀_查杀放大镜
        '
        Me.PB_查杀_查杀放大镜.Image = CType(resources.GetObject(Lookup.StringTable.ch(25586)), System.Drawing.Image)
        Me.PB_查杀_查杀放大镜.Location = New System.Drawing.Point(9, 304)
        Me.PB_查杀_查杀放大镜.Name = Lookup.StringTable.ch(25624)
        Me.PB_查杀_查杀放大镜.Size = New System.Drawing.Size(33, 27)
        Me.PB_查杀_查杀放大镜.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PB_查杀_查杀放大镜.TabIndex = 2
        Me.PB_查杀_查杀放大镜.TabStop = False
        Me.PB_查杀_查杀放大镜.Visible = False
        '
        'GB_查杀_查杀结果
        '
        Me.GB_查杀_查杀结果.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GB_查杀_查杀结果.Controls.Add(Me.PB_查杀_进度)
        Me.GB_查杀_查杀结果.Controls.Add(Me.LB_查杀_结果)
        Me.GB_查杀_查杀结果.Location = New System.Drawing.Point(6, 343)
        Me.GB_查杀_查杀结果.Name = Lookup.StringTable.ch(25650)
        Me.GB_查杀_查杀结果.Size = New System.Drawing.Size(666, 130)
        Me.GB_查杀_查杀结果.TabIndex = 4
        Me.GB_查杀_查杀结果.TabStop = False
        Me.GB_查杀_查杀结果.Text = Lookup.StringTable.ch(25674)
        '
        'PB_查杀_进度
        '
        Me.PB_查杀_进度.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PB_查杀_进度.Location = New System.Drawing.Point(98, 4)
        Me.PB_查杀_进度.Name = Lookup.StringTable.ch(25692)
        Me.PB_查杀_进度.Size = New System.Drawing.Size(562, 10)
        Me.PB_查杀_进度.TabIndex = 1
        '
        'LB_查杀_结果
        '
        Me.LB_查杀_结果.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB_查杀_结果.ContextMenuStrip = Me.CMS_查杀_查看结果
        Me.LB_查杀_结果.FormattingEnabled = True
        Me.LB_查杀_结果.ItemHeight = 12
        Me.LB_查杀_结果.Location = New System.Drawing.Point(6, 20)
        Me.LB_查杀_结果.Name = Lookup.StringTable.ch(25712)
        Me.LB_查杀_结果.Size = New System.Drawing.Size(654, 100)
        Me.LB_查杀_结果.TabIndex = 0
        '
        'CMS_查杀_查看结果
        '
        Me.CMS_查杀_查看结果.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_查杀_查看内容右键, Me.TSM_查杀_打开目录右键})
        Me.CMS_查杀_查看结果.Name = Lookup.StringTable.ch(25732)
        Me.CMS_查杀_查看结果.Size = New System.Drawing.Size(119, 48)
        '
        'TSM_查杀_查看内容右键
        '
        Me.TSM_查杀_查看内容右键.Image = CType(resources.GetObject(Lookup.StringTable.ch(25770)), System.Drawing.Image)
        Me.TSM_查杀_查看内容右键.Name = Lookup.StringTable.ch(25812)
        Me.TSM_查杀_查看内容右键.Size = New System.Drawing.Size(118, 22)
        Me.TSM_查杀_查看内容右键.Text = Lookup.StringTable.ch(25842)
        '
        'TSM_查杀_打开目录右键
        '
        Me.TSM_查杀_打开目录右键.Image = CType(resources.GetObject(Lookup.StringTable.ch(25854)), System.Drawing.Image)
        Me.TSM_查杀_打开目录右键.Name = Lookup.StringTable.ch(25896)
        Me.TSM_查杀_打开目录右键.Size = New System.Drawing.Size(118, 22)
        Me.TSM_查杀_打开目录右键.Text = Lookup.StringTable.ch(25926)
        Me.TSM_查杀_打开目录右键.ToolTipText = Lookup.StringTable.ch(25938)
        '
        'GB_查杀_木马内容
        '
        Me.GB_查杀_木马内容.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GB_查杀_木马内容.Controls.Add(Me.TB_查杀_木马内容)
        Me.GB_查杀_木马内容.Location = New System.Drawing.Point(6, 75)
        Me.GB_查杀_木马内容.Name = Lookup.StringTable.ch(25954)
        Me.GB_查杀_木马内容.Size = New System.Drawing.Size(666, 101)
        Me.GB_查杀_木马内容.TabIndex = 3
        Me.GB_查杀_木马内容.TabStop = False
        Me.GB_查杀_木马内容.Text = Lookup.StringTable.ch(25978)
        '
        'TB_查杀_木马内容
        '
        Me.TB_查杀_木马内容.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_查杀_木马内容.Location = New System.Drawing.Point(6, 20)
        Me.TB_查杀_木马内容.Multiline = True
        Me.TB_查杀_木马内容.Name = Lookup.StringTable.ch(25992)
        Me.TB_查杀_木马内容.Size = New System.Drawing.Size(654, 73)
        Me.TB_查杀_木马内容.TabIndex = 0
        '
        'GB_查杀_查杀文件类型
        '
        Me.GB_查杀_查杀文件类型.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GB_查杀_查杀文件类型.Controls.Add(Me.TB_查杀_文件类型)
        Me.GB_查杀_查杀文件类型.Location = New System.Drawing.Point(6, 20)
        Me.GB_查杀_查杀文件类型.Name = Lookup.StringTable.ch(26016)
        Me.GB_查杀_查杀文件类型.Size = New System.Drawing.Size(666, 49)
        Me.GB_查杀_查杀文件类型.TabIndex = 2
        Me.GB_查杀_查杀文件类型.TabStop = False
        Me.GB_查杀_查杀文件类型.Text = Lookup.StringTable.ch(26044)
        '
        'TB_查杀_文件类型
        '
        Me.TB_查杀_文件类型.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_查杀_文件类型.Location = New System.Drawing.Point(6, 20)
        Me.TB_查杀_文件类型.Name = Lookup.StringTable.ch(26062)
        Me.TB_查杀_文件类型.Size = New System.Drawing.Size(654, 21)
        Me.TB_查杀_文件类型.TabIndex = 1
        Me.TB_查杀_文件类型.Text = Lookup.StringTable.ch(26086)
        '
        'GB查杀目录
        '
        Me.GB查杀目录.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GB查杀目录.Controls.Add(Me.BT_查杀_清空目录)
        Me.GB查杀目录.Controls.Add(Me.BT_查杀_添加目录)
        Me.GB查杀目录.Controls.Add(Me.LB_查杀_目录)
        Me.GB查杀目录.Location = New System.Drawing.Point(8, 6)
        Me.GB查杀目录.Name = Lookup.StringTable.ch(26140)
        Me.GB查杀目录.Size = New System.Drawing.Size(222, 479)
        Me.GB查杀目录.TabIndex = 0
        Me.GB查杀目录.TabStop = False
        Me.GB查杀目录.Text = Lookup.StringTable.ch(26156)
        '
        'BT_查杀_清空目录
        '
        Me.BT_查杀_清空目录.Location = New System.Drawing.Point(109, 20)
        Me.BT_查杀_清空目录.Name = Lookup.StringTable.ch(26170)
        Me.BT_查杀_清空目录.Size = New System.Drawing.Size(107, 23)
        Me.BT_查杀_清空目录.TabIndex = 2
        Me.BT_查杀_清空目录.Text = Lookup.StringTable.ch(26194)
        Me.BT_查杀_清空目录.UseVisualStyleBackColor = True
        '
        'BT_查杀_添加目录
        '
        Me.BT_查杀_添加目录.Location = New System.Drawing.Point(6, 20)
        Me.BT_查杀_添加目录.Name = Lookup.StringTable.ch(26206)
        Me.BT_查杀_添加目录.Size = New System.Drawing.Size(97, 23)
        Me.BT_查杀_添加目录.TabIndex = 1
        Me.BT_查杀_添加目录.Text = Lookup.StringTable.ch(26230)
        Me.BT_查杀_添加目录.UseVisualStyleBackColor = True
        '
        'LB_查杀_目录
        '
        Me.LB_查杀_目录.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LB_查杀_目录.FormattingEnabled = True
        Me.LB_查杀_目录.ItemHeight = 12
        Me.LB_查杀_目录.Location = New System.Drawing.Point(6, 49)
        Me.LB_查杀_目录.Name = Lookup.StringTable.ch(26242)
        Me.LB_查杀_目录.Size = New System.Drawing.Size(210, 424)
        Me.LB_查杀_目录.TabIndex = 0
        '
        '其它安全工具
        '
        Me.其它安全工具.Controls.Add(Me.GroupBox_修改3389远程连接端口)
        Me.其它安全工具.Controls.Add(Me.GroupBox_防止ASP加密的木马运行)
        Me.其它安全工具.Controls.Add(Me.Button_其它安全工具_获取内存及CPU)
        Me.其它安全工具.Controls.Add(Me.GroupBoxCPU管理)
        Me.其它安全工具.Controls.Add(Me.GroupBox内存管理)
        Me.其它安全工具.Controls.Add(Me.GroupBoxIIS管理)
        Me.其它安全工具.Location = New System.Drawing.Point(4, 29)
        Me.其它安全工具.Name = Lookup.StringTable.ch(26262)
        Me.其它安全工具.Size = New System.Drawing.Size(922, 491)
        Me.其它安全工具.TabIndex = 3
        Me.其它安全工具.Text = Lookup.StringTable.ch(26278)
        Me.其它安全工具.ToolTipText = Lookup.StringTable.ch(26294)
        Me.其它安全工具.UseVisualStyleBackColor = True
        '
        'GroupBox_修改3389远程连接端口
        '
        Me.GroupBox_修改3389远程连接端口.Controls.Add(Me.Label12)
        Me.GroupBox_修改3389远程连接端口.Controls.Add(Me.Label11)
        Me.GroupBox_修改3389远程连接端口.Controls.Add(Me.Button_其它安全工具_确定修改3389)
        Me.GroupBox_修改3389远程连接端口.Controls.Add(Me.ComboBox其它安全工具_定时重启服务器分)
        Me.GroupBox_修改3389远程连接端口.Controls.Add(Me.Label10)
        Me.GroupBox_修改3389远程连接端口.Controls.Add(Me.ComboBox其它安全工具_定时重启服务器时)
        Me.GroupBox_修改3389远程连接端口.Controls.Add(Me.TextBox_其它安全工具_3389端口)
        Me.GroupBox_修改3389远程连接端口.Controls.Add(Me.CheckBox其它安全工具_定时重启系统)
        Me.GroupBox_修改3389远程连接端口.Location = New System.Drawing.Point(8, 278)
        Me.GroupBox_修改3389远程连接端口.Name = Lookup.StringTable.ch(26316)
        Me.GroupBox_修改3389远程连接端口.Size = New System.Drawing.Size(333, 94)
        Me.GroupBox_修改3389远程连接端口.TabIndex = 8
        Me.GroupBox_修改3389远程连接端口.TabStop = False
        Me.GroupBox_修改3389远程连接端口.Text = Lookup.StringTable.ch(26362)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 66)
        Me.Label12.Name = Lookup.StringTable.ch(26406)
        Me.Label12.Size = New System.Drawing.Size(41, 12)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = Lookup.StringTable.ch(26424)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(120, 66)
        Me.Label11.Name = Lookup.StringTable.ch(26434)
        Me.Label11.Size = New System.Drawing.Size(17, 12)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = Lookup.StringTable.ch(26452)
        '
        'Button_其它安全工具_确定修改3389
        '
        Me.Button_其它安全工具_确定修改3389.Location = New System.Drawing.Point(222, 23)
        Me.Button_其它安全工具_确定修改3389.Name = Lookup.StringTable.ch(26458)
        Me.Button_其它安全工具_确定修改3389.Size = New System.Drawing.Size(75, 23)
        Me.Button_其它安全工具_确定修改3389.TabIndex = 2
        Me.Button_其它安全工具_确定修改3389.Text = Lookup.StringTable.ch(26506)
        Me.Button_其它安全工具_确定修改3389.UseVisualStyleBackColor = True
        '
        'ComboBox其它安全工具_定时重启服务器分
        '
        Me.ComboBox其它安全工具_定时重启服务器分.FormattingEnabled = True
        Me.ComboBox其它安全工具_定时重启服务器分.Items.AddRange(New Object() {Lookup.StringTable.ch(26518), Lookup.StringTable.ch(26526), Lookup.StringTable.ch(26534), Lookup.StringTable.ch(26542), Lookup.StringTable.ch(26550), Lookup.StringTable.ch(26558), Lookup.StringTable.ch(26566), Lookup.StringTable.ch(26574), Lookup.StringTable.ch(26582), Lookup.StringTable.ch(26590), Lookup.StringTable.ch(26598)})
        Me.ComboBox其它安全工具_定时重启服务器分.Location = New System.Drawing.Point(142, 62)
        Me.ComboBox其它安全工具_定时重启服务器分.Name = Lookup.StringTable.ch(26606)
        Me.ComboBox其它安全工具_定时重启服务器分.Size = New System.Drawing.Size(57, 20)
        Me.ComboBox其它安全工具_定时重启服务器分.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 29)
        Me.Label10.Name = Lookup.StringTable.ch(26656)
        Me.Label10.Size = New System.Drawing.Size(77, 12)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = Lookup.StringTable.ch(26674)
        '
        'ComboBox其它安全工具_定时重启服务器时
        '
        Me.ComboBox其它安全工具_定时重启服务器时.FormattingEnabled = True
        Me.ComboBox其它安全工具_定时重启服务器时.Items.AddRange(New Object() {Lookup.StringTable.ch(26690), Lookup.StringTable.ch(26698), Lookup.StringTable.ch(26706), Lookup.StringTable.ch(26714), Lookup.StringTable.ch(26722), Lookup.StringTable.ch(26730), Lookup.StringTable.ch(26738), Lookup.StringTable.ch(26746), Lookup.StringTable.ch(26754), Lookup.StringTable.ch(26762), Lookup.StringTable.ch(26770), Lookup.StringTable.ch(26778), Lookup.StringTable.ch(26786), Lookup.StringTable.ch(26794), Lookup.StringTable.ch(26802), Lookup.StringTable.ch(26810), Lookup.StringTable.ch(26818), Lookup.StringTable.ch(26826), Lookup.StringTable.ch(26834), Lookup.StringTable.ch(26842), Lookup.StringTable.ch(26850), Lookup.StringTable.ch(26858), Lookup.StringTable.ch(26866), Lookup.StringTable.ch(26874)})
        Me.ComboBox其它安全工具_定时重启服务器时.Location = New System.Drawing.Point(58, 62)
        Me.ComboBox其它安全工具_定时重启服务器时.Name = Lookup.StringTable.ch(26882)
        Me.ComboBox其它安全工具_定时重启服务器时.Size = New System.Drawing.Size(57, 20)
        Me.ComboBox其它安全工具_定时重启服务器时.TabIndex = 5
        '
        'TextBox_其它安全工具_3389端口
        '
        Me.TextBox_其它安全工具_3389端口.Location = New System.Drawing.Point(94, 25)
        Me.TextBox_其它安全工具_3389端口.Name = Lookup.StringTable.ch(26932)
        Me.TextBox_其它安全工具_3389端口.Size = New System.Drawing.Size(100, 21)
        Me.TextBox_其它安全工具_3389端口.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TextBox_其它安全工具_3389端口, Lookup.StringTable.ch(26978))
        '
        'CheckBox其它安全工具_定时重启系统
        '
        Me.CheckBox其它安全工具_定时重启系统.AutoSize = True
        Me.CheckBox其它安全工具_定时重启系统.Location = New System.Drawing.Point(204, 64)
        Me.CheckBox其它安全工具_定时重启系统.Name = Lookup.StringTable.ch(27042)
        Me.CheckBox其它安全工具_定时重启系统.Size = New System.Drawing.Size(108, 16)
        Me.CheckBox其它安全工具_定时重启系统.TabIndex = 4
        Me.CheckBox其它安全工具_定时重启系统.Text = Lookup.StringTable.ch(27088)
        Me.CheckBox其它安全工具_定时重启系统.UseVisualStyleBackColor = True
        '
        'GroupBox_防止ASP加密的木马运行
        '
        Me.GroupBox_防止ASP加密的木马运行.Controls.Add(Me.CheckBox_关闭shellapplication)
        Me.GroupBox_防止ASP加密的木马运行.Controls.Add(Me.CheckBox_关闭WscriptShell)
        Me.GroupBox_防止ASP加密的木马运行.Controls.Add(Me.CheckBox防止SYN洪水攻击)
        Me.GroupBox_防止ASP加密的木马运行.Controls.Add(Me.CheckBox_防止ASP加密的木马运行)
        Me.GroupBox_防止ASP加密的木马运行.Location = New System.Drawing.Point(8, 134)
        Me.GroupBox_防止ASP加密的木马运行.Name = Lookup.StringTable.ch(27106)
        Me.GroupBox_防止ASP加密的木马运行.Size = New System.Drawing.Size(333, 138)
        Me.GroupBox_防止ASP加密的木马运行.TabIndex = 7
        Me.GroupBox_防止ASP加密的木马运行.TabStop = False
        Me.GroupBox_防止ASP加密的木马运行.Text = Lookup.StringTable.ch(27152)
        '
        'CheckBox_关闭shellapplication
        '
        Me.CheckBox_关闭shellapplication.AutoSize = True
        Me.CheckBox_关闭shellapplication.Location = New System.Drawing.Point(169, 54)
        Me.CheckBox_关闭shellapplication.Name = Lookup.StringTable.ch(27184)
        Me.CheckBox_关闭shellapplication.Size = New System.Drawing.Size(150, 16)
        Me.CheckBox_关闭shellapplication.TabIndex = 2
        Me.CheckBox_关闭shellapplication.Text = Lookup.StringTable.ch(27242)
        Me.ToolTip1.SetToolTip(Me.CheckBox_关闭shellapplication, Lookup.StringTable.ch(27284))
        Me.CheckBox_关闭shellapplication.UseVisualStyleBackColor = True
        '
        'CheckBox_关闭WscriptShell
        '
        Me.CheckBox_关闭WscriptShell.AutoSize = True
        Me.CheckBox_关闭WscriptShell.Location = New System.Drawing.Point(10, 54)
        Me.CheckBox_关闭WscriptShell.Name = Lookup.StringTable.ch(27508)
        Me.CheckBox_关闭WscriptShell.Size = New System.Drawing.Size(126, 16)
        Me.CheckBox_关闭WscriptShell.TabIndex = 1
        Me.CheckBox_关闭WscriptShell.Text = Lookup.StringTable.ch(27558)
        Me.ToolTip1.SetToolTip(Me.CheckBox_关闭WscriptShell, Lookup.StringTable.ch(27592))
        Me.CheckBox_关闭WscriptShell.UseVisualStyleBackColor = True
        '
        'CheckBox防止SYN洪水攻击
        '
        Me.CheckBox防止SYN洪水攻击.AutoSize = True
        Me.CheckBox防止SYN洪水攻击.Location = New System.Drawing.Point(169, 20)
        Me.CheckBox防止SYN洪水攻击.Name = Lookup.StringTable.ch(27816)
        Me.CheckBox防止SYN洪水攻击.Size = New System.Drawing.Size(114, 16)
        Me.CheckBox防止SYN洪水攻击.TabIndex = 0
        Me.CheckBox防止SYN洪水攻击.Text = Lookup.StringTable.ch(27854)
        Me.ToolTip1.SetToolTip(Me.CheckBox防止SYN洪水攻击, Lookup.StringTable.ch(27876))
        Me.CheckBox防止SYN洪水攻击.UseVisualStyleBackColor = True
        '
        'CheckBox_防止ASP加密的木马运行
        '
        Me.CheckBox_防止ASP加密的木马运行.AutoSize = True
        Me.CheckBox_防止ASP加密的木马运行.Location = New System.Drawing.Point(11, 20)
        Me.CheckBox_防止ASP加密的木马运行.Name = Lookup.StringTable.ch(27898)
        Me.CheckBox_防止ASP加密的木马运行.Size = New System.Drawing.Size(150, 16)
        Me.CheckBox_防止ASP加密的木马运行.TabIndex = 0
        Me.CheckBox_防止ASP加密的木马运行.Text = Lookup.StringTable.ch(27944)
        Me.ToolTip1.SetToolTip(Me.CheckBox_防止ASP加密的木马运行, Lookup.StringTable.ch(27972))
        Me.CheckBox_防止ASP加密的木马运行.UseVisualStyleBackColor = True
        '
        'Button_其它安全工具_获取内存及CPU
        '
        Me.Button_其它安全工具_获取内存及CPU.Location = New System.Drawing.Point(347, 9)
        Me.Button_其它安全工具_获取内存及CPU.Name = Lookup.StringTable.ch(28062)
        Me.Button_其它安全工具_获取内存及CPU.Size = New System.Drawing.Size(75, 64)
        Me.Button_其它安全工具_获取内存及CPU.TabIndex = 6
        Me.Button_其它安全工具_获取内存及CPU.Text = Lookup.StringTable.ch(28110)
        Me.Button_其它安全工具_获取内存及CPU.UseVisualStyleBackColor = True
        '
        'GroupBoxCPU管理
        '
        Me.GroupBoxCPU管理.Controls.Add(Me.LabelCPU管理)
        Me.GroupBoxCPU管理.Controls.Add(Me.ProgressBarCPU管理)
        Me.GroupBoxCPU管理.Location = New System.Drawing.Point(660, 3)
        Me.GroupBoxCPU管理.Name = Lookup.StringTable.ch(28138)
        Me.GroupBoxCPU管理.Size = New System.Drawing.Size(225, 70)
        Me.GroupBoxCPU管理.TabIndex = 5
        Me.GroupBoxCPU管理.TabStop = False
        Me.GroupBoxCPU管理.Text = Lookup.StringTable.ch(28168)
        '
        'LabelCPU管理
        '
        Me.LabelCPU管理.AutoSize = True
        Me.LabelCPU管理.Location = New System.Drawing.Point(6, 49)
        Me.LabelCPU管理.Name = Lookup.StringTable.ch(28182)
        Me.LabelCPU管理.Size = New System.Drawing.Size(77, 12)
        Me.LabelCPU管理.TabIndex = 1
        Me.LabelCPU管理.Text = Lookup.StringTable.ch(28206)
        '
        'ProgressBarCPU管理
        '
        Me.ProgressBarCPU管理.Location = New System.Drawing.Point(6, 20)
        Me.ProgressBarCPU管理.Name = Lookup.StringTable.ch(28226)
        Me.ProgressBarCPU管理.Size = New System.Drawing.Size(213, 23)
        Me.ProgressBarCPU管理.TabIndex = 0
        '
        'GroupBox内存管理
        '
        Me.GroupBox内存管理.Controls.Add(Me.Label内存管理)
        Me.GroupBox内存管理.Controls.Add(Me.ProgressBar内存管理)
        Me.GroupBox内存管理.Location = New System.Drawing.Point(425, 3)
        Me.GroupBox内存管理.Name = Lookup.StringTable.ch(28262)
        Me.GroupBox内存管理.Size = New System.Drawing.Size(229, 70)
        Me.GroupBox内存管理.TabIndex = 4
        Me.GroupBox内存管理.TabStop = False
        Me.GroupBox内存管理.Text = Lookup.StringTable.ch(28290)
        '
        'Label内存管理
        '
        Me.Label内存管理.AutoSize = True
        Me.Label内存管理.Location = New System.Drawing.Point(6, 49)
        Me.Label内存管理.Name = Lookup.StringTable.ch(28302)
        Me.Label内存管理.Size = New System.Drawing.Size(59, 12)
        Me.Label内存管理.TabIndex = 1
        Me.Label内存管理.Text = Lookup.StringTable.ch(28324)
        '
        'ProgressBar内存管理
        '
        Me.ProgressBar内存管理.Location = New System.Drawing.Point(6, 20)
        Me.ProgressBar内存管理.Name = Lookup.StringTable.ch(28338)
        Me.ProgressBar内存管理.Size = New System.Drawing.Size(212, 23)
        Me.ProgressBar内存管理.TabIndex = 0
        '
        'GroupBoxIIS管理
        '
        Me.GroupBoxIIS管理.Controls.Add(Me.Label13)
        Me.GroupBoxIIS管理.Controls.Add(Me.Label9)
        Me.GroupBoxIIS管理.Controls.Add(Me.ComboBox_其它安全工具_定时重启iis分)
        Me.GroupBoxIIS管理.Controls.Add(Me.ComboBox_其它安全工具_定时重启iis时)
        Me.GroupBoxIIS管理.Controls.Add(Me.CheckBox_其它安全工具_定时重启iis)
        Me.GroupBoxIIS管理.Controls.Add(Me.Label_其它安全工具_IIS状态)
        Me.GroupBoxIIS管理.Controls.Add(Me.Button重启IIS)
        Me.GroupBoxIIS管理.Controls.Add(Me.Button启动IIS)
        Me.GroupBoxIIS管理.Controls.Add(Me.Button停止IIS)
        Me.GroupBoxIIS管理.Location = New System.Drawing.Point(8, 3)
        Me.GroupBoxIIS管理.Name = Lookup.StringTable.ch(28372)
        Me.GroupBoxIIS管理.Size = New System.Drawing.Size(333, 125)
        Me.GroupBoxIIS管理.TabIndex = 3
        Me.GroupBoxIIS管理.TabStop = False
        Me.GroupBoxIIS管理.Text = Lookup.StringTable.ch(28402)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 95)
        Me.Label13.Name = Lookup.StringTable.ch(28416)
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = Lookup.StringTable.ch(28434)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(130, 95)
        Me.Label9.Name = Lookup.StringTable.ch(28444)
        Me.Label9.Size = New System.Drawing.Size(17, 12)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = Lookup.StringTable.ch(28460)
        '
        'ComboBox_其它安全工具_定时重启iis分
        '
        Me.ComboBox_其它安全工具_定时重启iis分.FormattingEnabled = True
        Me.ComboBox_其它安全工具_定时重启iis分.Items.AddRange(New Object() {Lookup.StringTable.ch(28466), Lookup.StringTable.ch(28474), Lookup.StringTable.ch(28482), Lookup.StringTable.ch(28490), Lookup.StringTable.ch(28498), Lookup.StringTable.ch(28506), Lookup.StringTable.ch(28514), Lookup.StringTable.ch(28522), Lookup.StringTable.ch(28530), Lookup.StringTable.ch(28538), Lookup.StringTable.ch(28546)})
        Me.ComboBox_其它安全工具_定时重启iis分.Location = New System.Drawing.Point(155, 91)
        Me.ComboBox_其它安全工具_定时重启iis分.Name = Lookup.StringTable.ch(28554)
        Me.ComboBox_其它安全工具_定时重启iis分.Size = New System.Drawing.Size(57, 20)
        Me.ComboBox_其它安全工具_定时重启iis分.TabIndex = 5
        '
        'ComboBox_其它安全工具_定时重启iis时
        '
        Me.ComboBox_其它安全工具_定时重启iis时.FormattingEnabled = True
        Me.ComboBox_其它安全工具_定时重启iis时.Items.AddRange(New Object() {Lookup.StringTable.ch(28606), Lookup.StringTable.ch(28614), Lookup.StringTable.ch(28622), Lookup.StringTable.ch(28630), Lookup.StringTable.ch(28638), Lookup.StringTable.ch(28646), Lookup.StringTable.ch(28654), Lookup.StringTable.ch(28662), Lookup.StringTable.ch(28670), Lookup.StringTable.ch(28678), Lookup.StringTable.ch(28686), Lookup.StringTable.ch(28694), Lookup.StringTable.ch(28702), Lookup.StringTable.ch(28710), Lookup.StringTable.ch(28718), Lookup.StringTable.ch(28726), Lookup.StringTable.ch(28734), Lookup.StringTable.ch(28742), Lookup.StringTable.ch(28750), Lookup.StringTable.ch(28758), Lookup.StringTable.ch(28766), Lookup.StringTable.ch(28774), Lookup.StringTable.ch(28782), Lookup.StringTable.ch(28790)})
        Me.ComboBox_其它安全工具_定时重启iis时.Location = New System.Drawing.Point(65, 91)
        Me.ComboBox_其它安全工具_定时重启iis时.Name = Lookup.StringTable.ch(28798)
        Me.ComboBox_其它安全工具_定时重启iis时.Size = New System.Drawing.Size(57, 20)
        Me.ComboBox_其它安全工具_定时重启iis时.TabIndex = 5
        '
        'CheckBox_其它安全工具_定时重启iis
        '
        Me.CheckBox_其它安全工具_定时重启iis.AutoSize = True
        Me.CheckBox_其它安全工具_定时重启iis.Location = New System.Drawing.Point(220, 93)
        Me.CheckBox_其它安全工具_定时重启iis.Name = Lookup.StringTable.ch(28850)
        Me.CheckBox_其它安全工具_定时重启iis.Size = New System.Drawing.Size(90, 16)
        Me.CheckBox_其它安全工具_定时重启iis.TabIndex = 4
        Me.CheckBox_其它安全工具_定时重启iis.Text = Lookup.StringTable.ch(28900)
        Me.ToolTip1.SetToolTip(Me.CheckBox_其它安全工具_定时重启iis, Lookup.StringTable.ch(28918))
        Me.CheckBox_其它安全工具_定时重启iis.UseVisualStyleBackColor = True
        '
        'Label_其它安全工具_IIS状态
        '
        Me.Label_其它安全工具_IIS状态.AutoSize = True
        Me.Label_其它安全工具_IIS状态.Location = New System.Drawing.Point(17, 20)
        Me.Label_其它安全工具_IIS状态.Name = Lookup.StringTable.ch(28956)
        Me.Label_其它安全工具_IIS状态.Size = New System.Drawing.Size(59, 12)
        Me.Label_其它安全工具_IIS状态.TabIndex = 3
        Me.Label_其它安全工具_IIS状态.Text = Lookup.StringTable.ch(28996)
        '
        'Button重启IIS
        '
        Me.Button重启IIS.Location = New System.Drawing.Point(5, 49)
        Me.Button重启IIS.Name = Lookup.StringTable.ch(29012)
        Me.Button重启IIS.Size = New System.Drawing.Size(90, 26)
        Me.Button重启IIS.TabIndex = 0
        Me.Button重启IIS.Text = Lookup.StringTable.ch(29038)
        Me.Button重启IIS.UseVisualStyleBackColor = True
        '
        'Button启动IIS
        '
        Me.Button启动IIS.Location = New System.Drawing.Point(247, 49)
        Me.Button启动IIS.Name = Lookup.StringTable.ch(29052)
        Me.Button启动IIS.Size = New System.Drawing.Size(78, 26)
        Me.Button启动IIS.TabIndex = 2
        Me.Button启动IIS.Text = Lookup.StringTable.ch(29078)
        Me.Button启动IIS.UseVisualStyleBackColor = True
        '
        'Button停止IIS
        '
        Me.Button停止IIS.Location = New System.Drawing.Point(126, 49)
        Me.Button停止IIS.Name = Lookup.StringTable.ch(29092)
        Me.Button停止IIS.Size = New System.Drawing.Size(90, 26)
        Me.Button停止IIS.TabIndex = 1
        Me.Button停止IIS.Text = Lookup.StringTable.ch(29118)
        Me.Button停止IIS.UseVisualStyleBackColor = True
        '
        '意见建议反馈
        '
        Me.意见建议反馈.Controls.Add(Me.Label5)
        Me.意见建议反馈.Controls.Add(Me.Label4)
        Me.意见建议反馈.Controls.Add(Me.QQ)
        Me.意见建议反馈.Controls.Add(Me.Label3)
        Me.意见建议反馈.Controls.Add(Me.Label2)
        Me.意见建议反馈.Controls.Add(Me.Button1)
        Me.意见建议反馈.Controls.Add(Me.TextBox反馈内容)
        Me.意见建议反馈.Controls.Add(Me.Label1)
        Me.意见建议反馈.Controls.Add(Me.WebBrowser1)
        Me.意见建议反馈.Location = New System.Drawing.Point(4, 29)
        Me.意见建议反馈.Name = Lookup.StringTable.ch(29132)
        Me.意见建议反馈.Size = New System.Drawing.Size(922, 491)
        Me.意见建议反馈.TabIndex = 2
        Me.意见建议反馈.Text = Lookup.StringTable.ch(29148)
        Me.意见建议反馈.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(395, 87)
        Me.Label5.Name = Lookup.StringTable.ch(29164)
        Me.Label5.Size = New System.Drawing.Size(233, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = Lookup.StringTable.ch(29180)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(246, 87)
        Me.Label4.Name = Lookup.StringTable.ch(29226)
        Me.Label4.Size = New System.Drawing.Size(23, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = Lookup.StringTable.ch(29242)
        '
        'QQ
        '
        Me.QQ.Location = New System.Drawing.Point(275, 84)
        Me.QQ.MaxLength = 15
        Me.QQ.Name = Lookup.StringTable.ch(29252)
        Me.QQ.Size = New System.Drawing.Size(114, 21)
        Me.QQ.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(181, 87)
        Me.Label3.Name = Lookup.StringTable.ch(29260)
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = Lookup.StringTable.ch(29276)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(181, 114)
        Me.Label2.Name = Lookup.StringTable.ch(29290)
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = Lookup.StringTable.ch(29306)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(397, 356)
        Me.Button1.Name = Lookup.StringTable.ch(29320)
        Me.Button1.Size = New System.Drawing.Size(150, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = Lookup.StringTable.ch(29338)
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox反馈内容
        '
        Me.TextBox反馈内容.Location = New System.Drawing.Point(248, 111)
        Me.TextBox反馈内容.MaxLength = 250
        Me.TextBox反馈内容.Multiline = True
        Me.TextBox反馈内容.Name = Lookup.StringTable.ch(29358)
        Me.TextBox反馈内容.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox反馈内容.Size = New System.Drawing.Size(426, 230)
        Me.TextBox反馈内容.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.MaximumSize = New System.Drawing.Size(700, 150)
        Me.Label1.Name = Lookup.StringTable.ch(29384)
        Me.Label1.Padding = New System.Windows.Forms.Padding(50, 20, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(700, 150)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = Lookup.StringTable.ch(29400)
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(751, 39)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = Lookup.StringTable.ch(29682)
        Me.WebBrowser1.Size = New System.Drawing.Size(75, 66)
        Me.WebBrowser1.TabIndex = 0
        Me.WebBrowser1.Url = New System.Uri("", System.UriKind.Relative)
        Me.WebBrowser1.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 1000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 300
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.UseAnimation = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.NotifyIcon1.Icon = CType(resources.GetObject(Lookup.StringTable.ch(29708)), System.Drawing.Icon)
        Me.NotifyIcon1.Text = Lookup.StringTable.ch(29744)
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.显示窗口ToolStripMenuItem, Me.添加目录ToolStripMenuItem, Me.开始监控ToolStripMenuItem, Me.停止监控ToolStripMenuItem, Me.ToolStripMenuItem3, Me.监控设置ToolStripMenuItem, Me.日志中心ToolStripMenuItem, Me.ToolStripMenuItem2, Me.关闭程序ToolStripMenuItem})
        Me.ContextMenuStrip2.Name = Lookup.StringTable.ch(29786)
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(119, 170)
        '
        '显示窗口ToolStripMenuItem
        '
        Me.显示窗口ToolStripMenuItem.Image = CType(resources.GetObject(Lookup.StringTable.ch(29824)), System.Drawing.Image)
        Me.显示窗口ToolStripMenuItem.Name = Lookup.StringTable.ch(29882)
        Me.显示窗口ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.显示窗口ToolStripMenuItem.Text = Lookup.StringTable.ch(29928)
        '
        '添加目录ToolStripMenuItem
        '
        Me.添加目录ToolStripMenuItem.Image = CType(resources.GetObject(Lookup.StringTable.ch(29940)), System.Drawing.Image)
        Me.添加目录ToolStripMenuItem.Name = Lookup.StringTable.ch(29998)
        Me.添加目录ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.添加目录ToolStripMenuItem.Text = Lookup.StringTable.ch(30044)
        Me.添加目录ToolStripMenuItem.ToolTipText = Lookup.StringTable.ch(30056)
        '
        '开始监控ToolStripMenuItem
        '
        Me.开始监控ToolStripMenuItem.Image = CType(resources.GetObject(Lookup.StringTable.ch(30078)), System.Drawing.Image)
        Me.开始监控ToolStripMenuItem.Name = Lookup.StringTable.ch(30136)
        Me.开始监控ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.开始监控ToolStripMenuItem.Text = Lookup.StringTable.ch(30182)
        '
        '停止监控ToolStripMenuItem
        '
        Me.停止监控ToolStripMenuItem.Enabled = False
        Me.停止监控ToolStripMenuItem.Image = CType(resources.GetObject(Lookup.StringTable.ch(30194)), System.Drawing.Image)
        Me.停止监控ToolStripMenuItem.Name = Lookup.StringTable.ch(30252)
        Me.停止监控ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.停止监控ToolStripMenuItem.Text = Lookup.StringTable.ch(30298)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = Lookup.StringTable.ch(30310)
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(115, 6)
        '
        '监控设置ToolStripMenuItem
        '
        Me.监控设置ToolStripMenuItem.Image = CType(resources.GetObject(Lookup.StringTable.ch(30350)), System.Drawing.Image)
        Me.监控设置ToolStripMenuItem.Name = Lookup.StringTable.ch(30408)
        Me.监控设置ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.监控设置ToolStripMenuItem.Text = Lookup.StringTable.ch(30454)
        '
        '日志中心ToolStripMenuItem
        '
        Me.日志中心ToolStripMenuItem.Image = CType(resources.GetObject(Lookup.StringTable.ch(30466)), System.Drawing.Image)
        Me.日志中心ToolStripMenuItem.Name = Lookup.StringTable.ch(30524)
        Me.日志中心ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.日志中心ToolStripMenuItem.Text = Lookup.StringTable.ch(30570)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = Lookup.StringTable.ch(30582)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(115, 6)
        '
        '关闭程序ToolStripMenuItem
        '
        Me.关闭程序ToolStripMenuItem.Image = CType(resources.GetObject(Lookup.StringTable.ch(30622)), System.Drawing.Image)
        Me.关闭程序ToolStripMenuItem.Name = Lookup.StringTable.ch(30680)
        Me.关闭程序ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.关闭程序ToolStripMenuItem.Text = Lookup.StringTable.ch(30726)
        '
        'Timer发送邮件
        '
        Me.Timer发送邮件.Interval = 1000
        '
        'Timer每天时间
        '
        Me.Timer每天时间.Interval = 6000
        '
        'Timer木马特征
        '
        Me.Timer木马特征.Interval = 600000
        '
        'SkinEngine1
        '
        Me.SkinEngine1.SerialNumber = ""
        Me.SkinEngine1.SkinFile = ""
        '
        'Timer每隔5分钟保全日志
        '
        Me.Timer每隔5分钟保全日志.Enabled = True
        Me.Timer每隔5分钟保全日志.Interval = 300000
        '
        'Timer开始查杀木马
        '
        Me.Timer开始查杀木马.Interval = 1000
        '
        'Timer_每分
        '
        Me.Timer_每分.Interval = 60000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(930, 550)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject(Lookup.StringTable.ch(30738)), System.Drawing.Icon)
        Me.Name = Lookup.StringTable.ch(30762)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Lookup.StringTable.ch(30776)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.监控中心.ResumeLayout(False)
        Me.监控中心.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.雷达效果1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ContextMenuStrip监控目录.ResumeLayout(False)
        Me.监控日志中心.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ContextMenuStrip日志.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ContextMenuStrip_日志详细右键.ResumeLayout(False)
        Me.TP网站木马查杀.ResumeLayout(False)
        Me.GB查杀实时情况.ResumeLayout(False)
        Me.GB查杀实时情况.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PB_查杀_查杀放大镜, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB_查杀_查杀结果.ResumeLayout(False)
        Me.CMS_查杀_查看结果.ResumeLayout(False)
        Me.GB_查杀_木马内容.ResumeLayout(False)
        Me.GB_查杀_木马内容.PerformLayout()
        Me.GB_查杀_查杀文件类型.ResumeLayout(False)
        Me.GB_查杀_查杀文件类型.PerformLayout()
        Me.GB查杀目录.ResumeLayout(False)
        Me.其它安全工具.ResumeLayout(False)
        Me.GroupBox_修改3389远程连接端口.ResumeLayout(False)
        Me.GroupBox_修改3389远程连接端口.PerformLayout()
        Me.GroupBox_防止ASP加密的木马运行.ResumeLayout(False)
        Me.GroupBox_防止ASP加密的木马运行.PerformLayout()
        Me.GroupBoxCPU管理.ResumeLayout(False)
        Me.GroupBoxCPU管理.PerformLayout()
        Me.GroupBox内存管理.ResumeLayout(False)
        Me.GroupBox内存管理.PerformLayout()
        Me.GroupBoxIIS管理.ResumeLayout(False)
        Me.GroupBoxIIS管理.PerformLayout()
        Me.意见建议反馈.ResumeLayout(False)
        Me.意见建议反馈.PerformLayout()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
