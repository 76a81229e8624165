<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmmain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmmain))
        Me.PicClose = New System.Windows.Forms.PictureBox()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.PicMin = New System.Windows.Forms.PictureBox()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.新建ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.提醒ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMenuShowMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.免打扰模式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.选项ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAutoStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.检查更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.访问官网ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.帮助ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关于软件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.退出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FD = New System.Windows.Forms.OpenFileDialog()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Btntips = New System.Windows.Forms.Button()
        Me.LblSoftName = New System.Windows.Forms.Label()
        Me.Lvw = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CMSLvw = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMnew = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMdel = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMchange = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMpause = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.备份提醒ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.导入提醒ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Btnabout = New System.Windows.Forms.Button()
        Me.PnlSetting = New System.Windows.Forms.Panel()
        Me.Chkoldtips = New System.Windows.Forms.CheckBox()
        Me.CbTipStartPosition = New System.Windows.Forms.ComboBox()
        Me.LblTipStartPosition = New System.Windows.Forms.Label()
        Me.ChkAutoload = New System.Windows.Forms.CheckBox()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.Picmenu = New System.Windows.Forms.PictureBox()
        Me.BtnSetting = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TimerMusic = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SFD = New System.Windows.Forms.SaveFileDialog()
        Me.TimerNodisturb = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PicClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS.SuspendLayout()
        Me.CMSLvw.SuspendLayout()
        Me.PnlSetting.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picmenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicClose
        '
        Me.PicClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicClose.ErrorImage = Nothing
        Me.PicClose.Image = CType(resources.GetObject("PicClose.Image"), System.Drawing.Image)
        Me.PicClose.InitialImage = Nothing
        Me.PicClose.Location = New System.Drawing.Point(458, 20)
        Me.PicClose.Name = "PicClose"
        Me.PicClose.Size = New System.Drawing.Size(16, 16)
        Me.PicClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicClose.TabIndex = 0
        Me.PicClose.TabStop = False
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "close-透明6.png")
        Me.ImgList.Images.SetKeyName(1, "close-touch2.png")
        Me.ImgList.Images.SetKeyName(2, "min.png")
        '
        'PicMin
        '
        Me.PicMin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicMin.ErrorImage = Nothing
        Me.PicMin.Image = CType(resources.GetObject("PicMin.Image"), System.Drawing.Image)
        Me.PicMin.InitialImage = Nothing
        Me.PicMin.Location = New System.Drawing.Point(440, 20)
        Me.PicMin.Name = "PicMin"
        Me.PicMin.Size = New System.Drawing.Size(16, 16)
        Me.PicMin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMin.TabIndex = 3
        Me.PicMin.TabStop = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.CMS
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Easyintimer"
        Me.NotifyIcon1.Visible = True
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新建ToolStripMenuItem, Me.ToolStripMenuItem4, Me.TSMenuShowMain, Me.免打扰模式ToolStripMenuItem, Me.ToolStripMenuItem7, Me.选项ToolStripMenuItem, Me.退出ToolStripMenuItem})
        Me.CMS.Name = "ContextMenuStrip1"
        Me.CMS.Size = New System.Drawing.Size(137, 126)
        '
        '新建ToolStripMenuItem
        '
        Me.新建ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.提醒ToolStripMenuItem})
        Me.新建ToolStripMenuItem.Name = "新建ToolStripMenuItem"
        Me.新建ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.新建ToolStripMenuItem.Text = "新建"
        '
        '提醒ToolStripMenuItem
        '
        Me.提醒ToolStripMenuItem.Name = "提醒ToolStripMenuItem"
        Me.提醒ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.提醒ToolStripMenuItem.Text = "提醒"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(133, 6)
        '
        'TSMenuShowMain
        '
        Me.TSMenuShowMain.Name = "TSMenuShowMain"
        Me.TSMenuShowMain.Size = New System.Drawing.Size(136, 22)
        Me.TSMenuShowMain.Text = "显示界面"
        '
        '免打扰模式ToolStripMenuItem
        '
        Me.免打扰模式ToolStripMenuItem.Name = "免打扰模式ToolStripMenuItem"
        Me.免打扰模式ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.免打扰模式ToolStripMenuItem.Text = "免打扰模式"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(133, 6)
        '
        '选项ToolStripMenuItem
        '
        Me.选项ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.设置ToolStripMenuItem, Me.ToolStripSeparator1, Me.mnuAutoStart, Me.检查更新ToolStripMenuItem, Me.访问官网ToolStripMenuItem, Me.帮助ToolStripMenuItem, Me.关于软件ToolStripMenuItem})
        Me.选项ToolStripMenuItem.Name = "选项ToolStripMenuItem"
        Me.选项ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.选项ToolStripMenuItem.Text = "选项"
        '
        '设置ToolStripMenuItem
        '
        Me.设置ToolStripMenuItem.Name = "设置ToolStripMenuItem"
        Me.设置ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.设置ToolStripMenuItem.Text = "设置"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(121, 6)
        '
        'mnuAutoStart
        '
        Me.mnuAutoStart.Checked = True
        Me.mnuAutoStart.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuAutoStart.Name = "mnuAutoStart"
        Me.mnuAutoStart.Size = New System.Drawing.Size(124, 22)
        Me.mnuAutoStart.Text = "开机启动"
        '
        '检查更新ToolStripMenuItem
        '
        Me.检查更新ToolStripMenuItem.Name = "检查更新ToolStripMenuItem"
        Me.检查更新ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.检查更新ToolStripMenuItem.Text = "检查更新"
        Me.检查更新ToolStripMenuItem.Visible = False
        '
        '访问官网ToolStripMenuItem
        '
        Me.访问官网ToolStripMenuItem.Name = "访问官网ToolStripMenuItem"
        Me.访问官网ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.访问官网ToolStripMenuItem.Text = "访问官网"
        '
        '帮助ToolStripMenuItem
        '
        Me.帮助ToolStripMenuItem.Name = "帮助ToolStripMenuItem"
        Me.帮助ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.帮助ToolStripMenuItem.Text = "帮助文件"
        '
        '关于软件ToolStripMenuItem
        '
        Me.关于软件ToolStripMenuItem.Name = "关于软件ToolStripMenuItem"
        Me.关于软件ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.关于软件ToolStripMenuItem.Text = "关于软件"
        '
        '退出ToolStripMenuItem
        '
        Me.退出ToolStripMenuItem.Name = "退出ToolStripMenuItem"
        Me.退出ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.退出ToolStripMenuItem.Text = "退出"
        '
        'FD
        '
        Me.FD.Filter = "mp3 files|*.mp3|wav files|*.wav"
        '
        'Timer
        '
        Me.Timer.Interval = 1000
        '
        'Button4
        '
        Me.Button4.BackgroundImage = CType(resources.GetObject("Button4.BackgroundImage"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(1, 149)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(71, 30)
        Me.Button4.TabIndex = 19
        Me.Button4.Text = "操作"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button5
        '
        Me.Button5.BackgroundImage = CType(resources.GetObject("Button5.BackgroundImage"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(1, 178)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(71, 30)
        Me.Button5.TabIndex = 20
        Me.Button5.Text = "记账"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'Btntips
        '
        Me.Btntips.BackgroundImage = CType(resources.GetObject("Btntips.BackgroundImage"), System.Drawing.Image)
        Me.Btntips.Location = New System.Drawing.Point(0, 40)
        Me.Btntips.Name = "Btntips"
        Me.Btntips.Size = New System.Drawing.Size(71, 30)
        Me.Btntips.TabIndex = 21
        Me.Btntips.Text = "提醒"
        Me.Btntips.UseVisualStyleBackColor = True
        '
        'LblSoftName
        '
        Me.LblSoftName.AutoSize = True
        Me.LblSoftName.ForeColor = System.Drawing.Color.Transparent
        Me.LblSoftName.Location = New System.Drawing.Point(3, 23)
        Me.LblSoftName.Name = "LblSoftName"
        Me.LblSoftName.Size = New System.Drawing.Size(119, 12)
        Me.LblSoftName.TabIndex = 22
        Me.LblSoftName.Text = "Easyintimer(轻松记)"
        '
        'Lvw
        '
        Me.Lvw.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Lvw.BackgroundImageTiled = True
        Me.Lvw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lvw.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.Lvw.ContextMenuStrip = Me.CMSLvw
        Me.Lvw.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.Lvw.FullRowSelect = True
        Me.Lvw.HideSelection = False
        Me.Lvw.Location = New System.Drawing.Point(70, 40)
        Me.Lvw.Name = "Lvw"
        Me.Lvw.Size = New System.Drawing.Size(408, 298)
        Me.Lvw.SmallImageList = Me.ImgList
        Me.Lvw.StateImageList = Me.ImgList
        Me.Lvw.TabIndex = 24
        Me.Lvw.UseCompatibleStateImageBehavior = False
        Me.Lvw.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "编号"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "任务名称"
        Me.ColumnHeader2.Width = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "提醒时间"
        Me.ColumnHeader3.Width = 140
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "执行"
        Me.ColumnHeader4.Width = 40
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "备注内容"
        Me.ColumnHeader5.Width = 148
        '
        'CMSLvw
        '
        Me.CMSLvw.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMnew, Me.TSMdel, Me.TSMchange, Me.TSMpause, Me.ToolStripMenuItem3, Me.备份提醒ToolStripMenuItem, Me.导入提醒ToolStripMenuItem})
        Me.CMSLvw.Name = "CMSLvw"
        Me.CMSLvw.Size = New System.Drawing.Size(125, 142)
        '
        'TSMnew
        '
        Me.TSMnew.Name = "TSMnew"
        Me.TSMnew.Size = New System.Drawing.Size(124, 22)
        Me.TSMnew.Text = "新建提醒"
        '
        'TSMdel
        '
        Me.TSMdel.Name = "TSMdel"
        Me.TSMdel.Size = New System.Drawing.Size(124, 22)
        Me.TSMdel.Text = "删除提醒"
        '
        'TSMchange
        '
        Me.TSMchange.Name = "TSMchange"
        Me.TSMchange.Size = New System.Drawing.Size(124, 22)
        Me.TSMchange.Text = "修改提醒"
        '
        'TSMpause
        '
        Me.TSMpause.Name = "TSMpause"
        Me.TSMpause.Size = New System.Drawing.Size(124, 22)
        Me.TSMpause.Text = "暂停提醒"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(121, 6)
        '
        '备份提醒ToolStripMenuItem
        '
        Me.备份提醒ToolStripMenuItem.Name = "备份提醒ToolStripMenuItem"
        Me.备份提醒ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.备份提醒ToolStripMenuItem.Text = "备份提醒"
        '
        '导入提醒ToolStripMenuItem
        '
        Me.导入提醒ToolStripMenuItem.Name = "导入提醒ToolStripMenuItem"
        Me.导入提醒ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.导入提醒ToolStripMenuItem.Text = "导入提醒"
        '
        'Btnabout
        '
        Me.Btnabout.BackgroundImage = CType(resources.GetObject("Btnabout.BackgroundImage"), System.Drawing.Image)
        Me.Btnabout.Location = New System.Drawing.Point(0, 100)
        Me.Btnabout.Name = "Btnabout"
        Me.Btnabout.Size = New System.Drawing.Size(71, 30)
        Me.Btnabout.TabIndex = 26
        Me.Btnabout.Text = "关于"
        Me.Btnabout.UseVisualStyleBackColor = True
        '
        'PnlSetting
        '
        Me.PnlSetting.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PnlSetting.Controls.Add(Me.Chkoldtips)
        Me.PnlSetting.Controls.Add(Me.CbTipStartPosition)
        Me.PnlSetting.Controls.Add(Me.LblTipStartPosition)
        Me.PnlSetting.Controls.Add(Me.ChkAutoload)
        Me.PnlSetting.Location = New System.Drawing.Point(70, 40)
        Me.PnlSetting.Name = "PnlSetting"
        Me.PnlSetting.Size = New System.Drawing.Size(408, 298)
        Me.PnlSetting.TabIndex = 27
        Me.PnlSetting.Visible = False
        '
        'Chkoldtips
        '
        Me.Chkoldtips.AutoSize = True
        Me.Chkoldtips.Location = New System.Drawing.Point(18, 88)
        Me.Chkoldtips.Name = "Chkoldtips"
        Me.Chkoldtips.Size = New System.Drawing.Size(156, 16)
        Me.Chkoldtips.TabIndex = 3
        Me.Chkoldtips.Text = "启动后显示当日过期提醒"
        Me.Chkoldtips.UseVisualStyleBackColor = True
        Me.Chkoldtips.Visible = False
        '
        'CbTipStartPosition
        '
        Me.CbTipStartPosition.FormattingEnabled = True
        Me.CbTipStartPosition.Items.AddRange(New Object() {"屏幕中央", "左上", "左下", "右上", "右下"})
        Me.CbTipStartPosition.Location = New System.Drawing.Point(99, 30)
        Me.CbTipStartPosition.Name = "CbTipStartPosition"
        Me.CbTipStartPosition.Size = New System.Drawing.Size(84, 20)
        Me.CbTipStartPosition.TabIndex = 2
        '
        'LblTipStartPosition
        '
        Me.LblTipStartPosition.AutoSize = True
        Me.LblTipStartPosition.Location = New System.Drawing.Point(16, 33)
        Me.LblTipStartPosition.Name = "LblTipStartPosition"
        Me.LblTipStartPosition.Size = New System.Drawing.Size(89, 12)
        Me.LblTipStartPosition.TabIndex = 1
        Me.LblTipStartPosition.Text = "提醒窗口位置："
        '
        'ChkAutoload
        '
        Me.ChkAutoload.AutoSize = True
        Me.ChkAutoload.Location = New System.Drawing.Point(18, 8)
        Me.ChkAutoload.Name = "ChkAutoload"
        Me.ChkAutoload.Size = New System.Drawing.Size(72, 16)
        Me.ChkAutoload.TabIndex = 0
        Me.ChkAutoload.Text = "开机启动"
        Me.ChkAutoload.UseVisualStyleBackColor = True
        '
        'PicLogo
        '
        Me.PicLogo.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PicLogo.Image = CType(resources.GetObject("PicLogo.Image"), System.Drawing.Image)
        Me.PicLogo.Location = New System.Drawing.Point(2, 19)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(20, 20)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLogo.TabIndex = 23
        Me.PicLogo.TabStop = False
        Me.PicLogo.Visible = False
        '
        'Picmenu
        '
        Me.Picmenu.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Picmenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Picmenu.ErrorImage = Nothing
        Me.Picmenu.Image = CType(resources.GetObject("Picmenu.Image"), System.Drawing.Image)
        Me.Picmenu.InitialImage = Nothing
        Me.Picmenu.Location = New System.Drawing.Point(422, 20)
        Me.Picmenu.Name = "Picmenu"
        Me.Picmenu.Size = New System.Drawing.Size(16, 16)
        Me.Picmenu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picmenu.TabIndex = 28
        Me.Picmenu.TabStop = False
        '
        'BtnSetting
        '
        Me.BtnSetting.BackgroundImage = CType(resources.GetObject("BtnSetting.BackgroundImage"), System.Drawing.Image)
        Me.BtnSetting.Location = New System.Drawing.Point(0, 70)
        Me.BtnSetting.Name = "BtnSetting"
        Me.BtnSetting.Size = New System.Drawing.Size(71, 30)
        Me.BtnSetting.TabIndex = 29
        Me.BtnSetting.Text = "设置"
        Me.BtnSetting.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 12)
        Me.Label1.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(136, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 12)
        Me.Label2.TabIndex = 31
        '
        'TimerMusic
        '
        Me.TimerMusic.Interval = 1000
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem5.Text = "--"
        '
        'TimerNodisturb
        '
        Me.TimerNodisturb.Interval = 1200
        '
        'Frmmain
        '
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(480, 340)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PnlSetting)
        Me.Controls.Add(Me.BtnSetting)
        Me.Controls.Add(Me.Picmenu)
        Me.Controls.Add(Me.Btnabout)
        Me.Controls.Add(Me.PicLogo)
        Me.Controls.Add(Me.LblSoftName)
        Me.Controls.Add(Me.Btntips)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.PicMin)
        Me.Controls.Add(Me.PicClose)
        Me.Controls.Add(Me.Lvw)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frmmain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Easyintimer"
        Me.TransparencyKey = System.Drawing.SystemColors.ActiveCaption
        CType(Me.PicClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS.ResumeLayout(False)
        Me.CMSLvw.ResumeLayout(False)
        Me.PnlSetting.ResumeLayout(False)
        Me.PnlSetting.PerformLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picmenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents mnumin As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PicClose As System.Windows.Forms.PictureBox
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents PicMin As System.Windows.Forms.PictureBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMenuShowMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 选项ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAutoStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 退出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Btntips As System.Windows.Forms.Button
    Friend WithEvents LblSoftName As System.Windows.Forms.Label
    Friend WithEvents Lvw As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents 检查更新ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMSLvw As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMnew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMdel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMchange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMpause As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Btnabout As System.Windows.Forms.Button
    Friend WithEvents PnlSetting As System.Windows.Forms.Panel
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents 访问官网ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于软件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Picmenu As System.Windows.Forms.PictureBox
    Friend WithEvents 新建ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 提醒ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnSetting As System.Windows.Forms.Button
    Friend WithEvents 设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ChkAutoload As System.Windows.Forms.CheckBox
    Friend WithEvents LblTipStartPosition As System.Windows.Forms.Label
    Friend WithEvents CbTipStartPosition As System.Windows.Forms.ComboBox
    Friend WithEvents Chkoldtips As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TimerMusic As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 备份提醒ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导入提醒ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 免打扰模式ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TimerNodisturb As System.Windows.Forms.Timer
    Friend WithEvents 帮助ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
