Partial Public Class JobTests
    Const User As String = "user@mail.example"

    <Fact>
    Sub Job03_AccountChecksRegisterAndLogIn()
        Dim Form = App.Started()
        Dim Login = Form.Login1
        Ui(Sub()
               Login.UserBox.Text = "user.mail.example"
               Login.PassBox.Text = "secret"
           End Sub)
        Later(Sub() Login.Button1.PerformClick())
        Assert.Equal("邮箱格式不正确", App.Answer())
        Ui(Sub()
               Login.UserBox.Text = User
               Login.PassBox.Text = ""
           End Sub)
        Later(Sub() Login.Button2.PerformClick())
        Assert.Equal("密码不能为空", App.Answer())

        Post("http://cuu.so?c=user&a=ajaxLogin", "&email=taken%40mail.example&password=first")
        Ui(Sub()
               Login.UserBox.Text = "taken@mail.example"
               Login.PassBox.Text = "second"
           End Sub)
        Later(Sub() Login.Button2.PerformClick())
        Assert.Equal("此用户名已注册", App.Answer())
        Assert.Equal("", Email)
        Assert.True(Login.Visible)
        Assert.False(Form.TabControl1.Enabled)

        Ui(Sub()
               Login.UserBox.Text = User
               Login.PassBox.Text = "secret"
               Login.CheckBox1.Checked = True
               Login.Button1.PerformClick()
           End Sub)
        WaitFor(Function() Form.TabControl1.Enabled, "the tabs to be enabled")
        Assert.Equal(User, Email)
        Assert.Equal(16, Key.Length)
        Assert.False(Login.Visible)
        Assert.EndsWith("(" & User & ")", Form.Text)
        Dim Config = IO.Path.Combine(Environ("Userprofile"), "appdata", "local", "strongman", "config.dat")
        Assert.Equal({User, "secret"}, IO.File.ReadAllLines(Config))
        Dim NextStart As Login = Nothing
        Ui(Sub()
               NextStart = New Login()
               NextStart.LoadConfig()
           End Sub)
        Assert.Equal(User, NextStart.UserBox.Text)
        Assert.Equal("secret", NextStart.PassBox.Text)
        Assert.True(NextStart.CheckBox1.Checked)
    End Sub

    <Fact>
    Sub Job99_ClosingLogsOut()
        Dim Form = App.Started()
        Dim OldKey = Key
        Ui(Sub() Form.Close())
        Assert.Equal("请先登录", Post("http://shortlink.example?c=api&a=GetMyUrl", "url=http%3A%2F%2Fwww.example.com%2F&email=" & Web.HttpUtility.UrlEncode(Email) & "&key=" & OldKey))
    End Sub
End Class
