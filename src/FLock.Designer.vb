<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FLock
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
        Me.KeepTop = New System.Windows.Forms.Timer(Me.components)
        Me.Help = New System.Windows.Forms.Label()
        Me.BSD = New System.Windows.Forms.Label()
        Me.pw = New System.Windows.Forms.TextBox()
        Me.Inf = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'KeepTop
        '
        Me.KeepTop.Enabled = True
        Me.KeepTop.Interval = 50
        '
        'Help
        '
        Me.Help.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Help.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Help.ForeColor = System.Drawing.Color.Silver
        Me.Help.Location = New System.Drawing.Point(152, 98)
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(164, 39)
        Me.Help.TabIndex = 5
        Me.Help.Text = "忘记密码"
        Me.Help.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BSD
        '
        Me.BSD.BackColor = System.Drawing.Color.Firebrick
        Me.BSD.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BSD.ForeColor = System.Drawing.Color.Silver
        Me.BSD.Location = New System.Drawing.Point(152, 182)
        Me.BSD.Name = "BSD"
        Me.BSD.Size = New System.Drawing.Size(164, 39)
        Me.BSD.TabIndex = 4
        Me.BSD.Text = "关机"
        Me.BSD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pw
        '
        Me.pw.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(15, Byte), Integer), CType(CType(15, Byte), Integer))
        Me.pw.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.pw.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pw.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.pw.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pw.Location = New System.Drawing.Point(152, 140)
        Me.pw.Name = "pw"
        Me.pw.Size = New System.Drawing.Size(164, 39)
        Me.pw.TabIndex = 3
        Me.pw.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.pw.UseSystemPasswordChar = True
        Me.pw.WordWrap = False
        '
        'Inf
        '
        Me.Inf.AutoSize = True
        Me.Inf.ForeColor = System.Drawing.Color.White
        Me.Inf.Location = New System.Drawing.Point(152, 285)
        Me.Inf.Name = "Inf"
        Me.Inf.Size = New System.Drawing.Size(0, 12)
        Me.Inf.TabIndex = 6
        '
        'FLock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(539, 390)
        Me.Controls.Add(Me.pw)
        Me.Controls.Add(Me.BSD)
        Me.Controls.Add(Me.Help)
        Me.Controls.Add(Me.Inf)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FLock"
        Me.Opacity = 0.9R
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KeepTop As System.Windows.Forms.Timer
    Friend WithEvents Help As System.Windows.Forms.Label
    Friend WithEvents BSD As System.Windows.Forms.Label
    Friend WithEvents pw As System.Windows.Forms.TextBox
    Friend WithEvents Inf As System.Windows.Forms.Label

End Class
