''' <summary>
''' Calls CheckUrl and Json_decode directly. Each kind of bad address gets a message and a good one
''' gets an empty string, and an upper-case scheme on a served host counts as already short.
''' Decoding unescapes slashes, keeps bare booleans as text and drops a bare number.
''' </summary>
Public Class FunctionsTests
    <Fact>
    Sub CheckUrlRules()
        App.Started()
        Assert.Equal("网址不能为空", CheckUrl(""))
        Assert.Equal("网址格式错误" & vbCrLf & "例如：http://www.baidu.com", CheckUrl("ftp://www.example.com"))
        Assert.Equal("网址格式错误", CheckUrl("htt"))
        Assert.Equal("已经是短网址了", CheckUrl("HTTP://tiny.example/abc"))
        Assert.Equal("", CheckUrl("http://www.example.com/page"))
    End Sub

    <Fact>
    Sub JsonDecodeReadsPairsAndBareBooleans()
        Dim Res As Collection = Json_decode("{""state"":false,""ok"":true,""url"":""http:\/\/a.example\/x"",""n"":5}")
        Assert.Equal("false", Res("state"))
        Assert.Equal("true", Res("ok"))
        Assert.Equal("http://a.example/x", Res("url"))
        Assert.Equal(3, Res.Count)
    End Sub
End Class
