<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputBox
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Me.Lable = New System.Windows.Forms.Label
        Me.TextBox = New System.Windows.Forms.TextBox
        Me.tips = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Lable
        '
        Me.Lable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lable.AutoSize = True
        Me.Lable.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lable.Location = New System.Drawing.Point(0, 0)
        Me.Lable.MinimumSize = New System.Drawing.Size(70, 21)
        Me.Lable.Name = "Lable"
        Me.Lable.Size = New System.Drawing.Size(70, 21)
        Me.Lable.TabIndex = 0
        Me.Lable.Text = "标签名称"
        Me.Lable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox
        '
        Me.TextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox.Location = New System.Drawing.Point(74, 0)
        Me.TextBox.MinimumSize = New System.Drawing.Size(2, 21)
        Me.TextBox.Name = "TextBox"
        Me.TextBox.Size = New System.Drawing.Size(130, 21)
        Me.TextBox.TabIndex = 1
        '
        'tips
        '
        Me.tips.AutoSize = True
        Me.tips.BackColor = System.Drawing.Color.White
        Me.tips.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.tips.Location = New System.Drawing.Point(79, 4)
        Me.tips.MaximumSize = New System.Drawing.Size(0, 13)
        Me.tips.MinimumSize = New System.Drawing.Size(0, 13)
        Me.tips.Name = "tips"
        Me.tips.Size = New System.Drawing.Size(0, 13)
        Me.tips.TabIndex = 2
        Me.tips.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InputBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tips)
        Me.Controls.Add(Me.TextBox)
        Me.Controls.Add(Me.Lable)
        Me.Name = "InputBox"
        Me.Size = New System.Drawing.Size(207, 21)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lable As System.Windows.Forms.Label
    Friend WithEvents TextBox As System.Windows.Forms.TextBox
    Friend WithEvents tips As System.Windows.Forms.Label

End Class
