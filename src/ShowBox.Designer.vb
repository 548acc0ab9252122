<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowBox
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.CheckBox = New System.Windows.Forms.CheckBox()
        Me.MakeShortUrl = New System.ComponentModel.BackgroundWorker()
        Me.selected = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.UrlType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Api = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.regex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShortUrl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.copyurl = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.seturl = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.openurl = New System.Windows.Forms.DataGridViewButtonColumn()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV.ColumnHeadersHeight = 18
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.selected, Me.UrlType, Me.Api, Me.regex, Me.ShortUrl, Me.copyurl, Me.seturl, Me.openurl})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle7
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.Name = "DGV"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.Height = 20
        Me.DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV.Size = New System.Drawing.Size(538, 279)
        Me.DGV.TabIndex = 3
        '
        'CheckBox
        '
        Me.CheckBox.AutoSize = True
        Me.CheckBox.Location = New System.Drawing.Point(45, 3)
        Me.CheckBox.Name = "CheckBox"
        Me.CheckBox.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox.TabIndex = 4
        Me.CheckBox.UseVisualStyleBackColor = True
        '
        'MakeShortUrl
        '
        '
        'selected
        '
        Me.selected.FillWeight = 30.0!
        Me.selected.HeaderText = "全选"
        Me.selected.Name = "selected"
        Me.selected.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.selected.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'UrlType
        '
        DataGridViewCellStyle6.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.UrlType.DefaultCellStyle = DataGridViewCellStyle6
        Me.UrlType.FillWeight = 60.0!
        Me.UrlType.HeaderText = "类型"
        Me.UrlType.Name = "UrlType"
        '
        'Api
        '
        Me.Api.HeaderText = "Api"
        Me.Api.Name = "Api"
        Me.Api.Visible = False
        '
        'regex
        '
        Me.regex.HeaderText = "regex"
        Me.regex.Name = "regex"
        Me.regex.Visible = False
        '
        'ShortUrl
        '
        Me.ShortUrl.HeaderText = "短网址"
        Me.ShortUrl.Name = "ShortUrl"
        '
        'copyurl
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.copyurl.DefaultCellStyle = DataGridViewCellStyle1
        Me.copyurl.FillWeight = 40.0!
        Me.copyurl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.copyurl.HeaderText = ""
        Me.copyurl.Name = "copyurl"
        Me.copyurl.ReadOnly = True
        Me.copyurl.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.copyurl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.copyurl.Text = "复制"
        '
        'seturl
        '
        Me.seturl.FillWeight = 50.0!
        Me.seturl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.seturl.HeaderText = ""
        Me.seturl.Name = "seturl"
        Me.seturl.ReadOnly = True
        Me.seturl.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.seturl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.seturl.Text = "高级设置"
        '
        'openurl
        '
        Me.openurl.FillWeight = 40.0!
        Me.openurl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.openurl.HeaderText = ""
        Me.openurl.Name = "openurl"
        Me.openurl.ReadOnly = True
        Me.openurl.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.openurl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.openurl.Text = "测试"
        '
        'ShowBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.Controls.Add(Me.CheckBox)
        Me.Controls.Add(Me.DGV)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "ShowBox"
        Me.Size = New System.Drawing.Size(538, 279)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MakeShortUrl As System.ComponentModel.BackgroundWorker
    Friend WithEvents selected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents UrlType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Api As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents regex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShortUrl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents copyurl As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents seturl As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents openurl As System.Windows.Forms.DataGridViewButtonColumn

End Class
