<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmtips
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmtips))
        Me.Pictips = New System.Windows.Forms.PictureBox
        Me.Lbltip = New System.Windows.Forms.Label
        Me.LblTiptime = New System.Windows.Forms.Label
        Me.BtnOk = New System.Windows.Forms.Button
        Me.TxtTiptext = New System.Windows.Forms.TextBox
        Me.TxtTip = New System.Windows.Forms.TextBox
        CType(Me.Pictips, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pictips
        '
        Me.Pictips.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Pictips.Image = CType(resources.GetObject("Pictips.Image"), System.Drawing.Image)
        Me.Pictips.Location = New System.Drawing.Point(136, 6)
        Me.Pictips.Name = "Pictips"
        Me.Pictips.Size = New System.Drawing.Size(60, 60)
        Me.Pictips.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pictips.TabIndex = 19
        Me.Pictips.TabStop = False
        '
        'Lbltip
        '
        Me.Lbltip.AutoSize = True
        Me.Lbltip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbltip.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Lbltip.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Lbltip.Location = New System.Drawing.Point(17, 73)
        Me.Lbltip.Name = "Lbltip"
        Me.Lbltip.Size = New System.Drawing.Size(65, 12)
        Me.Lbltip.TabIndex = 20
        Me.Lbltip.Text = "提醒时间："
        '
        'LblTiptime
        '
        Me.LblTiptime.AutoSize = True
        Me.LblTiptime.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.LblTiptime.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LblTiptime.Location = New System.Drawing.Point(83, 73)
        Me.LblTiptime.Name = "LblTiptime"
        Me.LblTiptime.Size = New System.Drawing.Size(53, 12)
        Me.LblTiptime.TabIndex = 23
        Me.LblTiptime.Tag = ""
        Me.LblTiptime.Text = "提醒时间"
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(136, 195)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(60, 27)
        Me.BtnOk.TabIndex = 24
        Me.BtnOk.Text = "确定"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'TxtTiptext
        '
        Me.TxtTiptext.BackColor = System.Drawing.SystemColors.Control
        Me.TxtTiptext.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTiptext.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.TxtTiptext.Location = New System.Drawing.Point(81, 115)
        Me.TxtTiptext.Multiline = True
        Me.TxtTiptext.Name = "TxtTiptext"
        Me.TxtTiptext.ReadOnly = True
        Me.TxtTiptext.Size = New System.Drawing.Size(226, 72)
        Me.TxtTiptext.TabIndex = 22
        Me.TxtTiptext.TabStop = False
        '
        'TxtTip
        '
        Me.TxtTip.BackColor = System.Drawing.SystemColors.Control
        Me.TxtTip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTip.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.TxtTip.Location = New System.Drawing.Point(81, 93)
        Me.TxtTip.Name = "TxtTip"
        Me.TxtTip.ReadOnly = True
        Me.TxtTip.Size = New System.Drawing.Size(226, 23)
        Me.TxtTip.TabIndex = 21
        Me.TxtTip.TabStop = False
        '
        'Frmtips
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(333, 229)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.LblTiptime)
        Me.Controls.Add(Me.TxtTiptext)
        Me.Controls.Add(Me.TxtTip)
        Me.Controls.Add(Me.Lbltip)
        Me.Controls.Add(Me.Pictips)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frmtips"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.White
        CType(Me.Pictips, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Pictips As System.Windows.Forms.PictureBox
    Friend WithEvents Lbltip As System.Windows.Forms.Label
    Friend WithEvents LblTiptime As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents TxtTiptext As System.Windows.Forms.TextBox
    Friend WithEvents TxtTip As System.Windows.Forms.TextBox
End Class
