<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FNote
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
        Me.pw = New System.Windows.Forms.TextBox()
        Me.txt = New System.Windows.Forms.TextBox()
        Me.BClose = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'pw
        '
        Me.pw.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(15, Byte), Integer), CType(CType(15, Byte), Integer))
        Me.pw.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.pw.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.pw.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pw.Location = New System.Drawing.Point(68, 120)
        Me.pw.Name = "pw"
        Me.pw.Size = New System.Drawing.Size(164, 26)
        Me.pw.TabIndex = 0
        Me.pw.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.pw.UseSystemPasswordChar = True
        '
        'txt
        '
        Me.txt.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(15, Byte), Integer), CType(CType(15, Byte), Integer))
        Me.txt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt.ForeColor = System.Drawing.Color.Silver
        Me.txt.Location = New System.Drawing.Point(10, 40)
        Me.txt.Multiline = True
        Me.txt.Name = "txt"
        Me.txt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt.Size = New System.Drawing.Size(280, 210)
        Me.txt.TabIndex = 1
        Me.txt.Visible = False
        '
        'BClose
        '
        Me.BClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.BClose.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BClose.Location = New System.Drawing.Point(270, 0)
        Me.BClose.Name = "BClose"
        Me.BClose.Size = New System.Drawing.Size(30, 30)
        Me.BClose.TabIndex = 2
        Me.BClose.Text = "×"
        Me.BClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(300, 260)
        Me.Controls.Add(Me.BClose)
        Me.Controls.Add(Me.txt)
        Me.Controls.Add(Me.pw)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FNote"
        Me.Opacity = 0.9R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pw As System.Windows.Forms.TextBox
    Friend WithEvents txt As System.Windows.Forms.TextBox
    Friend WithEvents BClose As System.Windows.Forms.Label
End Class
