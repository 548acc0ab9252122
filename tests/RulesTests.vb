Partial Public Class JobTests
    <Fact>
    Sub Job07_RulesSaveLoadAndRefuse()
        Dim Form = App.Started()
        Dim Rules = Form.SetUrl1
        ' Row 1 is the link.example link from Job04; the stub finds no record under it, follows it
        ' to its target and answers with that shortlink.example record.
        Dim Link = Cell(Form.ShowBox1.DGV, 1, "ShortUrl")
        Ui(Sub() Form.TabControl1.SelectedTab = Form.TabPage1)
        ClickCell(Form.ShowBox1.DGV, 1, "seturl")
        WaitFor(Function() Rules.Res IsNot Nothing, "the loaded rules")
        Assert.StartsWith("http://shortlink.example/", Rules.Res("shortUrl"))
        Assert.Equal(Address, Rules.Res("longurl"))
        Dim Saved As Object = Nothing
        ' The rules are set on the form's thread; SetUrlSetting sends them and returns whether the
        ' service accepted them.
        Ui(Sub()
               Rules.close.Checked = True
               Rules.view_time.Content = "5"
               Rules.message.Content = "你好 world&x=1"
               Rules.replace_url.Content = "http://www.example.com/other"
               Rules.start_time.isChecked = True
               Rules.start_time.Content = "2027-01-02"
               Saved = Rules.SetUrlSetting()
           End Sub)
        Assert.True(Saved)

        ' A new SetUrl loading the same link must read back each rule, keep the message's space,
        ' ampersand and Chinese text intact, and leave untouched rules off or empty.
        Dim Fresh As SetUrl = Nothing
        Ui(Sub()
               Fresh = New SetUrl()
               Fresh.GetUrlSetting(Link)
           End Sub)
        Assert.True(Fresh.close.Checked)
        Assert.False(Fresh.noref.Checked)
        Assert.Equal("5", Fresh.view_time.Content)
        Assert.Equal("你好 world&x=1", Fresh.message.Content)
        Assert.Equal("http://www.example.com/other", Fresh.replace_url.Content)
        Assert.Equal("", Fresh.password.Content)
        Assert.True(Fresh.start_time.isChecked)
        Assert.Equal(#1/2/2027#, Fresh.start_time.datepicker.Value.Date)
        Assert.False(Fresh.end_time.isChecked)

        Saved = Nothing
        Ui(Sub() Rules.view_time.Content = "five")
        ' Later, since the refusal shows a modal box; Saved is only set once the box is answered.
        Later(Sub() Saved = Rules.SetUrlSetting())
        Assert.Equal("访问上限必须是数字", App.Answer())
        WaitFor(Function() Saved IsNot Nothing, "the refused save")
        Assert.False(Saved)
        ' The stub checks every value before it replaces the rules, so the stored limit is still
        ' 5.
        Ui(Sub() Fresh.GetUrlSetting(Link))
        Assert.Equal("5", Fresh.view_time.Content)

        ' A rule turned off elsewhere comes back as 0 or as an empty date, and its box follows.
        Post("http://shorturl.example?c=urls&a=SaveRule&email=" & Web.HttpUtility.UrlEncode(Email) & "&key=" & Key, "sign=" & Fresh.Res("sign") & "&close=0&start_time=")
        Ui(Sub() Fresh.GetUrlSetting(Link))
        Assert.False(Fresh.close.Checked)
        Assert.False(Fresh.start_time.isChecked)

        ' A load that fails keeps nothing of the link before, and then nothing is saved.
        Through("http://127.0.0.1:9", Sub()
                                          ClickCell(Form.ShowBox1.DGV, 0, "seturl")
                                          Assert.Equal("获取设置失败，请稍后再尝试", App.Answer())
                                      End Sub)
        Saved = Nothing
        ' The failed load left no link to save to, so saving is refused.
        Later(Sub() Saved = Rules.SetUrlSetting())
        Assert.Equal("设置失败", App.Answer())
        WaitFor(Function() Saved IsNot Nothing, "the refused save")
        Assert.False(Saved)
    End Sub
End Class
