Partial Class Frmmain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmmain))
        Me.PicClose = New System.Windows.Forms.PictureBox
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.PicMin = New System.Windows.Forms.PictureBox
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.提醒ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMOP = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMenuShowMain = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAutoStart = New System.Windows.Forms.ToolStripMenuItem
        Me.检查更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.访问官网ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.帮助ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.关于软件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.退出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FD = New System.Windows.Forms.OpenFileDialog
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.BtnOperation = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Btntips = New System.Windows.Forms.Button
        Me.LblSoftName = New System.Windows.Forms.Label
        Me.Lvw = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.CMSLvw = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMnew = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMdel = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMchange = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMpause = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMBackup = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMLoad = New System.Windows.Forms.ToolStripMenuItem
        Me.Btnabout = New System.Windows.Forms.Button
        Me.PnlSetting = New System.Windows.Forms.Panel
        Me.Chkoldtips = New System.Windows.Forms.CheckBox
        Me.CbTipStartPosition = New System.Windows.Forms.ComboBox
        Me.LblTipStartPosition = New System.Windows.Forms.Label
        Me.ChkAutoload = New System.Windows.Forms.CheckBox
        Me.PicLogo = New System.Windows.Forms.PictureBox
        Me.Picmenu = New System.Windows.Forms.PictureBox
        Me.BtnSetting = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TimerMusic = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.SFD = New System.Windows.Forms.SaveFileDialog
        Me.TimerNodisturb = New System.Windows.Forms.Timer(Me.components)
        Me.LvwOperation = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.CMSLvwOperation = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMNewOperation = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMDelOperation = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMChangeOperation = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMPauseOperation = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMBackupOperation = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMLoadOperation = New System.Windows.Forms.ToolStripMenuItem
        Me.Button1 = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnChange = New System.Windows.Forms.Button
        Me.BtnPause = New System.Windows.Forms.Button
        Me.BtnNew = New System.Windows.Forms.Button
        Me.BtnBackup = New System.Windows.Forms.Button
        Me.BtnDel = New System.Windows.Forms.Button
        Me.BtnLead = New System.Windows.Forms.Button
        CType(Me.PicClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS.SuspendLayout()
        Me.CMSLvw.SuspendLayout()
        Me.PnlSetting.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picmenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSLvwOperation.SuspendLayout()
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
        Me.NotifyIcon1.BalloonTipText = "EasyinTimer(轻松记)1.07"
        Me.NotifyIcon1.ContextMenuStrip = Me.CMS
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "EasyinTimer(轻松记)1.07"
        Me.NotifyIcon1.Visible = True
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem4, Me.TSMenuShowMain, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.设置ToolStripMenuItem, Me.退出ToolStripMenuItem})
        Me.CMS.Name = "ContextMenuStrip1"
        Me.CMS.Size = New System.Drawing.Size(137, 126)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.提醒ToolStripMenuItem1, Me.TSMOP})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem1.Text = "新建"
        '
        '提醒ToolStripMenuItem1
        '
        Me.提醒ToolStripMenuItem1.Name = "提醒ToolStripMenuItem1"
        Me.提醒ToolStripMenuItem1.Size = New System.Drawing.Size(100, 22)
        Me.提醒ToolStripMenuItem1.Text = "提醒"
        '
        'TSMOP
        '
        Me.TSMOP.Name = "TSMOP"
        Me.TSMOP.Size = New System.Drawing.Size(100, 22)
        Me.TSMOP.Text = "操作"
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
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem6.Text = "免打扰模式"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(133, 6)
        '
        '设置ToolStripMenuItem
        '
        Me.设置ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripSeparator1, Me.mnuAutoStart, Me.检查更新ToolStripMenuItem, Me.访问官网ToolStripMenuItem, Me.帮助ToolStripMenuItem, Me.关于软件ToolStripMenuItem})
        Me.设置ToolStripMenuItem.Name = "设置ToolStripMenuItem"
        Me.设置ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.设置ToolStripMenuItem.Text = "选项"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripMenuItem2.Text = "设置"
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
        'BtnOperation
        '
        Me.BtnOperation.BackgroundImage = CType(resources.GetObject("BtnOperation.BackgroundImage"), System.Drawing.Image)
        Me.BtnOperation.Font = New System.Drawing.Font("宋体", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnOperation.Location = New System.Drawing.Point(0, 69)
        Me.BtnOperation.Name = "BtnOperation"
        Me.BtnOperation.Size = New System.Drawing.Size(71, 30)
        Me.BtnOperation.TabIndex = 19
        Me.BtnOperation.Text = "操 作"
        Me.BtnOperation.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackgroundImage = CType(resources.GetObject("Button5.BackgroundImage"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(0, 156)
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
        Me.Btntips.Font = New System.Drawing.Font("宋体", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Btntips.Location = New System.Drawing.Point(0, 40)
        Me.Btntips.Name = "Btntips"
        Me.Btntips.Size = New System.Drawing.Size(71, 30)
        Me.Btntips.TabIndex = 21
        Me.Btntips.Text = "提 醒"
        Me.Btntips.UseVisualStyleBackColor = True
        '
        'LblSoftName
        '
        Me.LblSoftName.AutoSize = True
        Me.LblSoftName.ForeColor = System.Drawing.Color.White
        Me.LblSoftName.Location = New System.Drawing.Point(6, 23)
        Me.LblSoftName.Name = "LblSoftName"
        Me.LblSoftName.Size = New System.Drawing.Size(143, 12)
        Me.LblSoftName.TabIndex = 22
        Me.LblSoftName.Text = "Easyintimer(轻松记)1.07"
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
        Me.ColumnHeader2.Text = "提醒名称"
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
        Me.CMSLvw.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMnew, Me.TSMdel, Me.TSMchange, Me.TSMpause, Me.ToolStripMenuItem3, Me.TSMBackup, Me.TSMLoad})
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
        'TSMBackup
        '
        Me.TSMBackup.Name = "TSMBackup"
        Me.TSMBackup.Size = New System.Drawing.Size(124, 22)
        Me.TSMBackup.Text = "备份提醒"
        '
        'TSMLoad
        '
        Me.TSMLoad.Name = "TSMLoad"
        Me.TSMLoad.Size = New System.Drawing.Size(124, 22)
        Me.TSMLoad.Text = "导入提醒"
        '
        'Btnabout
        '
        Me.Btnabout.BackgroundImage = CType(resources.GetObject("Btnabout.BackgroundImage"), System.Drawing.Image)
        Me.Btnabout.Font = New System.Drawing.Font("宋体", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Btnabout.Location = New System.Drawing.Point(0, 127)
        Me.Btnabout.Name = "Btnabout"
        Me.Btnabout.Size = New System.Drawing.Size(71, 30)
        Me.Btnabout.TabIndex = 26
        Me.Btnabout.Text = "关 于"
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
        Me.Chkoldtips.Location = New System.Drawing.Point(18, 30)
        Me.Chkoldtips.Name = "Chkoldtips"
        Me.Chkoldtips.Size = New System.Drawing.Size(156, 16)
        Me.Chkoldtips.TabIndex = 3
        Me.Chkoldtips.Text = "启动后显示当日过期提醒"
        Me.Chkoldtips.UseVisualStyleBackColor = True
        '
        'CbTipStartPosition
        '
        Me.CbTipStartPosition.FormattingEnabled = True
        Me.CbTipStartPosition.Items.AddRange(New Object() {"屏幕中央", "左上", "左下", "右上", "右下"})
        Me.CbTipStartPosition.Location = New System.Drawing.Point(99, 53)
        Me.CbTipStartPosition.Name = "CbTipStartPosition"
        Me.CbTipStartPosition.Size = New System.Drawing.Size(84, 20)
        Me.CbTipStartPosition.TabIndex = 2
        '
        'LblTipStartPosition
        '
        Me.LblTipStartPosition.AutoSize = True
        Me.LblTipStartPosition.Location = New System.Drawing.Point(16, 56)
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
        Me.BtnSetting.Font = New System.Drawing.Font("宋体", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnSetting.Location = New System.Drawing.Point(0, 98)
        Me.BtnSetting.Name = "BtnSetting"
        Me.BtnSetting.Size = New System.Drawing.Size(71, 30)
        Me.BtnSetting.TabIndex = 29
        Me.BtnSetting.Text = "设 置"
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
        'LvwOperation
        '
        Me.LvwOperation.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LvwOperation.BackgroundImageTiled = True
        Me.LvwOperation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvwOperation.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.LvwOperation.ContextMenuStrip = Me.CMSLvwOperation
        Me.LvwOperation.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.LvwOperation.FullRowSelect = True
        Me.LvwOperation.HideSelection = False
        Me.LvwOperation.Location = New System.Drawing.Point(70, 40)
        Me.LvwOperation.Name = "LvwOperation"
        Me.LvwOperation.Size = New System.Drawing.Size(408, 298)
        Me.LvwOperation.SmallImageList = Me.ImgList
        Me.LvwOperation.StateImageList = Me.ImgList
        Me.LvwOperation.TabIndex = 39
        Me.LvwOperation.UseCompatibleStateImageBehavior = False
        Me.LvwOperation.View = System.Windows.Forms.View.Details
        Me.LvwOperation.Visible = False
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "编号"
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "操作名称"
        Me.ColumnHeader7.Width = 80
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "执行时间"
        Me.ColumnHeader8.Width = 140
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "执行"
        Me.ColumnHeader9.Width = 40
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "备注内容"
        Me.ColumnHeader10.Width = 148
        '
        'CMSLvwOperation
        '
        Me.CMSLvwOperation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMNewOperation, Me.TSMDelOperation, Me.TSMChangeOperation, Me.TSMPauseOperation, Me.ToolStripSeparator2, Me.TSMBackupOperation, Me.TSMLoadOperation})
        Me.CMSLvwOperation.Name = "CMSLvw"
        Me.CMSLvwOperation.Size = New System.Drawing.Size(181, 164)
        '
        'TSMNewOperation
        '
        Me.TSMNewOperation.Name = "TSMNewOperation"
        Me.TSMNewOperation.Size = New System.Drawing.Size(180, 22)
        Me.TSMNewOperation.Text = "新建操作"
        '
        'TSMDelOperation
        '
        Me.TSMDelOperation.Name = "TSMDelOperation"
        Me.TSMDelOperation.Size = New System.Drawing.Size(180, 22)
        Me.TSMDelOperation.Text = "删除操作"
        '
        'TSMChangeOperation
        '
        Me.TSMChangeOperation.Name = "TSMChangeOperation"
        Me.TSMChangeOperation.Size = New System.Drawing.Size(180, 22)
        Me.TSMChangeOperation.Text = "修改操作"
        '
        'TSMPauseOperation
        '
        Me.TSMPauseOperation.Name = "TSMPauseOperation"
        Me.TSMPauseOperation.Size = New System.Drawing.Size(180, 22)
        Me.TSMPauseOperation.Text = "暂停操作"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(177, 6)
        '
        'TSMBackupOperation
        '
        Me.TSMBackupOperation.Name = "TSMBackupOperation"
        Me.TSMBackupOperation.Size = New System.Drawing.Size(180, 22)
        Me.TSMBackupOperation.Text = "备份操作"
        '
        'TSMLoadOperation
        '
        Me.TSMLoadOperation.Name = "TSMLoadOperation"
        Me.TSMLoadOperation.Size = New System.Drawing.Size(180, 22)
        Me.TSMLoadOperation.Text = "导入操作"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(2, 208)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(69, 28)
        Me.Button1.TabIndex = 40
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Clock")
        Me.ImageList1.Images.SetKeyName(1, "Clockl")
        '
        'BtnChange
        '
        Me.BtnChange.BackgroundImage = CType(resources.GetObject("BtnChange.BackgroundImage"), System.Drawing.Image)
        Me.BtnChange.Location = New System.Drawing.Point(0, 219)
        Me.BtnChange.Name = "BtnChange"
        Me.BtnChange.Size = New System.Drawing.Size(71, 24)
        Me.BtnChange.TabIndex = 45
        Me.BtnChange.Text = "修改提醒"
        Me.BtnChange.UseVisualStyleBackColor = True
        Me.BtnChange.Visible = False
        '
        'BtnPause
        '
        Me.BtnPause.BackgroundImage = CType(resources.GetObject("BtnPause.BackgroundImage"), System.Drawing.Image)
        Me.BtnPause.Location = New System.Drawing.Point(0, 242)
        Me.BtnPause.Name = "BtnPause"
        Me.BtnPause.Size = New System.Drawing.Size(71, 24)
        Me.BtnPause.TabIndex = 44
        Me.BtnPause.Text = "暂停提醒"
        Me.BtnPause.UseVisualStyleBackColor = True
        Me.BtnPause.Visible = False
        '
        'BtnNew
        '
        Me.BtnNew.BackgroundImage = CType(resources.GetObject("BtnNew.BackgroundImage"), System.Drawing.Image)
        Me.BtnNew.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.BtnNew.Location = New System.Drawing.Point(0, 172)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(70, 24)
        Me.BtnNew.TabIndex = 43
        Me.BtnNew.Text = "新建提醒"
        Me.BtnNew.UseVisualStyleBackColor = True
        Me.BtnNew.Visible = False
        '
        'BtnBackup
        '
        Me.BtnBackup.BackgroundImage = CType(resources.GetObject("BtnBackup.BackgroundImage"), System.Drawing.Image)
        Me.BtnBackup.Location = New System.Drawing.Point(0, 266)
        Me.BtnBackup.Name = "BtnBackup"
        Me.BtnBackup.Size = New System.Drawing.Size(71, 24)
        Me.BtnBackup.TabIndex = 42
        Me.BtnBackup.Text = "备份提醒"
        Me.BtnBackup.UseVisualStyleBackColor = True
        Me.BtnBackup.Visible = False
        '
        'BtnDel
        '
        Me.BtnDel.BackgroundImage = CType(resources.GetObject("BtnDel.BackgroundImage"), System.Drawing.Image)
        Me.BtnDel.Location = New System.Drawing.Point(0, 195)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(71, 24)
        Me.BtnDel.TabIndex = 41
        Me.BtnDel.Text = "删除提醒"
        Me.BtnDel.UseVisualStyleBackColor = True
        Me.BtnDel.Visible = False
        '
        'BtnLead
        '
        Me.BtnLead.BackgroundImage = CType(resources.GetObject("BtnLead.BackgroundImage"), System.Drawing.Image)
        Me.BtnLead.Location = New System.Drawing.Point(0, 290)
        Me.BtnLead.Name = "BtnLead"
        Me.BtnLead.Size = New System.Drawing.Size(71, 24)
        Me.BtnLead.TabIndex = 46
        Me.BtnLead.Text = "导入提醒"
        Me.BtnLead.UseVisualStyleBackColor = True
        Me.BtnLead.Visible = False
        '
        'Frmmain
        '
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(480, 340)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnLead)
        Me.Controls.Add(Me.BtnChange)
        Me.Controls.Add(Me.BtnPause)
        Me.Controls.Add(Me.BtnNew)
        Me.Controls.Add(Me.BtnBackup)
        Me.Controls.Add(Me.BtnDel)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LvwOperation)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnSetting)
        Me.Controls.Add(Me.Picmenu)
        Me.Controls.Add(Me.Btnabout)
        Me.Controls.Add(Me.PicLogo)
        Me.Controls.Add(Me.LblSoftName)
        Me.Controls.Add(Me.Btntips)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.BtnOperation)
        Me.Controls.Add(Me.PicMin)
        Me.Controls.Add(Me.PicClose)
        Me.Controls.Add(Me.Lvw)
        Me.Controls.Add(Me.PnlSetting)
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
        Me.CMSLvwOperation.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
