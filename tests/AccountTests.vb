Partial Public Class JobTests
    Const User As String = "user@mail.example"

    <Fact>
    Sub Job03_AccountChecksRegisterAndLogIn()
        Dim Form = App.Started()
        Dim Login = Form.Login1
        ' Reset so that the check after login counts only this login's own changes.
        OffThread = 0
        ' An address without an at sign fails on Button1 and an empty password fails on Button2,
        ' each reported as message box text.
        Assert.Equal("邮箱格式不正确", Refused(Login, "user.mail.example", "secret", Login.Button1))
        Assert.Equal("密码不能为空", Refused(Login, User, "", Login.Button2))

        ' Logging this mail in through the service first stores a password for it, so Button2 with
        ' another password must be refused.
        Post("http://cuu.so?c=user&a=ajaxLogin", "&email=taken%40mail.example&password=first")
        Assert.Equal("此用户名已注册", Refused(Login, "taken@mail.example", "second", Login.Button2))
        ' Refusals leave Email empty, the login box shown and the tabs locked.
        Assert.Equal("", Email)
        Assert.True(Login.Visible)
        Assert.False(Form.TabControl1.Enabled)

        Ui(Sub()
               Login.UserBox.Text = User
               Login.PassBox.Text = "secret"
               Login.CheckBox1.Checked = True
               Login.Button1.PerformClick()
           End Sub)
        ' Polled, since the login ends after the click returns.
        WaitFor(Function() Form.Text.EndsWith("(" & User & ")"), "the user in the title")
        Assert.Equal(0, OffThread)
        Assert.True(Form.TabControl1.Enabled)
        Assert.Equal(User, Email)
        ' The stub's keys are 16 characters long.
        Assert.Equal(16, Key.Length)
        Assert.False(Login.Visible)
        Dim Config = IO.Path.Combine(Environ("Userprofile"), "appdata", "local", "strongman", "config.dat")
        Dim Saved = IO.File.ReadAllLines(Config)
        Assert.Equal(2, Saved.Length)
        Assert.Equal(User, Saved(0))
        ' The stored password is not in plain text, yet LoadConfig on a new Login restores it, as
        ' at the next start.
        Assert.DoesNotContain("secret", Saved(1))
        Dim NextStart As Login = Nothing
        Ui(Sub()
               NextStart = New Login()
               NextStart.LoadConfig()
           End Sub)
        Assert.Equal(User, NextStart.UserBox.Text)
        Assert.Equal("secret", NextStart.PassBox.Text)
        Assert.True(NextStart.CheckBox1.Checked)
    End Sub

    ''' <summary>Fills the boxes, presses the button and returns the message that answers it.</summary>
    Private Function Refused(Login As Login, Mail As String, Password As String, Pressed As Button) As String
        Ui(Sub()
               Login.UserBox.Text = Mail
               Login.PassBox.Text = Password
           End Sub)
        ' Later, not Ui, because the press opens a modal box that would hold an Invoke until it is
        ' answered.
        Later(Sub() Pressed.PerformClick())
        Return App.Answer()
    End Function

    <Fact>
    Sub Job99_ClosingLogsOut()
        Dim Form = App.Started()
        ' Named 99 so it runs last; the key is kept before closing, because afterwards the service
        ' must refuse it.
        Dim OldKey = Key
        Ui(Sub() Form.Close())
        Assert.Equal("请先登录", Post("http://shortlink.example?c=api&a=GetMyUrl", "url=http%3A%2F%2Fwww.example.com%2F&email=" & Web.HttpUtility.UrlEncode(Email) & "&key=" & OldKey))
    End Sub
End Class
