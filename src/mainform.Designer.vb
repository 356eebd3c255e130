<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mainform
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mainform))
        Me.Settings = New System.Windows.Forms.PictureBox()
        Me.remind = New System.Windows.Forms.PictureBox()
        Me.note = New System.Windows.Forms.PictureBox()
        Me.lock = New System.Windows.Forms.PictureBox()
        Me.timenow = New System.Windows.Forms.Label()
        Me.TimeCheck = New System.Windows.Forms.Timer(Me.components)
        Me.datenow = New System.Windows.Forms.Label()
        Me.Logo = New System.Windows.Forms.Label()
        Me.Pull = New System.Windows.Forms.Label()
        Me.StayTime = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.remindtext = New System.Windows.Forms.Label()
        Me.tese = New System.Windows.Forms.Timer(Me.components)
        Me.LogoHide = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtView = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Settings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.remind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.note, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Settings
        '
        Me.Settings.Image = CType(resources.GetObject("Settings.Image"), System.Drawing.Image)
        Me.Settings.Location = New System.Drawing.Point(220, 119)
        Me.Settings.Name = "Settings"
        Me.Settings.Size = New System.Drawing.Size(32, 32)
        Me.Settings.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Settings.TabIndex = 0
        Me.Settings.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Settings, "点击打开设置界面")
        '
        'remind
        '
        Me.remind.Image = CType(resources.GetObject("remind.Image"), System.Drawing.Image)
        Me.remind.Location = New System.Drawing.Point(220, 81)
        Me.remind.Name = "remind"
        Me.remind.Size = New System.Drawing.Size(32, 32)
        Me.remind.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.remind.TabIndex = 1
        Me.remind.TabStop = False
        Me.ToolTip1.SetToolTip(Me.remind, "点击打开定时提醒应用")
        '
        'note
        '
        Me.note.Image = CType(resources.GetObject("note.Image"), System.Drawing.Image)
        Me.note.Location = New System.Drawing.Point(220, 43)
        Me.note.Name = "note"
        Me.note.Size = New System.Drawing.Size(32, 32)
        Me.note.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.note.TabIndex = 2
        Me.note.TabStop = False
        Me.ToolTip1.SetToolTip(Me.note, "点击打开记事本应用")
        '
        'lock
        '
        Me.lock.Image = CType(resources.GetObject("lock.Image"), System.Drawing.Image)
        Me.lock.Location = New System.Drawing.Point(220, 5)
        Me.lock.Name = "lock"
        Me.lock.Size = New System.Drawing.Size(32, 32)
        Me.lock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.lock.TabIndex = 3
        Me.lock.TabStop = False
        Me.ToolTip1.SetToolTip(Me.lock, "点击打开锁屏应用")
        '
        'timenow
        '
        Me.timenow.BackColor = System.Drawing.Color.Transparent
        Me.timenow.Font = New System.Drawing.Font("黑体", 50.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.timenow.ForeColor = System.Drawing.Color.Silver
        Me.timenow.Location = New System.Drawing.Point(12, 31)
        Me.timenow.Name = "timenow"
        Me.timenow.Size = New System.Drawing.Size(202, 69)
        Me.timenow.TabIndex = 4
        Me.timenow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TimeCheck
        '
        Me.TimeCheck.Enabled = True
        Me.TimeCheck.Interval = 1
        '
        'datenow
        '
        Me.datenow.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.datenow.Location = New System.Drawing.Point(48, 100)
        Me.datenow.Name = "datenow"
        Me.datenow.Size = New System.Drawing.Size(166, 23)
        Me.datenow.TabIndex = 5
        Me.datenow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Logo
        '
        Me.Logo.AutoSize = True
        Me.Logo.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(15, Byte), Integer), CType(CType(15, Byte), Integer))
        Me.Logo.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Logo.ForeColor = System.Drawing.Color.Gray
        Me.Logo.Location = New System.Drawing.Point(0, 0)
        Me.Logo.Name = "Logo"
        Me.Logo.Size = New System.Drawing.Size(78, 14)
        Me.Logo.TabIndex = 6
        Me.Logo.Text = "LanviTra "
        Me.Logo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pull
        '
        Me.Pull.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Pull.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Pull.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Pull.Location = New System.Drawing.Point(0, 0)
        Me.Pull.Name = "Pull"
        Me.Pull.Size = New System.Drawing.Size(15, 158)
        Me.Pull.TabIndex = 8
        Me.Pull.Text = "<"
        Me.Pull.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pull.Visible = False
        '
        'StayTime
        '
        Me.StayTime.Tag = "0"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.remindtext)
        Me.Panel1.Location = New System.Drawing.Point(24, 130)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(190, 16)
        Me.Panel1.TabIndex = 9
        '
        'remindtext
        '
        Me.remindtext.AutoSize = True
        Me.remindtext.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.remindtext.Location = New System.Drawing.Point(0, 0)
        Me.remindtext.Name = "remindtext"
        Me.remindtext.Size = New System.Drawing.Size(41, 12)
        Me.remindtext.TabIndex = 0
        Me.remindtext.Text = "Label2"
        '
        'tese
        '
        Me.tese.Enabled = True
        Me.tese.Interval = 50
        '
        'LogoHide
        '
        Me.LogoHide.Enabled = True
        Me.LogoHide.Interval = 2500
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 200
        '
        'txtView
        '
        Me.txtView.Enabled = True
        '
        'Mainform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(258, 158)
        Me.Controls.Add(Me.Logo)
        Me.Controls.Add(Me.Pull)
        Me.Controls.Add(Me.datenow)
        Me.Controls.Add(Me.timenow)
        Me.Controls.Add(Me.lock)
        Me.Controls.Add(Me.note)
        Me.Controls.Add(Me.remind)
        Me.Controls.Add(Me.Settings)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Mainform"
        Me.Opacity = 0.8R
        Me.ShowInTaskbar = False
        Me.Text = "LanviTra"
        Me.TopMost = True
        CType(Me.Settings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.remind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.note, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Settings As System.Windows.Forms.PictureBox
    Friend WithEvents remind As System.Windows.Forms.PictureBox
    Friend WithEvents note As System.Windows.Forms.PictureBox
    Friend WithEvents lock As System.Windows.Forms.PictureBox
    Friend WithEvents timenow As System.Windows.Forms.Label
    Friend WithEvents TimeCheck As System.Windows.Forms.Timer
    Friend WithEvents datenow As System.Windows.Forms.Label
    Friend WithEvents Logo As System.Windows.Forms.Label
    Friend WithEvents Pull As System.Windows.Forms.Label
    Friend WithEvents StayTime As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents remindtext As System.Windows.Forms.Label
    Friend WithEvents tese As System.Windows.Forms.Timer
    Friend WithEvents LogoHide As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtView As System.Windows.Forms.Timer

End Class
