<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTipsEarly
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTipsEarly))
        Me.BtnPause = New System.Windows.Forms.Button
        Me.LblTiptime = New System.Windows.Forms.Label
        Me.Lbltip = New System.Windows.Forms.Label
        Me.Pictips = New System.Windows.Forms.PictureBox
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.LblOperationsEarly = New System.Windows.Forms.Label
        Me.BtnCancle = New System.Windows.Forms.Button
        Me.BtnOk = New System.Windows.Forms.Button
        CType(Me.Pictips, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnPause
        '
        Me.BtnPause.Location = New System.Drawing.Point(62, 112)
        Me.BtnPause.Name = "BtnPause"
        Me.BtnPause.Size = New System.Drawing.Size(60, 27)
        Me.BtnPause.TabIndex = 30
        Me.BtnPause.Text = "暂停"
        Me.BtnPause.UseVisualStyleBackColor = True
        '
        'LblTiptime
        '
        Me.LblTiptime.AutoSize = True
        Me.LblTiptime.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.LblTiptime.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblTiptime.Location = New System.Drawing.Point(128, 87)
        Me.LblTiptime.Name = "LblTiptime"
        Me.LblTiptime.Size = New System.Drawing.Size(53, 12)
        Me.LblTiptime.TabIndex = 29
        Me.LblTiptime.Tag = ""
        Me.LblTiptime.Text = "提醒时间"
        '
        'Lbltip
        '
        Me.Lbltip.AutoSize = True
        Me.Lbltip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbltip.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Lbltip.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Lbltip.Location = New System.Drawing.Point(11, 88)
        Me.Lbltip.Name = "Lbltip"
        Me.Lbltip.Size = New System.Drawing.Size(0, 12)
        Me.Lbltip.TabIndex = 26
        '
        'Pictips
        '
        Me.Pictips.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Pictips.Image = CType(resources.GetObject("Pictips.Image"), System.Drawing.Image)
        Me.Pictips.Location = New System.Drawing.Point(122, 1)
        Me.Pictips.Name = "Pictips"
        Me.Pictips.Size = New System.Drawing.Size(60, 60)
        Me.Pictips.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pictips.TabIndex = 25
        Me.Pictips.TabStop = False
        '
        'Timer
        '
        Me.Timer.Enabled = True
        Me.Timer.Interval = 1000
        '
        'LblOperationsEarly
        '
        Me.LblOperationsEarly.AutoSize = True
        Me.LblOperationsEarly.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LblOperationsEarly.ForeColor = System.Drawing.Color.Crimson
        Me.LblOperationsEarly.Location = New System.Drawing.Point(126, 64)
        Me.LblOperationsEarly.Name = "LblOperationsEarly"
        Me.LblOperationsEarly.Size = New System.Drawing.Size(57, 12)
        Me.LblOperationsEarly.TabIndex = 31
        Me.LblOperationsEarly.Tag = ""
        Me.LblOperationsEarly.Text = "提醒时间"
        '
        'BtnCancle
        '
        Me.BtnCancle.Location = New System.Drawing.Point(183, 112)
        Me.BtnCancle.Name = "BtnCancle"
        Me.BtnCancle.Size = New System.Drawing.Size(60, 27)
        Me.BtnCancle.TabIndex = 32
        Me.BtnCancle.Text = "取消"
        Me.BtnCancle.UseVisualStyleBackColor = True
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(121, 112)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(63, 27)
        Me.BtnOk.TabIndex = 33
        Me.BtnOk.Text = "立即执行"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'FrmTipsEarly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(304, 148)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnCancle)
        Me.Controls.Add(Me.LblOperationsEarly)
        Me.Controls.Add(Me.BtnPause)
        Me.Controls.Add(Me.LblTiptime)
        Me.Controls.Add(Me.Lbltip)
        Me.Controls.Add(Me.Pictips)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmTipsEarly"
        Me.ShowInTaskbar = False
        Me.Text = "FrmOperationsTipsEarly"
        Me.TopMost = True
        CType(Me.Pictips, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnPause As System.Windows.Forms.Button
    Friend WithEvents LblTiptime As System.Windows.Forms.Label
    Friend WithEvents Lbltip As System.Windows.Forms.Label
    Friend WithEvents Pictips As System.Windows.Forms.PictureBox
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents LblOperationsEarly As System.Windows.Forms.Label
    Friend WithEvents BtnCancle As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
End Class
