<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BatBox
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.LongUrl = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ShortUrl = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CopyUrl = New System.Windows.Forms.DataGridViewButtonColumn
        Me.OpenUrl = New System.Windows.Forms.DataGridViewButtonColumn
        Me.BatShortUrl = New System.ComponentModel.BackgroundWorker
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeight = 18
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LongUrl, Me.ShortUrl, Me.CopyUrl, Me.OpenUrl})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.Name = "DGV"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.Height = 20
        Me.DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV.Size = New System.Drawing.Size(538, 279)
        Me.DGV.TabIndex = 4
        '
        'LongUrl
        '
        Me.LongUrl.FillWeight = 200.0!
        Me.LongUrl.HeaderText = "原网址"
        Me.LongUrl.Name = "LongUrl"
        '
        'ShortUrl
        '
        Me.ShortUrl.HeaderText = "短网址"
        Me.ShortUrl.Name = "ShortUrl"
        '
        'CopyUrl
        '
        Me.CopyUrl.FillWeight = 40.0!
        Me.CopyUrl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CopyUrl.HeaderText = ""
        Me.CopyUrl.Name = "CopyUrl"
        Me.CopyUrl.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CopyUrl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'OpenUrl
        '
        Me.OpenUrl.FillWeight = 40.0!
        Me.OpenUrl.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OpenUrl.HeaderText = ""
        Me.OpenUrl.Name = "OpenUrl"
        Me.OpenUrl.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OpenUrl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'BatShortUrl
        '
        '
        'BatBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DGV)
        Me.Name = "BatBox"
        Me.Size = New System.Drawing.Size(538, 279)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BatShortUrl As System.ComponentModel.BackgroundWorker
    Friend WithEvents LongUrl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShortUrl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CopyUrl As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents OpenUrl As System.Windows.Forms.DataGridViewButtonColumn

End Class
