<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetUrl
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
        Me.submit = New System.Windows.Forms.Button()
        Me.TestBtn = New System.Windows.Forms.Button()
        Me.close = New System.Windows.Forms.CheckBox()
        Me.noref = New System.Windows.Forms.CheckBox()
        Me.recorde = New System.Windows.Forms.CheckBox()
        Me.cnzz_id = New 强人短网址生成器V4.InputBox()
        Me.message = New 强人短网址生成器V4.InputBox()
        Me.black_ref = New 强人短网址生成器V4.InputBox()
        Me.black_loc = New 强人短网址生成器V4.InputBox()
        Me.black_ip = New 强人短网址生成器V4.InputBox()
        Me.hours = New 强人短网址生成器V4.InputBox()
        Me.end_time = New 强人短网址生成器V4.DateBox()
        Me.start_time = New 强人短网址生成器V4.DateBox()
        Me.view_interval = New 强人短网址生成器V4.InputBox()
        Me.view_time = New 强人短网址生成器V4.InputBox()
        Me.password = New 强人短网址生成器V4.InputBox()
        Me.replace_url = New 强人短网址生成器V4.InputBox()
        Dim qrcode As System.Windows.Forms.CheckBox
        qrcode = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'qrcode
        '
        qrcode.AutoSize = True
        qrcode.Location = New System.Drawing.Point(460, 18)
        qrcode.Name = "qrcode"
        qrcode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        qrcode.Size = New System.Drawing.Size(84, 16)
        qrcode.TabIndex = 24
        qrcode.Text = "：扫码访问"
        qrcode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        qrcode.UseVisualStyleBackColor = True
        '
        'submit
        '
        Me.submit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.submit.Location = New System.Drawing.Point(469, 301)
        Me.submit.Name = "submit"
        Me.submit.Size = New System.Drawing.Size(75, 23)
        Me.submit.TabIndex = 6
        Me.submit.Text = "保存"
        Me.submit.UseVisualStyleBackColor = True
        '
        'TestBtn
        '
        Me.TestBtn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.TestBtn.Location = New System.Drawing.Point(388, 301)
        Me.TestBtn.Name = "TestBtn"
        Me.TestBtn.Size = New System.Drawing.Size(75, 23)
        Me.TestBtn.TabIndex = 7
        Me.TestBtn.Text = "测试"
        Me.TestBtn.UseVisualStyleBackColor = True
        '
        'close
        '
        Me.close.AutoSize = True
        Me.close.Location = New System.Drawing.Point(7, 18)
        Me.close.Name = "close"
        Me.close.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.close.Size = New System.Drawing.Size(84, 16)
        Me.close.TabIndex = 21
        Me.close.Text = "：关闭访问"
        Me.close.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.close.UseVisualStyleBackColor = True
        '
        'noref
        '
        Me.noref.AutoSize = True
        Me.noref.Location = New System.Drawing.Point(158, 18)
        Me.noref.Name = "noref"
        Me.noref.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.noref.Size = New System.Drawing.Size(84, 16)
        Me.noref.TabIndex = 22
        Me.noref.Text = "：匿名访问"
        Me.noref.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.noref.UseVisualStyleBackColor = True
        '
        'recorde
        '
        Me.recorde.AutoSize = True
        Me.recorde.Location = New System.Drawing.Point(309, 18)
        Me.recorde.Name = "recorde"
        Me.recorde.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.recorde.Size = New System.Drawing.Size(84, 16)
        Me.recorde.TabIndex = 23
        Me.recorde.Text = "：开启统计"
        Me.recorde.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.recorde.UseVisualStyleBackColor = True
        '
        'cnzz_id
        '
        Me.cnzz_id.Content = ""
        Me.cnzz_id.isRead = False
        Me.cnzz_id.LableName = "CNZZ-ID："
        Me.cnzz_id.Location = New System.Drawing.Point(3, 272)
        Me.cnzz_id.Name = "cnzz_id"
        Me.cnzz_id.Size = New System.Drawing.Size(544, 23)
        Me.cnzz_id.TabIndex = 20
        Me.cnzz_id.TiPsContent = "eg. 12345678"
        '
        'message
        '
        Me.message.Content = ""
        Me.message.isRead = False
        Me.message.LableName = "访客留言："
        Me.message.Location = New System.Drawing.Point(3, 243)
        Me.message.Name = "message"
        Me.message.Size = New System.Drawing.Size(544, 23)
        Me.message.TabIndex = 19
        Me.message.TiPsContent = "eg. 我爱你小芳"
        '
        'black_ref
        '
        Me.black_ref.Content = ""
        Me.black_ref.isRead = False
        Me.black_ref.LableName = "禁止来源："
        Me.black_ref.Location = New System.Drawing.Point(3, 216)
        Me.black_ref.Name = "black_ref"
        Me.black_ref.Size = New System.Drawing.Size(544, 23)
        Me.black_ref.TabIndex = 18
        Me.black_ref.TiPsContent = "eg. baidu.com,taobao.com"
        '
        'black_loc
        '
        Me.black_loc.Content = ""
        Me.black_loc.isRead = False
        Me.black_loc.LableName = "禁止地区："
        Me.black_loc.Location = New System.Drawing.Point(3, 187)
        Me.black_loc.Name = "black_loc"
        Me.black_loc.Size = New System.Drawing.Size(544, 23)
        Me.black_loc.TabIndex = 17
        Me.black_loc.TiPsContent = "eg. 北京,杭州,阿里巴巴"
        '
        'black_ip
        '
        Me.black_ip.Content = ""
        Me.black_ip.isRead = False
        Me.black_ip.LableName = "IP黑名单："
        Me.black_ip.Location = New System.Drawing.Point(3, 158)
        Me.black_ip.Name = "black_ip"
        Me.black_ip.Size = New System.Drawing.Size(544, 23)
        Me.black_ip.TabIndex = 16
        Me.black_ip.TiPsContent = "eg. 192.168.0.1,10.0.0.1"
        '
        'hours
        '
        Me.hours.Content = ""
        Me.hours.isRead = False
        Me.hours.LableName = "有效时段："
        Me.hours.Location = New System.Drawing.Point(3, 129)
        Me.hours.Name = "hours"
        Me.hours.Size = New System.Drawing.Size(544, 23)
        Me.hours.TabIndex = 15
        Me.hours.TiPsContent = "eg. 10:00-12:00,20:00-24:00"
        '
        'end_time
        '
        Me.end_time.Content = "2015-12-22"
        Me.end_time.isChecked = False
        Me.end_time.LableName = "结束时间："
        Me.end_time.Location = New System.Drawing.Point(273, 102)
        Me.end_time.Name = "end_time"
        Me.end_time.Size = New System.Drawing.Size(272, 21)
        Me.end_time.TabIndex = 14
        Me.end_time.TiPsContent = ""
        '
        'start_time
        '
        Me.start_time.Content = "2015-12-22"
        Me.start_time.isChecked = False
        Me.start_time.LableName = "开始时间："
        Me.start_time.Location = New System.Drawing.Point(3, 102)
        Me.start_time.Name = "start_time"
        Me.start_time.Size = New System.Drawing.Size(272, 21)
        Me.start_time.TabIndex = 13
        Me.start_time.TiPsContent = ""
        '
        'view_interval
        '
        Me.view_interval.Content = ""
        Me.view_interval.isRead = False
        Me.view_interval.LableName = "访问间隔："
        Me.view_interval.Location = New System.Drawing.Point(377, 73)
        Me.view_interval.Name = "view_interval"
        Me.view_interval.Size = New System.Drawing.Size(170, 23)
        Me.view_interval.TabIndex = 12
        Me.view_interval.TiPsContent = "单位秒 eg. 5"
        '
        'view_time
        '
        Me.view_time.Content = ""
        Me.view_time.isRead = False
        Me.view_time.LableName = "访问上限："
        Me.view_time.Location = New System.Drawing.Point(201, 73)
        Me.view_time.Name = "view_time"
        Me.view_time.Size = New System.Drawing.Size(170, 23)
        Me.view_time.TabIndex = 11
        Me.view_time.TiPsContent = "eg. 5"
        '
        'password
        '
        Me.password.Content = ""
        Me.password.isRead = False
        Me.password.LableName = "访问密码："
        Me.password.Location = New System.Drawing.Point(3, 73)
        Me.password.Name = "password"
        Me.password.Size = New System.Drawing.Size(192, 23)
        Me.password.TabIndex = 10
        Me.password.TiPsContent = "eg. ******"
        '
        'replace_url
        '
        Me.replace_url.Content = ""
        Me.replace_url.isRead = False
        Me.replace_url.LableName = "替换网址："
        Me.replace_url.Location = New System.Drawing.Point(3, 44)
        Me.replace_url.Name = "replace_url"
        Me.replace_url.Size = New System.Drawing.Size(544, 23)
        Me.replace_url.TabIndex = 9
        Me.replace_url.TiPsContent = "请输入替换的网址：eg. http://www.baidu.com"
        '
        'SetUrl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(qrcode)
        Me.Controls.Add(Me.recorde)
        Me.Controls.Add(Me.noref)
        Me.Controls.Add(Me.close)
        Me.Controls.Add(Me.cnzz_id)
        Me.Controls.Add(Me.message)
        Me.Controls.Add(Me.black_ref)
        Me.Controls.Add(Me.black_loc)
        Me.Controls.Add(Me.black_ip)
        Me.Controls.Add(Me.hours)
        Me.Controls.Add(Me.end_time)
        Me.Controls.Add(Me.start_time)
        Me.Controls.Add(Me.view_interval)
        Me.Controls.Add(Me.view_time)
        Me.Controls.Add(Me.password)
        Me.Controls.Add(Me.replace_url)
        Me.Controls.Add(Me.TestBtn)
        Me.Controls.Add(Me.submit)
        Me.Name = "SetUrl"
        Me.Size = New System.Drawing.Size(550, 330)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents submit As System.Windows.Forms.Button
    Friend WithEvents TestBtn As System.Windows.Forms.Button
    Friend WithEvents replace_url As InputBox
    Friend WithEvents password As InputBox
    Friend WithEvents view_time As InputBox
    Friend WithEvents view_interval As InputBox
    Friend WithEvents start_time As DateBox
    Friend WithEvents end_time As DateBox
    Friend WithEvents hours As InputBox
    Friend WithEvents black_ip As InputBox
    Friend WithEvents black_loc As InputBox
    Friend WithEvents black_ref As InputBox
    Friend WithEvents message As InputBox
    Friend WithEvents cnzz_id As InputBox
    Friend WithEvents close As System.Windows.Forms.CheckBox
    Friend WithEvents noref As System.Windows.Forms.CheckBox
    Friend WithEvents recorde As System.Windows.Forms.CheckBox
End Class
