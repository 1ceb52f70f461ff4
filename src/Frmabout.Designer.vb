<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmabout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmabout))
        Me.Lblname = New System.Windows.Forms.Label
        Me.Picname = New System.Windows.Forms.PictureBox
        Me.Lblver = New System.Windows.Forms.Label
        Me.Btnupdate = New System.Windows.Forms.Button
        Me.LLblweb = New System.Windows.Forms.LinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Timerabout = New System.Windows.Forms.Timer(Me.components)
        Me.Pnlmain = New System.Windows.Forms.Panel
        Me.Txtagreemen = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.PicQun = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.Picname, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnlmain.SuspendLayout()
        CType(Me.PicQun, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lblname
        '
        Me.Lblname.AutoSize = True
        Me.Lblname.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Lblname.Location = New System.Drawing.Point(52, 21)
        Me.Lblname.Name = "Lblname"
        Me.Lblname.Size = New System.Drawing.Size(147, 12)
        Me.Lblname.TabIndex = 0
        Me.Lblname.Text = "轻松记（Easyintimer）"
        '
        'Picname
        '
        Me.Picname.Location = New System.Drawing.Point(6, 9)
        Me.Picname.Name = "Picname"
        Me.Picname.Size = New System.Drawing.Size(44, 38)
        Me.Picname.TabIndex = 1
        Me.Picname.TabStop = False
        '
        'Lblver
        '
        Me.Lblver.AutoSize = True
        Me.Lblver.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Lblver.Location = New System.Drawing.Point(52, 51)
        Me.Lblver.Name = "Lblver"
        Me.Lblver.Size = New System.Drawing.Size(71, 12)
        Me.Lblver.TabIndex = 2
        Me.Lblver.Text = "版本：1.0.7"
        '
        'Btnupdate
        '
        Me.Btnupdate.Location = New System.Drawing.Point(240, 45)
        Me.Btnupdate.Name = "Btnupdate"
        Me.Btnupdate.Size = New System.Drawing.Size(70, 21)
        Me.Btnupdate.TabIndex = 3
        Me.Btnupdate.Text = "检查更新"
        Me.Btnupdate.UseVisualStyleBackColor = True
        Me.Btnupdate.Visible = False
        '
        'LLblweb
        '
        Me.LLblweb.AutoSize = True
        Me.LLblweb.Location = New System.Drawing.Point(9, 239)
        Me.LLblweb.Name = "LLblweb"
        Me.LLblweb.Size = New System.Drawing.Size(53, 12)
        Me.LLblweb.TabIndex = 4
        Me.LLblweb.TabStop = True
        Me.LLblweb.Text = "访问官网"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(9, 259)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Email:support@product-home.example"
        '
        'Timerabout
        '
        Me.Timerabout.Interval = 150
        '
        'Pnlmain
        '
        Me.Pnlmain.BackColor = System.Drawing.SystemColors.Window
        Me.Pnlmain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnlmain.Controls.Add(Me.Txtagreemen)
        Me.Pnlmain.Location = New System.Drawing.Point(8, 69)
        Me.Pnlmain.Name = "Pnlmain"
        Me.Pnlmain.Size = New System.Drawing.Size(300, 159)
        Me.Pnlmain.TabIndex = 7
        '
        'Txtagreemen
        '
        Me.Txtagreemen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txtagreemen.Location = New System.Drawing.Point(0, 0)
        Me.Txtagreemen.Multiline = True
        Me.Txtagreemen.Name = "Txtagreemen"
        Me.Txtagreemen.Size = New System.Drawing.Size(300, 597)
        Me.Txtagreemen.TabIndex = 7
        Me.Txtagreemen.Text = resources.GetString("Txtagreemen.Text")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(9, 279)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "QQ：1000000001"
        '
        'PicQun
        '
        Me.PicQun.Image = Global.Easyintimer.My.Resources.Resources.群二维码
        Me.PicQun.Location = New System.Drawing.Point(226, 235)
        Me.PicQun.Name = "PicQun"
        Me.PicQun.Size = New System.Drawing.Size(83, 86)
        Me.PicQun.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicQun.TabIndex = 10
        Me.PicQun.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(7, 299)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 12)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "如遇问题或建议请扫码入QQ群"
        '
        'Frmabout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(318, 327)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PicQun)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Pnlmain)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LLblweb)
        Me.Controls.Add(Me.Btnupdate)
        Me.Controls.Add(Me.Lblver)
        Me.Controls.Add(Me.Picname)
        Me.Controls.Add(Me.Lblname)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frmabout"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "关于轻松记（Easyintimer）"
        Me.TopMost = True
        CType(Me.Picname, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnlmain.ResumeLayout(False)
        Me.Pnlmain.PerformLayout()
        CType(Me.PicQun, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lblname As System.Windows.Forms.Label
    Friend WithEvents Picname As System.Windows.Forms.PictureBox
    Friend WithEvents Lblver As System.Windows.Forms.Label
    Friend WithEvents Btnupdate As System.Windows.Forms.Button
    Friend WithEvents LLblweb As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timerabout As System.Windows.Forms.Timer
    Friend WithEvents Pnlmain As System.Windows.Forms.Panel
    Friend WithEvents Txtagreemen As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PicQun As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
