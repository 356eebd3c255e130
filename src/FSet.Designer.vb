<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSet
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSet))
        Me.set1b = New System.Windows.Forms.TrackBar()
        Me.set1 = New System.Windows.Forms.Label()
        Me.set2 = New System.Windows.Forms.Label()
        Me.set1a = New System.Windows.Forms.Label()
        Me.set1c = New System.Windows.Forms.Label()
        Me.zjm = New System.Windows.Forms.Timer(Me.components)
        Me.about = New System.Windows.Forms.Label()
        Me.set1d = New System.Windows.Forms.Label()
        Me.set1e = New System.Windows.Forms.TextBox()
        Me.set1f = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.set2p = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.pw4 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pw3 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pw2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pw1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.aboutf = New System.Windows.Forms.Panel()
        Me.Ver = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tk = New System.Windows.Forms.CheckBox()
        Me.set1g = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BClose = New System.Windows.Forms.Label()
        Me.BlueLine = New System.Windows.Forms.PictureBox()
        Me.CTop = New System.Windows.Forms.CheckBox()
        CType(Me.set1b, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.set2p.SuspendLayout()
        Me.aboutf.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.BlueLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'set1b
        '
        Me.set1b.Location = New System.Drawing.Point(12, 100)
        Me.set1b.Maximum = 100
        Me.set1b.Minimum = 20
        Me.set1b.Name = "set1b"
        Me.set1b.Size = New System.Drawing.Size(260, 45)
        Me.set1b.TabIndex = 2
        Me.set1b.Value = 80
        '
        'set1
        '
        Me.set1.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.set1.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.set1.Location = New System.Drawing.Point(0, 41)
        Me.set1.Name = "set1"
        Me.set1.Size = New System.Drawing.Size(285, 23)
        Me.set1.TabIndex = 3
        Me.set1.Text = "〉基础设置"
        Me.set1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'set2
        '
        Me.set2.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.set2.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.set2.Location = New System.Drawing.Point(0, 74)
        Me.set2.Name = "set2"
        Me.set2.Size = New System.Drawing.Size(285, 23)
        Me.set2.TabIndex = 4
        Me.set2.Text = "〉功能设置"
        Me.set2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'set1a
        '
        Me.set1a.AutoSize = True
        Me.set1a.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.set1a.Location = New System.Drawing.Point(14, 75)
        Me.set1a.Name = "set1a"
        Me.set1a.Size = New System.Drawing.Size(215, 12)
        Me.set1a.TabIndex = 8
        Me.set1a.Text = "主界面透明度(数字越低透明度越高)： "
        '
        'set1c
        '
        Me.set1c.AutoSize = True
        Me.set1c.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.set1c.Location = New System.Drawing.Point(223, 75)
        Me.set1c.Name = "set1c"
        Me.set1c.Size = New System.Drawing.Size(17, 12)
        Me.set1c.TabIndex = 9
        Me.set1c.Text = "80"
        '
        'zjm
        '
        Me.zjm.Enabled = True
        '
        'about
        '
        Me.about.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.about.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.about.Location = New System.Drawing.Point(0, 355)
        Me.about.Name = "about"
        Me.about.Size = New System.Drawing.Size(285, 23)
        Me.about.TabIndex = 10
        Me.about.Text = "〉关于本软件"
        Me.about.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'set1d
        '
        Me.set1d.AutoSize = True
        Me.set1d.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.set1d.Location = New System.Drawing.Point(14, 148)
        Me.set1d.Name = "set1d"
        Me.set1d.Size = New System.Drawing.Size(209, 12)
        Me.set1d.TabIndex = 11
        Me.set1d.Text = "没有提醒时主界面显示的个性定制内容"
        '
        'set1e
        '
        Me.set1e.Location = New System.Drawing.Point(16, 174)
        Me.set1e.Multiline = True
        Me.set1e.Name = "set1e"
        Me.set1e.Size = New System.Drawing.Size(244, 21)
        Me.set1e.TabIndex = 12
        '
        'set1f
        '
        Me.set1f.AutoSize = True
        Me.set1f.Checked = True
        Me.set1f.CheckState = System.Windows.Forms.CheckState.Checked
        Me.set1f.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.set1f.Location = New System.Drawing.Point(16, 210)
        Me.set1f.Name = "set1f"
        Me.set1f.Size = New System.Drawing.Size(168, 16)
        Me.set1f.TabIndex = 13
        Me.set1f.Text = "显示主界面的个性定制内容"
        Me.set1f.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipTitle = "提醒"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.DarkRed
        Me.Label4.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label4.Location = New System.Drawing.Point(15, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 24)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "重置密码"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label4, "您的设置将不会被保存")
        '
        'ToolTip2
        '
        Me.ToolTip2.AutomaticDelay = 100
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.GrayText
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label1.Location = New System.Drawing.Point(279, 387)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 10)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "〉基础设置"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Visible = False
        '
        'set2p
        '
        Me.set2p.Controls.Add(Me.Label14)
        Me.set2p.Controls.Add(Me.pw4)
        Me.set2p.Controls.Add(Me.Label4)
        Me.set2p.Controls.Add(Me.Label3)
        Me.set2p.Controls.Add(Me.Label9)
        Me.set2p.Controls.Add(Me.pw3)
        Me.set2p.Controls.Add(Me.Label8)
        Me.set2p.Controls.Add(Me.pw2)
        Me.set2p.Controls.Add(Me.Label7)
        Me.set2p.Controls.Add(Me.pw1)
        Me.set2p.Controls.Add(Me.Label2)
        Me.set2p.Location = New System.Drawing.Point(199, 381)
        Me.set2p.Name = "set2p"
        Me.set2p.Size = New System.Drawing.Size(270, 248)
        Me.set2p.TabIndex = 18
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label14.Location = New System.Drawing.Point(15, 98)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 12)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "忘记密码提示"
        '
        'pw4
        '
        Me.pw4.Location = New System.Drawing.Point(97, 95)
        Me.pw4.Multiline = True
        Me.pw4.Name = "pw4"
        Me.pw4.Size = New System.Drawing.Size(164, 17)
        Me.pw4.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkGreen
        Me.Label3.ForeColor = System.Drawing.SystemColors.Control
        Me.Label3.Location = New System.Drawing.Point(216, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 24)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "修改"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label9.Location = New System.Drawing.Point(15, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 12)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "确认新密码"
        '
        'pw3
        '
        Me.pw3.Location = New System.Drawing.Point(97, 72)
        Me.pw3.Multiline = False
        Me.pw3.Name = "pw3"
        Me.pw3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pw3.Size = New System.Drawing.Size(164, 17)
        Me.pw3.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label8.Location = New System.Drawing.Point(15, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "新密码"
        '
        'pw2
        '
        Me.pw2.Location = New System.Drawing.Point(97, 49)
        Me.pw2.Multiline = False
        Me.pw2.Name = "pw2"
        Me.pw2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pw2.Size = New System.Drawing.Size(164, 17)
        Me.pw2.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label7.Location = New System.Drawing.Point(15, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 12)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "原密码"
        '
        'pw1
        '
        Me.pw1.Location = New System.Drawing.Point(97, 26)
        Me.pw1.Multiline = False
        Me.pw1.Name = "pw1"
        Me.pw1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pw1.Size = New System.Drawing.Size(164, 17)
        Me.pw1.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label2.Location = New System.Drawing.Point(15, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(227, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "密码修改[记事本+锁屏]（初始密码1234）"
        '
        'aboutf
        '
        Me.aboutf.Controls.Add(Me.Ver)
        Me.aboutf.Controls.Add(Me.Label13)
        Me.aboutf.Location = New System.Drawing.Point(268, 387)
        Me.aboutf.Name = "aboutf"
        Me.aboutf.Size = New System.Drawing.Size(270, 219)
        Me.aboutf.TabIndex = 21
        '
        'Ver
        '
        Me.Ver.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Ver.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Ver.Location = New System.Drawing.Point(149, 197)
        Me.Ver.Name = "Ver"
        Me.Ver.Size = New System.Drawing.Size(118, 12)
        Me.Ver.TabIndex = 21
        Me.Ver.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.Label13.Location = New System.Drawing.Point(3, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(267, 185)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = vbCrLf & vbCrLf & "本软件由 Kite & Reed 共同开发，所有人未经许" & vbCrLf & vbCrLf & _
            "可不得对本软件进行任何的反编译或任何修改，" & vbCrLf & vbCrLf & _
            "我们保留一切正当权利。" & vbCrLf & vbCrLf & _
            "当您在使用本软件遇到问题时，或者有好的想法" & vbCrLf & vbCrLf & _
            "创意愿意与我们分享，欢迎您联系我们。" & vbCrLf & vbCrLf & _
            "Kite 100000001 Reed 100000002" & vbCrLf & vbCrLf & _
            "                                 2013.8.25"
        '
        'tk
        '
        Me.tk.AutoSize = True
        Me.tk.BackColor = System.Drawing.Color.Transparent
        Me.tk.Checked = True
        Me.tk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tk.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.tk.Location = New System.Drawing.Point(16, 232)
        Me.tk.Name = "tk"
        Me.tk.Size = New System.Drawing.Size(168, 16)
        Me.tk.TabIndex = 26
        Me.tk.Text = "停靠在桌面边缘时自动隐藏"
        Me.tk.UseVisualStyleBackColor = False
        '
        'set1g
        '
        Me.set1g.AutoSize = True
        Me.set1g.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.set1g.Location = New System.Drawing.Point(16, 275)
        Me.set1g.Name = "set1g"
        Me.set1g.Size = New System.Drawing.Size(168, 16)
        Me.set1g.TabIndex = 27
        Me.set1g.Text = "开机时自动启动 LanviTra"
        Me.set1g.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel1.Controls.Add(Me.BClose)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(289, 30)
        Me.Panel1.TabIndex = 28
        '
        'BClose
        '
        Me.BClose.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BClose.Location = New System.Drawing.Point(256, 0)
        Me.BClose.Name = "BClose"
        Me.BClose.Size = New System.Drawing.Size(30, 30)
        Me.BClose.TabIndex = 0
        Me.BClose.Text = "×"
        Me.BClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BlueLine
        '
        Me.BlueLine.Image = CType(resources.GetObject("BlueLine.Image"), System.Drawing.Image)
        Me.BlueLine.Location = New System.Drawing.Point(0, 30)
        Me.BlueLine.Name = "BlueLine"
        Me.BlueLine.Size = New System.Drawing.Size(300, 1)
        Me.BlueLine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BlueLine.TabIndex = 29
        Me.BlueLine.TabStop = False
        '
        'CTop
        '
        Me.CTop.AutoSize = True
        Me.CTop.Checked = True
        Me.CTop.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CTop.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.CTop.Location = New System.Drawing.Point(16, 253)
        Me.CTop.Name = "CTop"
        Me.CTop.Size = New System.Drawing.Size(156, 16)
        Me.CTop.TabIndex = 30
        Me.CTop.Text = "始终保持在其他窗口前端"
        Me.CTop.UseVisualStyleBackColor = True
        '
        'FSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(285, 395)
        Me.Controls.Add(Me.CTop)
        Me.Controls.Add(Me.BlueLine)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.set1g)
        Me.Controls.Add(Me.tk)
        Me.Controls.Add(Me.aboutf)
        Me.Controls.Add(Me.set2p)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.set1f)
        Me.Controls.Add(Me.set1e)
        Me.Controls.Add(Me.set1d)
        Me.Controls.Add(Me.about)
        Me.Controls.Add(Me.set1c)
        Me.Controls.Add(Me.set1a)
        Me.Controls.Add(Me.set2)
        Me.Controls.Add(Me.set1)
        Me.Controls.Add(Me.set1b)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FSet"
        Me.Opacity = 0.9R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.set1b, System.ComponentModel.ISupportInitialize).EndInit()
        Me.set2p.ResumeLayout(False)
        Me.set2p.PerformLayout()
        Me.aboutf.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.BlueLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents set1b As System.Windows.Forms.TrackBar
    Friend WithEvents set1 As System.Windows.Forms.Label
    Friend WithEvents set2 As System.Windows.Forms.Label
    Friend WithEvents set1a As System.Windows.Forms.Label
    Friend WithEvents set1c As System.Windows.Forms.Label
    Friend WithEvents zjm As System.Windows.Forms.Timer
    Friend WithEvents about As System.Windows.Forms.Label
    Friend WithEvents set1d As System.Windows.Forms.Label
    Friend WithEvents set1e As System.Windows.Forms.TextBox
    Friend WithEvents set1f As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents set2p As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pw3 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents pw2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pw1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents aboutf As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tk As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents pw4 As System.Windows.Forms.TextBox
    Friend WithEvents set1g As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BClose As System.Windows.Forms.Label
    Friend WithEvents BlueLine As System.Windows.Forms.PictureBox
    Friend WithEvents CTop As System.Windows.Forms.CheckBox
    Friend WithEvents Ver As System.Windows.Forms.Label
End Class
