<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DateBox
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
        Me.datepicker = New System.Windows.Forms.DateTimePicker
        Me.Label = New System.Windows.Forms.Label
        Me.tips = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'datepicker
        '
        Me.datepicker.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.datepicker.Checked = False
        Me.datepicker.CustomFormat = "yyyy-MM-dd"
        Me.datepicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datepicker.Location = New System.Drawing.Point(74, 0)
        Me.datepicker.MinDate = New Date(2015, 1, 1, 0, 0, 0, 0)
        Me.datepicker.Name = "datepicker"
        Me.datepicker.ShowCheckBox = True
        Me.datepicker.Size = New System.Drawing.Size(146, 21)
        Me.datepicker.TabIndex = 15
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.Location = New System.Drawing.Point(0, 0)
        Me.Label.MinimumSize = New System.Drawing.Size(70, 21)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(70, 21)
        Me.Label.TabIndex = 16
        Me.Label.Text = "标签名称"
        Me.Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tips
        '
        Me.tips.AutoSize = True
        Me.tips.BackColor = System.Drawing.Color.White
        Me.tips.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.tips.Location = New System.Drawing.Point(78, 4)
        Me.tips.MaximumSize = New System.Drawing.Size(0, 13)
        Me.tips.MinimumSize = New System.Drawing.Size(0, 13)
        Me.tips.Name = "tips"
        Me.tips.Size = New System.Drawing.Size(0, 13)
        Me.tips.TabIndex = 17
        Me.tips.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tips)
        Me.Controls.Add(Me.Label)
        Me.Controls.Add(Me.datepicker)
        Me.Name = "DateBox"
        Me.Size = New System.Drawing.Size(220, 21)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents datepicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents tips As System.Windows.Forms.Label

End Class
