<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSearch))
        Me.SearchKey = New System.Windows.Forms.TextBox()
        Me.BOK = New System.Windows.Forms.PictureBox()
        Me.BlueLine = New System.Windows.Forms.PictureBox()
        CType(Me.BOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BlueLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SearchKey
        '
        Me.SearchKey.BackColor = System.Drawing.Color.Black
        Me.SearchKey.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SearchKey.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SearchKey.ForeColor = System.Drawing.Color.Silver
        Me.SearchKey.Location = New System.Drawing.Point(3, 1)
        Me.SearchKey.Multiline = True
        Me.SearchKey.Name = "SearchKey"
        Me.SearchKey.Size = New System.Drawing.Size(236, 32)
        Me.SearchKey.TabIndex = 0
        Me.SearchKey.WordWrap = False
        '
        'BOK
        '
        Me.BOK.BackColor = System.Drawing.Color.Black
        Me.BOK.Image = CType(resources.GetObject("BOK.Image"), System.Drawing.Image)
        Me.BOK.Location = New System.Drawing.Point(236, 1)
        Me.BOK.Name = "BOK"
        Me.BOK.Size = New System.Drawing.Size(32, 32)
        Me.BOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BOK.TabIndex = 3
        Me.BOK.TabStop = False
        '
        'BlueLine
        '
        Me.BlueLine.Image = CType(resources.GetObject("BlueLine.Image"), System.Drawing.Image)
        Me.BlueLine.Location = New System.Drawing.Point(-2, 37)
        Me.BlueLine.Name = "BlueLine"
        Me.BlueLine.Size = New System.Drawing.Size(350, 1)
        Me.BlueLine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BlueLine.TabIndex = 31
        Me.BlueLine.TabStop = False
        '
        'FSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(270, 35)
        Me.Controls.Add(Me.BOK)
        Me.Controls.Add(Me.BlueLine)
        Me.Controls.Add(Me.SearchKey)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FSearch"
        Me.Opacity = 0.8R
        Me.ShowInTaskbar = False
        Me.Text = "Search"
        Me.TopMost = True
        CType(Me.BOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BlueLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SearchKey As System.Windows.Forms.TextBox
    Friend WithEvents BOK As System.Windows.Forms.PictureBox
    Friend WithEvents BlueLine As System.Windows.Forms.PictureBox
End Class
