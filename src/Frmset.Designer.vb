Partial Class Frmset
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmset))
        Me.pnlset = New System.Windows.Forms.Panel()
        Me.Pnltype = New System.Windows.Forms.Panel()
        Me.Lblhide = New System.Windows.Forms.Label()
        Me.Lbltype7 = New System.Windows.Forms.Label()
        Me.Lbltype6 = New System.Windows.Forms.Label()
        Me.Lbltype5 = New System.Windows.Forms.Label()
        Me.Lbltype4 = New System.Windows.Forms.Label()
        Me.Lbltype3 = New System.Windows.Forms.Label()
        Me.Lbltype2 = New System.Windows.Forms.Label()
        Me.Lbltype1 = New System.Windows.Forms.Label()
        Me.PnlOperationmnu = New System.Windows.Forms.Panel()
        Me.LblOperationClose = New System.Windows.Forms.Label()
        Me.LblCloseDisplay = New System.Windows.Forms.Label()
        Me.LblSleep = New System.Windows.Forms.Label()
        Me.LblLock = New System.Windows.Forms.Label()
        Me.LblLogoff = New System.Windows.Forms.Label()
        Me.LblReboot = New System.Windows.Forms.Label()
        Me.LblShutDown = New System.Windows.Forms.Label()
        Me.LblCloseApp = New System.Windows.Forms.Label()
        Me.LblOpenApp = New System.Windows.Forms.Label()
        Me.PnlOperation = New System.Windows.Forms.Panel()
        Me.TxtOpenAppArg = New System.Windows.Forms.TextBox()
        Me.TxtChooseApp = New System.Windows.Forms.TextBox()
        Me.LblWarning = New System.Windows.Forms.Label()
        Me.LblChooseAppArg = New System.Windows.Forms.Label()
        Me.BtnRun = New System.Windows.Forms.Button()
        Me.BtnOpenApp = New System.Windows.Forms.Button()
        Me.LblOperation = New System.Windows.Forms.Label()
        Me.BtnReviseOperation = New System.Windows.Forms.Button()
        Me.BtnDelOperation = New System.Windows.Forms.Button()
        Me.BtnAddOperation = New System.Windows.Forms.Button()
        Me.LVwOpenCloseApp = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ChkWarning = New System.Windows.Forms.CheckBox()
        Me.LblChooseApp = New System.Windows.Forms.Label()
        Me.LblType = New System.Windows.Forms.Label()
        Me.ChkChineseDate = New System.Windows.Forms.CheckBox()
        Me.Btncancle = New System.Windows.Forms.Button()
        Me.Btnok = New System.Windows.Forms.Button()
        Me.Pnlmusictype = New System.Windows.Forms.Panel()
        Me.Lblmusichide = New System.Windows.Forms.Label()
        Me.Lblmusictype3 = New System.Windows.Forms.Label()
        Me.Lblmusictype2 = New System.Windows.Forms.Label()
        Me.Lblmusictype1 = New System.Windows.Forms.Label()
        Me.Pnldefine = New System.Windows.Forms.Panel()
        Me.LblDefineCirclenum = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtDefineCirclenum = New System.Windows.Forms.TextBox()
        Me.BtndefineRevise = New System.Windows.Forms.Button()
        Me.BtndefineDel = New System.Windows.Forms.Button()
        Me.BtndefineAdd = New System.Windows.Forms.Button()
        Me.LvwDefine = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ChkDefineremind = New System.Windows.Forms.CheckBox()
        Me.TxtDefinetext = New System.Windows.Forms.TextBox()
        Me.LblDefinetext = New System.Windows.Forms.Label()
        Me.LblDefineCircletext = New System.Windows.Forms.Label()
        Me.LblDefineCircleMinute = New System.Windows.Forms.Label()
        Me.LblDefineCircleHour = New System.Windows.Forms.Label()
        Me.LblDefineCircleDay = New System.Windows.Forms.Label()
        Me.TxtDefineCircleMinute = New System.Windows.Forms.TextBox()
        Me.TxtDefineCircleHour = New System.Windows.Forms.TextBox()
        Me.TxtDefineCircleDay = New System.Windows.Forms.TextBox()
        Me.Pnlmain = New System.Windows.Forms.Panel()
        Me.BtnTipsType = New System.Windows.Forms.Button()
        Me.CBChineseDay = New System.Windows.Forms.ComboBox()
        Me.Lbltipstype = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTTime = New System.Windows.Forms.DateTimePicker()
        Me.DTDate = New System.Windows.Forms.DateTimePicker()
        Me.Lbltime = New System.Windows.Forms.Label()
        Me.Txttipstext = New System.Windows.Forms.TextBox()
        Me.Lbltipstext = New System.Windows.Forms.Label()
        Me.Txtname = New System.Windows.Forms.TextBox()
        Me.Lblname = New System.Windows.Forms.Label()
        Me.Pnlmusic = New System.Windows.Forms.Panel()
        Me.Lblmusictype = New System.Windows.Forms.Label()
        Me.Lblmusictypetext = New System.Windows.Forms.Label()
        Me.Btnplay = New System.Windows.Forms.Button()
        Me.Btnmusic = New System.Windows.Forms.Button()
        Me.CBmusic = New System.Windows.Forms.ComboBox()
        Me.Lblmusic = New System.Windows.Forms.Label()
        Me.Pnlday = New System.Windows.Forms.Panel()
        Me.chkday31 = New System.Windows.Forms.CheckBox()
        Me.chkday30 = New System.Windows.Forms.CheckBox()
        Me.chkday29 = New System.Windows.Forms.CheckBox()
        Me.chkday28 = New System.Windows.Forms.CheckBox()
        Me.chkday27 = New System.Windows.Forms.CheckBox()
        Me.chkday26 = New System.Windows.Forms.CheckBox()
        Me.chkday25 = New System.Windows.Forms.CheckBox()
        Me.chkday24 = New System.Windows.Forms.CheckBox()
        Me.chkday23 = New System.Windows.Forms.CheckBox()
        Me.chkday22 = New System.Windows.Forms.CheckBox()
        Me.chkday21 = New System.Windows.Forms.CheckBox()
        Me.chkday20 = New System.Windows.Forms.CheckBox()
        Me.chkday19 = New System.Windows.Forms.CheckBox()
        Me.chkday18 = New System.Windows.Forms.CheckBox()
        Me.chkday17 = New System.Windows.Forms.CheckBox()
        Me.chkday16 = New System.Windows.Forms.CheckBox()
        Me.chkday15 = New System.Windows.Forms.CheckBox()
        Me.chkday14 = New System.Windows.Forms.CheckBox()
        Me.chkday13 = New System.Windows.Forms.CheckBox()
        Me.chkday12 = New System.Windows.Forms.CheckBox()
        Me.chkday11 = New System.Windows.Forms.CheckBox()
        Me.chkday10 = New System.Windows.Forms.CheckBox()
        Me.chkday9 = New System.Windows.Forms.CheckBox()
        Me.chkday8 = New System.Windows.Forms.CheckBox()
        Me.chkday7 = New System.Windows.Forms.CheckBox()
        Me.chkday6 = New System.Windows.Forms.CheckBox()
        Me.chkday5 = New System.Windows.Forms.CheckBox()
        Me.chkday4 = New System.Windows.Forms.CheckBox()
        Me.chkday3 = New System.Windows.Forms.CheckBox()
        Me.chkday2 = New System.Windows.Forms.CheckBox()
        Me.Chkday1 = New System.Windows.Forms.CheckBox()
        Me.Pnlweek = New System.Windows.Forms.Panel()
        Me.Chkweek7 = New System.Windows.Forms.CheckBox()
        Me.Chkweek6 = New System.Windows.Forms.CheckBox()
        Me.Chkweek5 = New System.Windows.Forms.CheckBox()
        Me.Chkweek4 = New System.Windows.Forms.CheckBox()
        Me.Chkweek3 = New System.Windows.Forms.CheckBox()
        Me.Chkweek2 = New System.Windows.Forms.CheckBox()
        Me.Chkweek1 = New System.Windows.Forms.CheckBox()
        Me.Pnlcircle = New System.Windows.Forms.Panel()
        Me.LblCircletext = New System.Windows.Forms.Label()
        Me.LblCircleMinute = New System.Windows.Forms.Label()
        Me.LblCircleHour = New System.Windows.Forms.Label()
        Me.LblCircleDay = New System.Windows.Forms.Label()
        Me.TxtCircleMinute = New System.Windows.Forms.TextBox()
        Me.TxtCircleHour = New System.Windows.Forms.TextBox()
        Me.TxtCircleDay = New System.Windows.Forms.TextBox()
        Me.CMSHoliday = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BtmWorkDay = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtmWeekEnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtmHoliday = New System.Windows.Forms.ToolStripMenuItem()
        Me.FD = New System.Windows.Forms.OpenFileDialog()
        Me.pnlset.SuspendLayout()
        Me.Pnltype.SuspendLayout()
        Me.PnlOperationmnu.SuspendLayout()
        Me.PnlOperation.SuspendLayout()
        Me.Pnlmusictype.SuspendLayout()
        Me.Pnldefine.SuspendLayout()
        Me.Pnlmain.SuspendLayout()
        Me.Pnlmusic.SuspendLayout()
        Me.Pnlday.SuspendLayout()
        Me.Pnlweek.SuspendLayout()
        Me.Pnlcircle.SuspendLayout()
        Me.CMSHoliday.SuspendLayout()
        Me.SuspendLayout()
        Me.pnlset.BackColor = System.Drawing.SystemColors.Control
        Me.pnlset.Controls.Add(Me.Pnltype)
        Me.pnlset.Controls.Add(Me.PnlOperationmnu)
        Me.pnlset.Controls.Add(Me.PnlOperation)
        Me.pnlset.Controls.Add(Me.ChkChineseDate)
        Me.pnlset.Controls.Add(Me.Btncancle)
        Me.pnlset.Controls.Add(Me.Btnok)
        Me.pnlset.Controls.Add(Me.Pnlmusictype)
        Me.pnlset.Controls.Add(Me.Pnldefine)
        Me.pnlset.Controls.Add(Me.Pnlmain)
        Me.pnlset.Controls.Add(Me.Pnlmusic)
        Me.pnlset.Controls.Add(Me.Pnlday)
        Me.pnlset.Controls.Add(Me.Pnlweek)
        Me.pnlset.Controls.Add(Me.Pnlcircle)
        Me.pnlset.Location = New System.Drawing.Point(1, 1)
        Me.pnlset.Name = "pnlset"
        Me.pnlset.Size = New System.Drawing.Size(762, 319)
        Me.pnlset.TabIndex = 0
        Me.Pnltype.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnltype.Controls.Add(Me.Lblhide)
        Me.Pnltype.Controls.Add(Me.Lbltype7)
        Me.Pnltype.Controls.Add(Me.Lbltype6)
        Me.Pnltype.Controls.Add(Me.Lbltype5)
        Me.Pnltype.Controls.Add(Me.Lbltype4)
        Me.Pnltype.Controls.Add(Me.Lbltype3)
        Me.Pnltype.Controls.Add(Me.Lbltype2)
        Me.Pnltype.Controls.Add(Me.Lbltype1)
        Me.Pnltype.Location = New System.Drawing.Point(321, 37)
        Me.Pnltype.Name = "Pnltype"
        Me.Pnltype.Size = New System.Drawing.Size(70, 144)
        Me.Pnltype.TabIndex = 18
        Me.Pnltype.Visible = False
        Me.Lblhide.Location = New System.Drawing.Point(1, 128)
        Me.Lblhide.Name = "Lblhide"
        Me.Lblhide.Size = New System.Drawing.Size(68, 16)
        Me.Lblhide.TabIndex = 7
        Me.Lblhide.Text = "取消"
        Me.Lblhide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbltype7.Location = New System.Drawing.Point(1, 109)
        Me.Lbltype7.Name = "Lbltype7"
        Me.Lbltype7.Size = New System.Drawing.Size(68, 16)
        Me.Lbltype7.TabIndex = 6
        Me.Lbltype7.Text = "自定义"
        Me.Lbltype7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbltype6.Location = New System.Drawing.Point(1, 91)
        Me.Lbltype6.Name = "Lbltype6"
        Me.Lbltype6.Size = New System.Drawing.Size(68, 16)
        Me.Lbltype6.TabIndex = 5
        Me.Lbltype6.Text = "循环重复"
        Me.Lbltype6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbltype5.Location = New System.Drawing.Point(1, 74)
        Me.Lbltype5.Name = "Lbltype5"
        Me.Lbltype5.Size = New System.Drawing.Size(68, 16)
        Me.Lbltype5.TabIndex = 4
        Me.Lbltype5.Text = "每年重复"
        Me.Lbltype5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbltype4.Location = New System.Drawing.Point(1, 58)
        Me.Lbltype4.Name = "Lbltype4"
        Me.Lbltype4.Size = New System.Drawing.Size(68, 16)
        Me.Lbltype4.TabIndex = 3
        Me.Lbltype4.Text = "每月重复"
        Me.Lbltype4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbltype3.Location = New System.Drawing.Point(1, 41)
        Me.Lbltype3.Name = "Lbltype3"
        Me.Lbltype3.Size = New System.Drawing.Size(68, 16)
        Me.Lbltype3.TabIndex = 2
        Me.Lbltype3.Text = "每周重复"
        Me.Lbltype3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbltype2.Location = New System.Drawing.Point(1, 23)
        Me.Lbltype2.Name = "Lbltype2"
        Me.Lbltype2.Size = New System.Drawing.Size(68, 16)
        Me.Lbltype2.TabIndex = 1
        Me.Lbltype2.Text = "每天重复"
        Me.Lbltype2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lbltype1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbltype1.Location = New System.Drawing.Point(1, 4)
        Me.Lbltype1.Name = "Lbltype1"
        Me.Lbltype1.Size = New System.Drawing.Size(68, 16)
        Me.Lbltype1.TabIndex = 0
        Me.Lbltype1.Text = "指定时间"
        Me.Lbltype1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PnlOperationmnu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlOperationmnu.Controls.Add(Me.LblOperationClose)
        Me.PnlOperationmnu.Controls.Add(Me.LblCloseDisplay)
        Me.PnlOperationmnu.Controls.Add(Me.LblSleep)
        Me.PnlOperationmnu.Controls.Add(Me.LblLock)
        Me.PnlOperationmnu.Controls.Add(Me.LblLogoff)
        Me.PnlOperationmnu.Controls.Add(Me.LblReboot)
        Me.PnlOperationmnu.Controls.Add(Me.LblShutDown)
        Me.PnlOperationmnu.Controls.Add(Me.LblCloseApp)
        Me.PnlOperationmnu.Controls.Add(Me.LblOpenApp)
        Me.PnlOperationmnu.Location = New System.Drawing.Point(346, 77)
        Me.PnlOperationmnu.Name = "PnlOperationmnu"
        Me.PnlOperationmnu.Size = New System.Drawing.Size(70, 164)
        Me.PnlOperationmnu.TabIndex = 48
        Me.PnlOperationmnu.Visible = False
        Me.LblOperationClose.Location = New System.Drawing.Point(1, 147)
        Me.LblOperationClose.Name = "LblOperationClose"
        Me.LblOperationClose.Size = New System.Drawing.Size(68, 16)
        Me.LblOperationClose.TabIndex = 8
        Me.LblOperationClose.Text = "取消"
        Me.LblOperationClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblCloseDisplay.Location = New System.Drawing.Point(1, 128)
        Me.LblCloseDisplay.Name = "LblCloseDisplay"
        Me.LblCloseDisplay.Size = New System.Drawing.Size(68, 16)
        Me.LblCloseDisplay.TabIndex = 7
        Me.LblCloseDisplay.Text = "关闭显示器"
        Me.LblCloseDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblSleep.Location = New System.Drawing.Point(1, 109)
        Me.LblSleep.Name = "LblSleep"
        Me.LblSleep.Size = New System.Drawing.Size(68, 16)
        Me.LblSleep.TabIndex = 6
        Me.LblSleep.Text = "休眠"
        Me.LblSleep.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblLock.Location = New System.Drawing.Point(1, 91)
        Me.LblLock.Name = "LblLock"
        Me.LblLock.Size = New System.Drawing.Size(68, 16)
        Me.LblLock.TabIndex = 5
        Me.LblLock.Text = "锁定"
        Me.LblLock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblLogoff.Location = New System.Drawing.Point(1, 74)
        Me.LblLogoff.Name = "LblLogoff"
        Me.LblLogoff.Size = New System.Drawing.Size(68, 16)
        Me.LblLogoff.TabIndex = 4
        Me.LblLogoff.Text = "注销"
        Me.LblLogoff.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblReboot.Location = New System.Drawing.Point(1, 58)
        Me.LblReboot.Name = "LblReboot"
        Me.LblReboot.Size = New System.Drawing.Size(68, 16)
        Me.LblReboot.TabIndex = 3
        Me.LblReboot.Text = "重启"
        Me.LblReboot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblShutDown.Location = New System.Drawing.Point(1, 41)
        Me.LblShutDown.Name = "LblShutDown"
        Me.LblShutDown.Size = New System.Drawing.Size(68, 16)
        Me.LblShutDown.TabIndex = 2
        Me.LblShutDown.Text = "关机"
        Me.LblShutDown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblCloseApp.Location = New System.Drawing.Point(1, 23)
        Me.LblCloseApp.Name = "LblCloseApp"
        Me.LblCloseApp.Size = New System.Drawing.Size(68, 16)
        Me.LblCloseApp.TabIndex = 1
        Me.LblCloseApp.Text = "定时关闭"
        Me.LblCloseApp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblOpenApp.BackColor = System.Drawing.SystemColors.Control
        Me.LblOpenApp.Location = New System.Drawing.Point(1, 4)
        Me.LblOpenApp.Name = "LblOpenApp"
        Me.LblOpenApp.Size = New System.Drawing.Size(68, 16)
        Me.LblOpenApp.TabIndex = 0
        Me.LblOpenApp.Text = "定时打开"
        Me.LblOpenApp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PnlOperation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlOperation.Controls.Add(Me.TxtOpenAppArg)
        Me.PnlOperation.Controls.Add(Me.TxtChooseApp)
        Me.PnlOperation.Controls.Add(Me.LblWarning)
        Me.PnlOperation.Controls.Add(Me.LblChooseAppArg)
        Me.PnlOperation.Controls.Add(Me.BtnRun)
        Me.PnlOperation.Controls.Add(Me.BtnOpenApp)
        Me.PnlOperation.Controls.Add(Me.LblOperation)
        Me.PnlOperation.Controls.Add(Me.BtnReviseOperation)
        Me.PnlOperation.Controls.Add(Me.BtnDelOperation)
        Me.PnlOperation.Controls.Add(Me.BtnAddOperation)
        Me.PnlOperation.Controls.Add(Me.LVwOpenCloseApp)
        Me.PnlOperation.Controls.Add(Me.ChkWarning)
        Me.PnlOperation.Controls.Add(Me.LblChooseApp)
        Me.PnlOperation.Controls.Add(Me.LblType)
        Me.PnlOperation.Location = New System.Drawing.Point(397, 149)
        Me.PnlOperation.Name = "PnlOperation"
        Me.PnlOperation.Size = New System.Drawing.Size(324, 119)
        Me.PnlOperation.TabIndex = 47
        Me.TxtOpenAppArg.Location = New System.Drawing.Point(62, 53)
        Me.TxtOpenAppArg.Name = "TxtOpenAppArg"
        Me.TxtOpenAppArg.Size = New System.Drawing.Size(180, 21)
        Me.TxtOpenAppArg.TabIndex = 64
        Me.TxtChooseApp.Location = New System.Drawing.Point(62, 30)
        Me.TxtChooseApp.Name = "TxtChooseApp"
        Me.TxtChooseApp.Size = New System.Drawing.Size(180, 21)
        Me.TxtChooseApp.TabIndex = 51
        Me.LblWarning.AutoSize = True
        Me.LblWarning.ForeColor = System.Drawing.Color.Red
        Me.LblWarning.Location = New System.Drawing.Point(9, 79)
        Me.LblWarning.Name = "LblWarning"
        Me.LblWarning.Size = New System.Drawing.Size(251, 12)
        Me.LblWarning.TabIndex = 65
        Me.LblWarning.Text = "注:多参数需用空格隔开，参数本身不含空格。"
        Me.LblWarning.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblChooseAppArg.AutoSize = True
        Me.LblChooseAppArg.Location = New System.Drawing.Point(6, 56)
        Me.LblChooseAppArg.Name = "LblChooseAppArg"
        Me.LblChooseAppArg.Size = New System.Drawing.Size(65, 12)
        Me.LblChooseAppArg.TabIndex = 63
        Me.LblChooseAppArg.Text = "添加参数："
        Me.BtnRun.Location = New System.Drawing.Point(244, 56)
        Me.BtnRun.Name = "BtnRun"
        Me.BtnRun.Size = New System.Drawing.Size(37, 20)
        Me.BtnRun.TabIndex = 62
        Me.BtnRun.Text = "测试"
        Me.BtnRun.UseVisualStyleBackColor = True
        Me.BtnOpenApp.Location = New System.Drawing.Point(244, 30)
        Me.BtnOpenApp.Name = "BtnOpenApp"
        Me.BtnOpenApp.Size = New System.Drawing.Size(37, 20)
        Me.BtnOpenApp.TabIndex = 61
        Me.BtnOpenApp.Text = "浏览"
        Me.BtnOpenApp.UseVisualStyleBackColor = True
        Me.LblOperation.AutoSize = True
        Me.LblOperation.BackColor = System.Drawing.SystemColors.Control
        Me.LblOperation.Location = New System.Drawing.Point(65, 9)
        Me.LblOperation.Name = "LblOperation"
        Me.LblOperation.Size = New System.Drawing.Size(53, 12)
        Me.LblOperation.TabIndex = 60
        Me.LblOperation.Text = "定时打开"
        Me.BtnReviseOperation.Location = New System.Drawing.Point(257, 26)
        Me.BtnReviseOperation.Name = "BtnReviseOperation"
        Me.BtnReviseOperation.Size = New System.Drawing.Size(62, 24)
        Me.BtnReviseOperation.TabIndex = 56
        Me.BtnReviseOperation.Text = "修改"
        Me.BtnReviseOperation.UseVisualStyleBackColor = True
        Me.BtnReviseOperation.Visible = False
        Me.BtnDelOperation.Location = New System.Drawing.Point(257, 49)
        Me.BtnDelOperation.Name = "BtnDelOperation"
        Me.BtnDelOperation.Size = New System.Drawing.Size(61, 24)
        Me.BtnDelOperation.TabIndex = 55
        Me.BtnDelOperation.Text = "删除"
        Me.BtnDelOperation.UseVisualStyleBackColor = True
        Me.BtnDelOperation.Visible = False
        Me.BtnAddOperation.Location = New System.Drawing.Point(257, 3)
        Me.BtnAddOperation.Name = "BtnAddOperation"
        Me.BtnAddOperation.Size = New System.Drawing.Size(62, 24)
        Me.BtnAddOperation.TabIndex = 54
        Me.BtnAddOperation.Text = "添加"
        Me.BtnAddOperation.UseVisualStyleBackColor = True
        Me.BtnAddOperation.Visible = False
        Me.LVwOpenCloseApp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LVwOpenCloseApp.BackgroundImageTiled = True
        Me.LVwOpenCloseApp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVwOpenCloseApp.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.LVwOpenCloseApp.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.LVwOpenCloseApp.FullRowSelect = True
        Me.LVwOpenCloseApp.HideSelection = False
        Me.LVwOpenCloseApp.Location = New System.Drawing.Point(5, 114)
        Me.LVwOpenCloseApp.Name = "LVwOpenCloseApp"
        Me.LVwOpenCloseApp.Size = New System.Drawing.Size(312, 128)
        Me.LVwOpenCloseApp.TabIndex = 53
        Me.LVwOpenCloseApp.UseCompatibleStateImageBehavior = False
        Me.LVwOpenCloseApp.View = System.Windows.Forms.View.Details
        Me.LVwOpenCloseApp.Visible = False
        Me.ColumnHeader6.Text = "序号"
        Me.ColumnHeader6.Width = 40
        Me.ColumnHeader7.Text = "运行程序"
        Me.ColumnHeader7.Width = 200
        Me.ColumnHeader8.Text = "备注"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader8.Width = 70
        Me.ChkWarning.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ChkWarning.Checked = True
        Me.ChkWarning.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkWarning.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ChkWarning.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.ChkWarning.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ChkWarning.Location = New System.Drawing.Point(8, 95)
        Me.ChkWarning.Name = "ChkWarning"
        Me.ChkWarning.Size = New System.Drawing.Size(110, 15)
        Me.ChkWarning.TabIndex = 52
        Me.ChkWarning.Text = "提前一分钟提醒"
        Me.ChkWarning.UseVisualStyleBackColor = True
        Me.LblChooseApp.AutoSize = True
        Me.LblChooseApp.Location = New System.Drawing.Point(6, 33)
        Me.LblChooseApp.Name = "LblChooseApp"
        Me.LblChooseApp.Size = New System.Drawing.Size(65, 12)
        Me.LblChooseApp.TabIndex = 50
        Me.LblChooseApp.Text = "选择程序："
        Me.LblType.AutoSize = True
        Me.LblType.Location = New System.Drawing.Point(6, 9)
        Me.LblType.Name = "LblType"
        Me.LblType.Size = New System.Drawing.Size(65, 12)
        Me.LblType.TabIndex = 49
        Me.LblType.Text = "操作类型："
        Me.LblType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ChkChineseDate.AutoSize = True
        Me.ChkChineseDate.Location = New System.Drawing.Point(235, 117)
        Me.ChkChineseDate.Name = "ChkChineseDate"
        Me.ChkChineseDate.Size = New System.Drawing.Size(48, 16)
        Me.ChkChineseDate.TabIndex = 44
        Me.ChkChineseDate.Text = "农历"
        Me.ChkChineseDate.UseVisualStyleBackColor = True
        Me.Btncancle.Location = New System.Drawing.Point(238, 190)
        Me.Btncancle.Name = "Btncancle"
        Me.Btncancle.Size = New System.Drawing.Size(50, 28)
        Me.Btncancle.TabIndex = 42
        Me.Btncancle.Text = "取消"
        Me.Btncancle.UseVisualStyleBackColor = True
        Me.Btnok.Location = New System.Drawing.Point(188, 190)
        Me.Btnok.Name = "Btnok"
        Me.Btnok.Size = New System.Drawing.Size(50, 28)
        Me.Btnok.TabIndex = 41
        Me.Btnok.Text = "确定"
        Me.Btnok.UseVisualStyleBackColor = True
        Me.Pnlmusictype.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnlmusictype.Controls.Add(Me.Lblmusichide)
        Me.Pnlmusictype.Controls.Add(Me.Lblmusictype3)
        Me.Pnlmusictype.Controls.Add(Me.Lblmusictype2)
        Me.Pnlmusictype.Controls.Add(Me.Lblmusictype1)
        Me.Pnlmusictype.Location = New System.Drawing.Point(321, 169)
        Me.Pnlmusictype.Name = "Pnlmusictype"
        Me.Pnlmusictype.Size = New System.Drawing.Size(70, 75)
        Me.Pnlmusictype.TabIndex = 25
        Me.Pnlmusictype.Visible = False
        Me.Lblmusichide.Location = New System.Drawing.Point(1, 57)
        Me.Lblmusichide.Name = "Lblmusichide"
        Me.Lblmusichide.Size = New System.Drawing.Size(68, 16)
        Me.Lblmusichide.TabIndex = 7
        Me.Lblmusichide.Text = "取消"
        Me.Lblmusichide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lblmusictype3.Location = New System.Drawing.Point(1, 41)
        Me.Lblmusictype3.Name = "Lblmusictype3"
        Me.Lblmusictype3.Size = New System.Drawing.Size(68, 16)
        Me.Lblmusictype3.TabIndex = 2
        Me.Lblmusictype3.Text = "静音"
        Me.Lblmusictype3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lblmusictype2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lblmusictype2.Location = New System.Drawing.Point(1, 23)
        Me.Lblmusictype2.Name = "Lblmusictype2"
        Me.Lblmusictype2.Size = New System.Drawing.Size(68, 16)
        Me.Lblmusictype2.TabIndex = 1
        Me.Lblmusictype2.Text = "播放一次"
        Me.Lblmusictype2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lblmusictype1.BackColor = System.Drawing.SystemColors.Control
        Me.Lblmusictype1.Location = New System.Drawing.Point(-1, 4)
        Me.Lblmusictype1.Name = "Lblmusictype1"
        Me.Lblmusictype1.Size = New System.Drawing.Size(68, 16)
        Me.Lblmusictype1.TabIndex = 0
        Me.Lblmusictype1.Text = " 连续播放"
        Me.Lblmusictype1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pnldefine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnldefine.Controls.Add(Me.LblDefineCirclenum)
        Me.Pnldefine.Controls.Add(Me.Label3)
        Me.Pnldefine.Controls.Add(Me.TxtDefineCirclenum)
        Me.Pnldefine.Controls.Add(Me.BtndefineRevise)
        Me.Pnldefine.Controls.Add(Me.BtndefineDel)
        Me.Pnldefine.Controls.Add(Me.BtndefineAdd)
        Me.Pnldefine.Controls.Add(Me.LvwDefine)
        Me.Pnldefine.Controls.Add(Me.ChkDefineremind)
        Me.Pnldefine.Controls.Add(Me.TxtDefinetext)
        Me.Pnldefine.Controls.Add(Me.LblDefinetext)
        Me.Pnldefine.Controls.Add(Me.LblDefineCircletext)
        Me.Pnldefine.Controls.Add(Me.LblDefineCircleMinute)
        Me.Pnldefine.Controls.Add(Me.LblDefineCircleHour)
        Me.Pnldefine.Controls.Add(Me.LblDefineCircleDay)
        Me.Pnldefine.Controls.Add(Me.TxtDefineCircleMinute)
        Me.Pnldefine.Controls.Add(Me.TxtDefineCircleHour)
        Me.Pnldefine.Controls.Add(Me.TxtDefineCircleDay)
        Me.Pnldefine.Location = New System.Drawing.Point(433, 46)
        Me.Pnldefine.Name = "Pnldefine"
        Me.Pnldefine.Size = New System.Drawing.Size(324, 202)
        Me.Pnldefine.TabIndex = 39
        Me.LblDefineCirclenum.AutoSize = True
        Me.LblDefineCirclenum.Location = New System.Drawing.Point(92, 75)
        Me.LblDefineCirclenum.Name = "LblDefineCirclenum"
        Me.LblDefineCirclenum.Size = New System.Drawing.Size(65, 12)
        Me.LblDefineCirclenum.TabIndex = 59
        Me.LblDefineCirclenum.Text = "循环次数："
        Me.LblDefineCirclenum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblDefineCirclenum.Visible = False
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(184, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "次"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Visible = False
        Me.TxtDefineCirclenum.Location = New System.Drawing.Point(157, 71)
        Me.TxtDefineCirclenum.Name = "TxtDefineCirclenum"
        Me.TxtDefineCirclenum.Size = New System.Drawing.Size(25, 21)
        Me.TxtDefineCirclenum.TabIndex = 57
        Me.TxtDefineCirclenum.Text = "1"
        Me.TxtDefineCirclenum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtDefineCirclenum.Visible = False
        Me.BtndefineRevise.Location = New System.Drawing.Point(257, 29)
        Me.BtndefineRevise.Name = "BtndefineRevise"
        Me.BtndefineRevise.Size = New System.Drawing.Size(62, 24)
        Me.BtndefineRevise.TabIndex = 56
        Me.BtndefineRevise.Text = "修改"
        Me.BtndefineRevise.UseVisualStyleBackColor = True
        Me.BtndefineDel.Location = New System.Drawing.Point(257, 53)
        Me.BtndefineDel.Name = "BtndefineDel"
        Me.BtndefineDel.Size = New System.Drawing.Size(61, 24)
        Me.BtndefineDel.TabIndex = 55
        Me.BtndefineDel.Text = "删除"
        Me.BtndefineDel.UseVisualStyleBackColor = True
        Me.BtndefineAdd.Location = New System.Drawing.Point(257, 3)
        Me.BtndefineAdd.Name = "BtndefineAdd"
        Me.BtndefineAdd.Size = New System.Drawing.Size(62, 24)
        Me.BtndefineAdd.TabIndex = 54
        Me.BtndefineAdd.Text = "添加"
        Me.BtndefineAdd.UseVisualStyleBackColor = True
        Me.LvwDefine.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LvwDefine.BackgroundImageTiled = True
        Me.LvwDefine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvwDefine.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.LvwDefine.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.LvwDefine.FullRowSelect = True
        Me.LvwDefine.HideSelection = False
        Me.LvwDefine.Location = New System.Drawing.Point(7, 95)
        Me.LvwDefine.Name = "LvwDefine"
        Me.LvwDefine.Size = New System.Drawing.Size(310, 101)
        Me.LvwDefine.TabIndex = 53
        Me.LvwDefine.UseCompatibleStateImageBehavior = False
        Me.LvwDefine.View = System.Windows.Forms.View.Details
        Me.ColumnHeader1.Text = "序号"
        Me.ColumnHeader1.Width = 0
        Me.ColumnHeader2.Text = "持续时间"
        Me.ColumnHeader2.Width = 80
        Me.ColumnHeader3.Text = "提醒时间"
        Me.ColumnHeader3.Width = 70
        Me.ColumnHeader4.Text = "提醒"
        Me.ColumnHeader4.Width = 40
        Me.ColumnHeader5.Text = "备注"
        Me.ColumnHeader5.Width = 115
        Me.ChkDefineremind.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ChkDefineremind.Checked = True
        Me.ChkDefineremind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkDefineremind.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ChkDefineremind.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.ChkDefineremind.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ChkDefineremind.Location = New System.Drawing.Point(7, 73)
        Me.ChkDefineremind.Name = "ChkDefineremind"
        Me.ChkDefineremind.Size = New System.Drawing.Size(88, 15)
        Me.ChkDefineremind.TabIndex = 52
        Me.ChkDefineremind.Text = "是否提醒"
        Me.ChkDefineremind.UseVisualStyleBackColor = True
        Me.TxtDefinetext.Location = New System.Drawing.Point(70, 32)
        Me.TxtDefinetext.Multiline = True
        Me.TxtDefinetext.Name = "TxtDefinetext"
        Me.TxtDefinetext.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxtDefinetext.Size = New System.Drawing.Size(184, 33)
        Me.TxtDefinetext.TabIndex = 51
        Me.LblDefinetext.AutoSize = True
        Me.LblDefinetext.Location = New System.Drawing.Point(5, 35)
        Me.LblDefinetext.Name = "LblDefinetext"
        Me.LblDefinetext.Size = New System.Drawing.Size(65, 12)
        Me.LblDefinetext.TabIndex = 50
        Me.LblDefinetext.Text = "任务备注："
        Me.LblDefineCircletext.AutoSize = True
        Me.LblDefineCircletext.Location = New System.Drawing.Point(5, 9)
        Me.LblDefineCircletext.Name = "LblDefineCircletext"
        Me.LblDefineCircletext.Size = New System.Drawing.Size(65, 12)
        Me.LblDefineCircletext.TabIndex = 49
        Me.LblDefineCircletext.Text = "持续时间："
        Me.LblDefineCircletext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblDefineCircleMinute.AutoSize = True
        Me.LblDefineCircleMinute.Location = New System.Drawing.Point(203, 9)
        Me.LblDefineCircleMinute.Name = "LblDefineCircleMinute"
        Me.LblDefineCircleMinute.Size = New System.Drawing.Size(29, 12)
        Me.LblDefineCircleMinute.TabIndex = 48
        Me.LblDefineCircleMinute.Text = "分钟"
        Me.LblDefineCircleHour.AutoSize = True
        Me.LblDefineCircleHour.Location = New System.Drawing.Point(143, 9)
        Me.LblDefineCircleHour.Name = "LblDefineCircleHour"
        Me.LblDefineCircleHour.Size = New System.Drawing.Size(29, 12)
        Me.LblDefineCircleHour.TabIndex = 47
        Me.LblDefineCircleHour.Text = "小时"
        Me.LblDefineCircleHour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblDefineCircleDay.AutoSize = True
        Me.LblDefineCircleDay.Location = New System.Drawing.Point(97, 9)
        Me.LblDefineCircleDay.Name = "LblDefineCircleDay"
        Me.LblDefineCircleDay.Size = New System.Drawing.Size(17, 12)
        Me.LblDefineCircleDay.TabIndex = 46
        Me.LblDefineCircleDay.Text = "天"
        Me.LblDefineCircleDay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TxtDefineCircleMinute.Location = New System.Drawing.Point(176, 5)
        Me.TxtDefineCircleMinute.Name = "TxtDefineCircleMinute"
        Me.TxtDefineCircleMinute.Size = New System.Drawing.Size(25, 21)
        Me.TxtDefineCircleMinute.TabIndex = 45
        Me.TxtDefineCircleMinute.Text = "0"
        Me.TxtDefineCircleMinute.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtDefineCircleHour.Location = New System.Drawing.Point(116, 5)
        Me.TxtDefineCircleHour.Name = "TxtDefineCircleHour"
        Me.TxtDefineCircleHour.Size = New System.Drawing.Size(25, 21)
        Me.TxtDefineCircleHour.TabIndex = 44
        Me.TxtDefineCircleHour.Text = "0"
        Me.TxtDefineCircleHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtDefineCircleDay.Location = New System.Drawing.Point(70, 5)
        Me.TxtDefineCircleDay.Name = "TxtDefineCircleDay"
        Me.TxtDefineCircleDay.Size = New System.Drawing.Size(25, 21)
        Me.TxtDefineCircleDay.TabIndex = 43
        Me.TxtDefineCircleDay.Text = "1"
        Me.TxtDefineCircleDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Pnlmain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnlmain.Controls.Add(Me.BtnTipsType)
        Me.Pnlmain.Controls.Add(Me.CBChineseDay)
        Me.Pnlmain.Controls.Add(Me.Lbltipstype)
        Me.Pnlmain.Controls.Add(Me.Label1)
        Me.Pnlmain.Controls.Add(Me.DTTime)
        Me.Pnlmain.Controls.Add(Me.DTDate)
        Me.Pnlmain.Controls.Add(Me.Lbltime)
        Me.Pnlmain.Controls.Add(Me.Txttipstext)
        Me.Pnlmain.Controls.Add(Me.Lbltipstext)
        Me.Pnlmain.Controls.Add(Me.Txtname)
        Me.Pnlmain.Controls.Add(Me.Lblname)
        Me.Pnlmain.Location = New System.Drawing.Point(3, 3)
        Me.Pnlmain.Name = "Pnlmain"
        Me.Pnlmain.Size = New System.Drawing.Size(284, 138)
        Me.Pnlmain.TabIndex = 38
        Me.BtnTipsType.BackColor = System.Drawing.Color.Transparent
        Me.BtnTipsType.BackgroundImage = CType(resources.GetObject("BtnTipsType.BackgroundImage"), System.Drawing.Image)
        Me.BtnTipsType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnTipsType.FlatAppearance.BorderSize = 0
        Me.BtnTipsType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTipsType.Location = New System.Drawing.Point(118, 89)
        Me.BtnTipsType.Name = "BtnTipsType"
        Me.BtnTipsType.Size = New System.Drawing.Size(17, 17)
        Me.BtnTipsType.TabIndex = 46
        Me.BtnTipsType.UseVisualStyleBackColor = False
        Me.CBChineseDay.DropDownHeight = 1
        Me.CBChineseDay.DropDownWidth = 1
        Me.CBChineseDay.FormattingEnabled = True
        Me.CBChineseDay.IntegralHeight = False
        Me.CBChineseDay.Location = New System.Drawing.Point(67, 110)
        Me.CBChineseDay.Name = "CBChineseDay"
        Me.CBChineseDay.Size = New System.Drawing.Size(106, 20)
        Me.CBChineseDay.TabIndex = 45
        Me.CBChineseDay.Visible = False
        Me.Lbltipstype.AutoSize = True
        Me.Lbltipstype.BackColor = System.Drawing.SystemColors.Control
        Me.Lbltipstype.Location = New System.Drawing.Point(65, 92)
        Me.Lbltipstype.Name = "Lbltipstype"
        Me.Lbltipstype.Size = New System.Drawing.Size(53, 12)
        Me.Lbltipstype.TabIndex = 19
        Me.Lbltipstype.Text = "指定时间"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "任务类型："
        Me.DTTime.Checked = False
        Me.DTTime.CustomFormat = "HH:mm"
        Me.DTTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTTime.Location = New System.Drawing.Point(178, 110)
        Me.DTTime.Name = "DTTime"
        Me.DTTime.ShowUpDown = True
        Me.DTTime.Size = New System.Drawing.Size(52, 21)
        Me.DTTime.TabIndex = 25
        Me.DTDate.CustomFormat = ""
        Me.DTDate.Location = New System.Drawing.Point(67, 110)
        Me.DTDate.Name = "DTDate"
        Me.DTDate.Size = New System.Drawing.Size(106, 21)
        Me.DTDate.TabIndex = 24
        Me.Lbltime.AutoSize = True
        Me.Lbltime.Location = New System.Drawing.Point(7, 114)
        Me.Lbltime.Name = "Lbltime"
        Me.Lbltime.Size = New System.Drawing.Size(65, 12)
        Me.Lbltime.TabIndex = 23
        Me.Lbltime.Text = "执行时间："
        Me.Txttipstext.Location = New System.Drawing.Point(67, 34)
        Me.Txttipstext.Multiline = True
        Me.Txttipstext.Name = "Txttipstext"
        Me.Txttipstext.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Txttipstext.Size = New System.Drawing.Size(184, 51)
        Me.Txttipstext.TabIndex = 22
        Me.Lbltipstext.AutoSize = True
        Me.Lbltipstext.Location = New System.Drawing.Point(7, 37)
        Me.Lbltipstext.Name = "Lbltipstext"
        Me.Lbltipstext.Size = New System.Drawing.Size(65, 12)
        Me.Lbltipstext.TabIndex = 21
        Me.Lbltipstext.Text = "任务备注："
        Me.Txtname.Location = New System.Drawing.Point(67, 8)
        Me.Txtname.Name = "Txtname"
        Me.Txtname.Size = New System.Drawing.Size(184, 21)
        Me.Txtname.TabIndex = 20
        Me.Lblname.AutoSize = True
        Me.Lblname.Location = New System.Drawing.Point(7, 11)
        Me.Lblname.Name = "Lblname"
        Me.Lblname.Size = New System.Drawing.Size(65, 12)
        Me.Lblname.TabIndex = 18
        Me.Lblname.Text = "任务名称："
        Me.Pnlmusic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnlmusic.Controls.Add(Me.Lblmusictype)
        Me.Pnlmusic.Controls.Add(Me.Lblmusictypetext)
        Me.Pnlmusic.Controls.Add(Me.Btnplay)
        Me.Pnlmusic.Controls.Add(Me.Btnmusic)
        Me.Pnlmusic.Controls.Add(Me.CBmusic)
        Me.Pnlmusic.Controls.Add(Me.Lblmusic)
        Me.Pnlmusic.Location = New System.Drawing.Point(3, 140)
        Me.Pnlmusic.Name = "Pnlmusic"
        Me.Pnlmusic.Size = New System.Drawing.Size(284, 48)
        Me.Pnlmusic.TabIndex = 36
        Me.Lblmusictype.AutoSize = True
        Me.Lblmusictype.BackColor = System.Drawing.SystemColors.Control
        Me.Lblmusictype.Location = New System.Drawing.Point(64, 31)
        Me.Lblmusictype.Name = "Lblmusictype"
        Me.Lblmusictype.Size = New System.Drawing.Size(53, 12)
        Me.Lblmusictype.TabIndex = 29
        Me.Lblmusictype.Text = "连续播放"
        Me.Lblmusictypetext.AutoSize = True
        Me.Lblmusictypetext.Location = New System.Drawing.Point(6, 31)
        Me.Lblmusictypetext.Name = "Lblmusictypetext"
        Me.Lblmusictypetext.Size = New System.Drawing.Size(65, 12)
        Me.Lblmusictypetext.TabIndex = 30
        Me.Lblmusictypetext.Text = "响铃模式："
        Me.Btnplay.Location = New System.Drawing.Point(216, 4)
        Me.Btnplay.Name = "Btnplay"
        Me.Btnplay.Size = New System.Drawing.Size(40, 20)
        Me.Btnplay.TabIndex = 28
        Me.Btnplay.Text = "试听"
        Me.Btnplay.UseVisualStyleBackColor = True
        Me.Btnmusic.Location = New System.Drawing.Point(177, 4)
        Me.Btnmusic.Name = "Btnmusic"
        Me.Btnmusic.Size = New System.Drawing.Size(40, 20)
        Me.Btnmusic.TabIndex = 27
        Me.Btnmusic.Text = "浏览"
        Me.Btnmusic.UseVisualStyleBackColor = True
        Me.CBmusic.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.CBmusic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBmusic.FormattingEnabled = True
        Me.CBmusic.Items.AddRange(New Object() {"追梦赤子心.mp3", "一生所爱.mp3", "Dream It Possible.mp3"})
        Me.CBmusic.Location = New System.Drawing.Point(66, 4)
        Me.CBmusic.Name = "CBmusic"
        Me.CBmusic.Size = New System.Drawing.Size(106, 20)
        Me.CBmusic.TabIndex = 26
        Me.Lblmusic.AutoSize = True
        Me.Lblmusic.Location = New System.Drawing.Point(6, 8)
        Me.Lblmusic.Name = "Lblmusic"
        Me.Lblmusic.Size = New System.Drawing.Size(65, 12)
        Me.Lblmusic.TabIndex = 25
        Me.Lblmusic.Text = "选择铃声："
        Me.Pnlday.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnlday.Controls.Add(Me.chkday31)
        Me.Pnlday.Controls.Add(Me.chkday30)
        Me.Pnlday.Controls.Add(Me.chkday29)
        Me.Pnlday.Controls.Add(Me.chkday28)
        Me.Pnlday.Controls.Add(Me.chkday27)
        Me.Pnlday.Controls.Add(Me.chkday26)
        Me.Pnlday.Controls.Add(Me.chkday25)
        Me.Pnlday.Controls.Add(Me.chkday24)
        Me.Pnlday.Controls.Add(Me.chkday23)
        Me.Pnlday.Controls.Add(Me.chkday22)
        Me.Pnlday.Controls.Add(Me.chkday21)
        Me.Pnlday.Controls.Add(Me.chkday20)
        Me.Pnlday.Controls.Add(Me.chkday19)
        Me.Pnlday.Controls.Add(Me.chkday18)
        Me.Pnlday.Controls.Add(Me.chkday17)
        Me.Pnlday.Controls.Add(Me.chkday16)
        Me.Pnlday.Controls.Add(Me.chkday15)
        Me.Pnlday.Controls.Add(Me.chkday14)
        Me.Pnlday.Controls.Add(Me.chkday13)
        Me.Pnlday.Controls.Add(Me.chkday12)
        Me.Pnlday.Controls.Add(Me.chkday11)
        Me.Pnlday.Controls.Add(Me.chkday10)
        Me.Pnlday.Controls.Add(Me.chkday9)
        Me.Pnlday.Controls.Add(Me.chkday8)
        Me.Pnlday.Controls.Add(Me.chkday7)
        Me.Pnlday.Controls.Add(Me.chkday6)
        Me.Pnlday.Controls.Add(Me.chkday5)
        Me.Pnlday.Controls.Add(Me.chkday4)
        Me.Pnlday.Controls.Add(Me.chkday3)
        Me.Pnlday.Controls.Add(Me.chkday2)
        Me.Pnlday.Controls.Add(Me.Chkday1)
        Me.Pnlday.Location = New System.Drawing.Point(3, 227)
        Me.Pnlday.Name = "Pnlday"
        Me.Pnlday.Size = New System.Drawing.Size(311, 31)
        Me.Pnlday.TabIndex = 34
        Me.Pnlday.Visible = False
        Me.chkday31.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday31.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday31.Checked = True
        Me.chkday31.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday31.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday31.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday31.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday31.Location = New System.Drawing.Point(267, 14)
        Me.chkday31.Name = "chkday31"
        Me.chkday31.Size = New System.Drawing.Size(18, 15)
        Me.chkday31.TabIndex = 64
        Me.chkday31.Text = "31"
        Me.chkday31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday31.UseVisualStyleBackColor = True
        Me.chkday30.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday30.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday30.Checked = True
        Me.chkday30.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday30.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday30.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday30.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday30.Location = New System.Drawing.Point(248, 14)
        Me.chkday30.Name = "chkday30"
        Me.chkday30.Size = New System.Drawing.Size(20, 15)
        Me.chkday30.TabIndex = 63
        Me.chkday30.Text = "30"
        Me.chkday30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday30.UseVisualStyleBackColor = True
        Me.chkday29.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday29.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday29.Checked = True
        Me.chkday29.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday29.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday29.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday29.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday29.Location = New System.Drawing.Point(229, 14)
        Me.chkday29.Name = "chkday29"
        Me.chkday29.Size = New System.Drawing.Size(20, 15)
        Me.chkday29.TabIndex = 62
        Me.chkday29.Text = "29"
        Me.chkday29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday29.UseVisualStyleBackColor = True
        Me.chkday28.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday28.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday28.Checked = True
        Me.chkday28.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday28.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday28.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday28.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday28.Location = New System.Drawing.Point(210, 14)
        Me.chkday28.Name = "chkday28"
        Me.chkday28.Size = New System.Drawing.Size(20, 15)
        Me.chkday28.TabIndex = 61
        Me.chkday28.Text = "28"
        Me.chkday28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday28.UseVisualStyleBackColor = True
        Me.chkday27.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday27.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday27.Checked = True
        Me.chkday27.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday27.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday27.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday27.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday27.Location = New System.Drawing.Point(191, 14)
        Me.chkday27.Name = "chkday27"
        Me.chkday27.Size = New System.Drawing.Size(20, 15)
        Me.chkday27.TabIndex = 60
        Me.chkday27.Text = "27"
        Me.chkday27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday27.UseVisualStyleBackColor = True
        Me.chkday26.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday26.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday26.Checked = True
        Me.chkday26.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday26.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday26.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday26.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday26.Location = New System.Drawing.Point(172, 14)
        Me.chkday26.Name = "chkday26"
        Me.chkday26.Size = New System.Drawing.Size(20, 15)
        Me.chkday26.TabIndex = 59
        Me.chkday26.Text = "26"
        Me.chkday26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday26.UseVisualStyleBackColor = True
        Me.chkday25.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday25.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday25.Checked = True
        Me.chkday25.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday25.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday25.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday25.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday25.Location = New System.Drawing.Point(153, 14)
        Me.chkday25.Name = "chkday25"
        Me.chkday25.Size = New System.Drawing.Size(20, 15)
        Me.chkday25.TabIndex = 58
        Me.chkday25.Text = "25"
        Me.chkday25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday25.UseVisualStyleBackColor = True
        Me.chkday24.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday24.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday24.Checked = True
        Me.chkday24.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday24.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday24.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday24.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday24.Location = New System.Drawing.Point(134, 14)
        Me.chkday24.Name = "chkday24"
        Me.chkday24.Size = New System.Drawing.Size(20, 15)
        Me.chkday24.TabIndex = 57
        Me.chkday24.Text = "24"
        Me.chkday24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday24.UseVisualStyleBackColor = True
        Me.chkday23.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday23.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday23.Checked = True
        Me.chkday23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday23.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday23.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday23.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday23.Location = New System.Drawing.Point(115, 14)
        Me.chkday23.Name = "chkday23"
        Me.chkday23.Size = New System.Drawing.Size(20, 15)
        Me.chkday23.TabIndex = 56
        Me.chkday23.Text = "23"
        Me.chkday23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday23.UseVisualStyleBackColor = True
        Me.chkday22.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday22.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday22.Checked = True
        Me.chkday22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday22.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday22.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday22.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday22.Location = New System.Drawing.Point(96, 14)
        Me.chkday22.Name = "chkday22"
        Me.chkday22.Size = New System.Drawing.Size(20, 15)
        Me.chkday22.TabIndex = 55
        Me.chkday22.Text = "22"
        Me.chkday22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday22.UseVisualStyleBackColor = True
        Me.chkday21.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday21.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday21.Checked = True
        Me.chkday21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday21.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday21.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday21.Location = New System.Drawing.Point(77, 14)
        Me.chkday21.Name = "chkday21"
        Me.chkday21.Size = New System.Drawing.Size(20, 15)
        Me.chkday21.TabIndex = 54
        Me.chkday21.Text = "21"
        Me.chkday21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday21.UseVisualStyleBackColor = True
        Me.chkday20.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday20.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday20.Checked = True
        Me.chkday20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday20.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday20.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday20.Location = New System.Drawing.Point(58, 14)
        Me.chkday20.Name = "chkday20"
        Me.chkday20.Size = New System.Drawing.Size(20, 15)
        Me.chkday20.TabIndex = 53
        Me.chkday20.Text = "20"
        Me.chkday20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday20.UseVisualStyleBackColor = True
        Me.chkday19.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday19.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday19.Checked = True
        Me.chkday19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday19.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday19.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday19.Location = New System.Drawing.Point(39, 14)
        Me.chkday19.Name = "chkday19"
        Me.chkday19.Size = New System.Drawing.Size(20, 15)
        Me.chkday19.TabIndex = 52
        Me.chkday19.Text = "19"
        Me.chkday19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday19.UseVisualStyleBackColor = True
        Me.chkday18.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday18.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday18.Checked = True
        Me.chkday18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday18.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday18.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday18.Location = New System.Drawing.Point(20, 14)
        Me.chkday18.Name = "chkday18"
        Me.chkday18.Size = New System.Drawing.Size(20, 15)
        Me.chkday18.TabIndex = 51
        Me.chkday18.Text = "18"
        Me.chkday18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday18.UseVisualStyleBackColor = True
        Me.chkday17.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday17.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday17.Checked = True
        Me.chkday17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday17.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday17.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday17.Location = New System.Drawing.Point(1, 14)
        Me.chkday17.Name = "chkday17"
        Me.chkday17.Size = New System.Drawing.Size(20, 15)
        Me.chkday17.TabIndex = 50
        Me.chkday17.Text = "17"
        Me.chkday17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday17.UseVisualStyleBackColor = True
        Me.chkday16.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday16.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday16.Checked = True
        Me.chkday16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday16.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday16.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday16.Location = New System.Drawing.Point(286, 0)
        Me.chkday16.Name = "chkday16"
        Me.chkday16.Size = New System.Drawing.Size(20, 15)
        Me.chkday16.TabIndex = 49
        Me.chkday16.Text = "16"
        Me.chkday16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday16.UseVisualStyleBackColor = True
        Me.chkday15.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday15.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday15.Checked = True
        Me.chkday15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday15.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday15.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday15.Location = New System.Drawing.Point(267, 0)
        Me.chkday15.Name = "chkday15"
        Me.chkday15.Size = New System.Drawing.Size(20, 15)
        Me.chkday15.TabIndex = 48
        Me.chkday15.Text = "15"
        Me.chkday15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday15.UseVisualStyleBackColor = True
        Me.chkday14.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday14.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday14.Checked = True
        Me.chkday14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday14.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday14.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday14.Location = New System.Drawing.Point(248, 0)
        Me.chkday14.Name = "chkday14"
        Me.chkday14.Size = New System.Drawing.Size(20, 15)
        Me.chkday14.TabIndex = 47
        Me.chkday14.Text = "14"
        Me.chkday14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday14.UseVisualStyleBackColor = True
        Me.chkday13.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday13.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday13.Checked = True
        Me.chkday13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday13.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday13.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday13.Location = New System.Drawing.Point(229, 0)
        Me.chkday13.Name = "chkday13"
        Me.chkday13.Size = New System.Drawing.Size(20, 15)
        Me.chkday13.TabIndex = 46
        Me.chkday13.Text = "13"
        Me.chkday13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday13.UseVisualStyleBackColor = True
        Me.chkday12.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday12.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday12.Checked = True
        Me.chkday12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday12.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday12.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday12.Location = New System.Drawing.Point(210, 0)
        Me.chkday12.Name = "chkday12"
        Me.chkday12.Size = New System.Drawing.Size(20, 15)
        Me.chkday12.TabIndex = 45
        Me.chkday12.Text = "12"
        Me.chkday12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday12.UseVisualStyleBackColor = True
        Me.chkday11.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday11.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday11.Checked = True
        Me.chkday11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday11.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday11.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday11.Location = New System.Drawing.Point(191, 0)
        Me.chkday11.Name = "chkday11"
        Me.chkday11.Size = New System.Drawing.Size(20, 15)
        Me.chkday11.TabIndex = 44
        Me.chkday11.Text = "11"
        Me.chkday11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday11.UseVisualStyleBackColor = True
        Me.chkday10.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday10.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday10.Checked = True
        Me.chkday10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday10.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday10.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday10.Location = New System.Drawing.Point(172, 0)
        Me.chkday10.Name = "chkday10"
        Me.chkday10.Size = New System.Drawing.Size(20, 15)
        Me.chkday10.TabIndex = 43
        Me.chkday10.Text = "10"
        Me.chkday10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday10.UseVisualStyleBackColor = True
        Me.chkday9.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday9.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday9.Checked = True
        Me.chkday9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday9.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday9.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday9.Location = New System.Drawing.Point(153, 0)
        Me.chkday9.Name = "chkday9"
        Me.chkday9.Size = New System.Drawing.Size(20, 15)
        Me.chkday9.TabIndex = 42
        Me.chkday9.Text = "9"
        Me.chkday9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday9.UseVisualStyleBackColor = True
        Me.chkday8.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday8.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday8.Checked = True
        Me.chkday8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday8.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday8.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday8.Location = New System.Drawing.Point(134, 0)
        Me.chkday8.Name = "chkday8"
        Me.chkday8.Size = New System.Drawing.Size(20, 15)
        Me.chkday8.TabIndex = 41
        Me.chkday8.Text = "8"
        Me.chkday8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday8.UseVisualStyleBackColor = True
        Me.chkday7.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday7.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday7.Checked = True
        Me.chkday7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday7.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday7.Location = New System.Drawing.Point(115, 0)
        Me.chkday7.Name = "chkday7"
        Me.chkday7.Size = New System.Drawing.Size(20, 15)
        Me.chkday7.TabIndex = 40
        Me.chkday7.Text = "7"
        Me.chkday7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday7.UseVisualStyleBackColor = True
        Me.chkday6.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday6.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday6.Checked = True
        Me.chkday6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday6.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday6.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday6.Location = New System.Drawing.Point(96, 0)
        Me.chkday6.Name = "chkday6"
        Me.chkday6.Size = New System.Drawing.Size(20, 15)
        Me.chkday6.TabIndex = 39
        Me.chkday6.Text = "6"
        Me.chkday6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday6.UseVisualStyleBackColor = True
        Me.chkday5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday5.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday5.Checked = True
        Me.chkday5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday5.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday5.Location = New System.Drawing.Point(77, 0)
        Me.chkday5.Name = "chkday5"
        Me.chkday5.Size = New System.Drawing.Size(20, 15)
        Me.chkday5.TabIndex = 38
        Me.chkday5.Text = "5"
        Me.chkday5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday5.UseVisualStyleBackColor = True
        Me.chkday4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday4.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday4.Checked = True
        Me.chkday4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday4.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday4.Location = New System.Drawing.Point(58, 0)
        Me.chkday4.Name = "chkday4"
        Me.chkday4.Size = New System.Drawing.Size(20, 15)
        Me.chkday4.TabIndex = 37
        Me.chkday4.Text = "4"
        Me.chkday4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday4.UseVisualStyleBackColor = True
        Me.chkday3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday3.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday3.Checked = True
        Me.chkday3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday3.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday3.Location = New System.Drawing.Point(39, 0)
        Me.chkday3.Name = "chkday3"
        Me.chkday3.Size = New System.Drawing.Size(20, 15)
        Me.chkday3.TabIndex = 36
        Me.chkday3.Text = "3"
        Me.chkday3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday3.UseVisualStyleBackColor = True
        Me.chkday2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkday2.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkday2.Checked = True
        Me.chkday2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkday2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkday2.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.chkday2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkday2.Location = New System.Drawing.Point(20, 0)
        Me.chkday2.Name = "chkday2"
        Me.chkday2.Size = New System.Drawing.Size(20, 15)
        Me.chkday2.TabIndex = 35
        Me.chkday2.Text = "2"
        Me.chkday2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkday2.UseVisualStyleBackColor = True
        Me.Chkday1.Appearance = System.Windows.Forms.Appearance.Button
        Me.Chkday1.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Chkday1.Checked = True
        Me.Chkday1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkday1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Chkday1.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.Chkday1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Chkday1.Location = New System.Drawing.Point(2, 0)
        Me.Chkday1.Name = "Chkday1"
        Me.Chkday1.Size = New System.Drawing.Size(20, 15)
        Me.Chkday1.TabIndex = 34
        Me.Chkday1.Text = "1"
        Me.Chkday1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Chkday1.UseVisualStyleBackColor = True
        Me.Pnlweek.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnlweek.Controls.Add(Me.Chkweek7)
        Me.Pnlweek.Controls.Add(Me.Chkweek6)
        Me.Pnlweek.Controls.Add(Me.Chkweek5)
        Me.Pnlweek.Controls.Add(Me.Chkweek4)
        Me.Pnlweek.Controls.Add(Me.Chkweek3)
        Me.Pnlweek.Controls.Add(Me.Chkweek2)
        Me.Pnlweek.Controls.Add(Me.Chkweek1)
        Me.Pnlweek.Location = New System.Drawing.Point(3, 286)
        Me.Pnlweek.Name = "Pnlweek"
        Me.Pnlweek.Size = New System.Drawing.Size(311, 25)
        Me.Pnlweek.TabIndex = 33
        Me.Pnlweek.Visible = False
        Me.Chkweek7.AutoSize = True
        Me.Chkweek7.Checked = True
        Me.Chkweek7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkweek7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Chkweek7.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.Chkweek7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Chkweek7.Location = New System.Drawing.Point(259, 4)
        Me.Chkweek7.Name = "Chkweek7"
        Me.Chkweek7.Size = New System.Drawing.Size(52, 16)
        Me.Chkweek7.TabIndex = 39
        Me.Chkweek7.Text = "周日"
        Me.Chkweek7.UseVisualStyleBackColor = True
        Me.Chkweek6.AutoSize = True
        Me.Chkweek6.Checked = True
        Me.Chkweek6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkweek6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Chkweek6.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.Chkweek6.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Chkweek6.Location = New System.Drawing.Point(216, 4)
        Me.Chkweek6.Name = "Chkweek6"
        Me.Chkweek6.Size = New System.Drawing.Size(52, 16)
        Me.Chkweek6.TabIndex = 38
        Me.Chkweek6.Text = "周六"
        Me.Chkweek6.UseVisualStyleBackColor = True
        Me.Chkweek5.AutoSize = True
        Me.Chkweek5.Checked = True
        Me.Chkweek5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkweek5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Chkweek5.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.Chkweek5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Chkweek5.Location = New System.Drawing.Point(172, 4)
        Me.Chkweek5.Name = "Chkweek5"
        Me.Chkweek5.Size = New System.Drawing.Size(52, 16)
        Me.Chkweek5.TabIndex = 37
        Me.Chkweek5.Text = "周五"
        Me.Chkweek5.UseVisualStyleBackColor = True
        Me.Chkweek4.AutoSize = True
        Me.Chkweek4.Checked = True
        Me.Chkweek4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkweek4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Chkweek4.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.Chkweek4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Chkweek4.Location = New System.Drawing.Point(128, 4)
        Me.Chkweek4.Name = "Chkweek4"
        Me.Chkweek4.Size = New System.Drawing.Size(52, 16)
        Me.Chkweek4.TabIndex = 36
        Me.Chkweek4.Text = "周四"
        Me.Chkweek4.UseVisualStyleBackColor = True
        Me.Chkweek3.AutoSize = True
        Me.Chkweek3.Checked = True
        Me.Chkweek3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkweek3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Chkweek3.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.Chkweek3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Chkweek3.Location = New System.Drawing.Point(85, 4)
        Me.Chkweek3.Name = "Chkweek3"
        Me.Chkweek3.Size = New System.Drawing.Size(52, 16)
        Me.Chkweek3.TabIndex = 35
        Me.Chkweek3.Text = "周三"
        Me.Chkweek3.UseVisualStyleBackColor = True
        Me.Chkweek2.AutoSize = True
        Me.Chkweek2.Checked = True
        Me.Chkweek2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkweek2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Chkweek2.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.Chkweek2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Chkweek2.Location = New System.Drawing.Point(43, 4)
        Me.Chkweek2.Name = "Chkweek2"
        Me.Chkweek2.Size = New System.Drawing.Size(52, 16)
        Me.Chkweek2.TabIndex = 34
        Me.Chkweek2.Text = "周二"
        Me.Chkweek2.UseVisualStyleBackColor = True
        Me.Chkweek1.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Chkweek1.Checked = True
        Me.Chkweek1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkweek1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Chkweek1.Font = New System.Drawing.Font("宋体", 8.0!)
        Me.Chkweek1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Chkweek1.Location = New System.Drawing.Point(2, 5)
        Me.Chkweek1.Name = "Chkweek1"
        Me.Chkweek1.Size = New System.Drawing.Size(46, 15)
        Me.Chkweek1.TabIndex = 33
        Me.Chkweek1.Text = "周一"
        Me.Chkweek1.UseVisualStyleBackColor = True
        Me.Pnlcircle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnlcircle.Controls.Add(Me.LblCircletext)
        Me.Pnlcircle.Controls.Add(Me.LblCircleMinute)
        Me.Pnlcircle.Controls.Add(Me.LblCircleHour)
        Me.Pnlcircle.Controls.Add(Me.LblCircleDay)
        Me.Pnlcircle.Controls.Add(Me.TxtCircleMinute)
        Me.Pnlcircle.Controls.Add(Me.TxtCircleHour)
        Me.Pnlcircle.Controls.Add(Me.TxtCircleDay)
        Me.Pnlcircle.Location = New System.Drawing.Point(3, 262)
        Me.Pnlcircle.Name = "Pnlcircle"
        Me.Pnlcircle.Size = New System.Drawing.Size(284, 25)
        Me.Pnlcircle.TabIndex = 35
        Me.Pnlcircle.Visible = False
        Me.LblCircletext.AutoSize = True
        Me.LblCircletext.Location = New System.Drawing.Point(6, 6)
        Me.LblCircletext.Name = "LblCircletext"
        Me.LblCircletext.Size = New System.Drawing.Size(65, 12)
        Me.LblCircletext.TabIndex = 42
        Me.LblCircletext.Text = "循环周期："
        Me.LblCircletext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCircleMinute.AutoSize = True
        Me.LblCircleMinute.Location = New System.Drawing.Point(204, 6)
        Me.LblCircleMinute.Name = "LblCircleMinute"
        Me.LblCircleMinute.Size = New System.Drawing.Size(29, 12)
        Me.LblCircleMinute.TabIndex = 41
        Me.LblCircleMinute.Text = "分钟"
        Me.LblCircleHour.AutoSize = True
        Me.LblCircleHour.Location = New System.Drawing.Point(144, 6)
        Me.LblCircleHour.Name = "LblCircleHour"
        Me.LblCircleHour.Size = New System.Drawing.Size(29, 12)
        Me.LblCircleHour.TabIndex = 40
        Me.LblCircleHour.Text = "小时"
        Me.LblCircleHour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblCircleDay.AutoSize = True
        Me.LblCircleDay.Location = New System.Drawing.Point(98, 6)
        Me.LblCircleDay.Name = "LblCircleDay"
        Me.LblCircleDay.Size = New System.Drawing.Size(17, 12)
        Me.LblCircleDay.TabIndex = 39
        Me.LblCircleDay.Text = "天"
        Me.LblCircleDay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TxtCircleMinute.Location = New System.Drawing.Point(177, 1)
        Me.TxtCircleMinute.Name = "TxtCircleMinute"
        Me.TxtCircleMinute.Size = New System.Drawing.Size(25, 21)
        Me.TxtCircleMinute.TabIndex = 38
        Me.TxtCircleMinute.Text = "0"
        Me.TxtCircleMinute.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtCircleHour.Location = New System.Drawing.Point(117, 1)
        Me.TxtCircleHour.Name = "TxtCircleHour"
        Me.TxtCircleHour.Size = New System.Drawing.Size(25, 21)
        Me.TxtCircleHour.TabIndex = 37
        Me.TxtCircleHour.Text = "0"
        Me.TxtCircleHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtCircleDay.Location = New System.Drawing.Point(71, 1)
        Me.TxtCircleDay.Name = "TxtCircleDay"
        Me.TxtCircleDay.Size = New System.Drawing.Size(25, 21)
        Me.TxtCircleDay.TabIndex = 36
        Me.TxtCircleDay.Text = "1"
        Me.TxtCircleDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CMSHoliday.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtmWorkDay, Me.BtmWeekEnd, Me.BtmHoliday})
        Me.CMSHoliday.Name = "CMSHoliday"
        Me.CMSHoliday.Size = New System.Drawing.Size(165, 70)
        Me.BtmWorkDay.Checked = True
        Me.BtmWorkDay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BtmWorkDay.Name = "BtmWorkDay"
        Me.BtmWorkDay.Size = New System.Drawing.Size(164, 22)
        Me.BtmWorkDay.Text = "工作日(含调休）"
        Me.BtmWeekEnd.Checked = True
        Me.BtmWeekEnd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BtmWeekEnd.Name = "BtmWeekEnd"
        Me.BtmWeekEnd.Size = New System.Drawing.Size(164, 22)
        Me.BtmWeekEnd.Text = "周末"
        Me.BtmHoliday.Checked = True
        Me.BtmHoliday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BtmHoliday.Name = "BtmHoliday"
        Me.BtmHoliday.Size = New System.Drawing.Size(164, 22)
        Me.BtmHoliday.Text = "法定节假日"
        Me.FD.Filter = "mp3 files|*.mp3"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(784, 360)
        Me.Controls.Add(Me.pnlset)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frmset"
        Me.Text = "设置提醒"
        Me.TransparencyKey = System.Drawing.SystemColors.ActiveBorder
        Me.pnlset.ResumeLayout(False)
        Me.pnlset.PerformLayout()
        Me.Pnltype.ResumeLayout(False)
        Me.PnlOperationmnu.ResumeLayout(False)
        Me.PnlOperation.ResumeLayout(False)
        Me.PnlOperation.PerformLayout()
        Me.Pnlmusictype.ResumeLayout(False)
        Me.Pnldefine.ResumeLayout(False)
        Me.Pnldefine.PerformLayout()
        Me.Pnlmain.ResumeLayout(False)
        Me.Pnlmain.PerformLayout()
        Me.Pnlmusic.ResumeLayout(False)
        Me.Pnlmusic.PerformLayout()
        Me.Pnlday.ResumeLayout(False)
        Me.Pnlweek.ResumeLayout(False)
        Me.Pnlweek.PerformLayout()
        Me.Pnlcircle.ResumeLayout(False)
        Me.Pnlcircle.PerformLayout()
        Me.CMSHoliday.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
End Class
