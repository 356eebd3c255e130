<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPlan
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
        Me.tp = New System.Windows.Forms.DateTimePicker()
        Me.txt = New System.Windows.Forms.TextBox()
        Me.OK = New System.Windows.Forms.Label()
        Me.BClose = New System.Windows.Forms.Label()
        Me.check = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'tp
        '
        Me.tp.CustomFormat = "HH:mm"
        Me.tp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.tp.Location = New System.Drawing.Point(16, 45)
        Me.tp.Name = "tp"
        Me.tp.ShowUpDown = True
        Me.tp.Size = New System.Drawing.Size(80, 21)
        Me.tp.TabIndex = 0
        '
        'txt
        '
        Me.txt.Location = New System.Drawing.Point(16, 80)
        Me.txt.Multiline = True
        Me.txt.Name = "txt"
        Me.txt.Size = New System.Drawing.Size(252, 60)
        Me.txt.TabIndex = 1
        '
        'OK
        '
        Me.OK.BackColor = System.Drawing.Color.DarkGreen
        Me.OK.ForeColor = System.Drawing.SystemColors.Control
        Me.OK.Location = New System.Drawing.Point(223, 150)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(45, 24)
        Me.OK.TabIndex = 2
        Me.OK.Text = "确定"
        Me.OK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BClose
        '
        Me.BClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.BClose.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BClose.Location = New System.Drawing.Point(255, 0)
        Me.BClose.Name = "BClose"
        Me.BClose.Size = New System.Drawing.Size(30, 30)
        Me.BClose.TabIndex = 3
        Me.BClose.Text = "×"
        Me.BClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'check
        '
        Me.check.Interval = 1000
        '
        'FPlan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(285, 190)
        Me.Controls.Add(Me.BClose)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.txt)
        Me.Controls.Add(Me.tp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FPlan"
        Me.Opacity = 0.9R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tp As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt As System.Windows.Forms.TextBox
    Friend WithEvents OK As System.Windows.Forms.Label
    Friend WithEvents BClose As System.Windows.Forms.Label
    Friend WithEvents check As System.Windows.Forms.Timer
End Class
