' Stand-in for the short-link web service (shorturl.example, shortlink.example, cuu.so) and for
' the short-link services that it lists (tiny.example, link.example, mini.example), which can't
' be had here. The client reaches it through http_proxy=http://127.0.0.1:PORT, so no address in
' src/ changes. All data lives in memory while it runs.
' Usage: mono StubServer.exe PORT VERSION RELEASE_EXE
Imports System.Net
Imports System.Text
Imports System.Web

''' <summary>
''' Serves each request from one HttpListener loop, replying 500 with the message on any exception,
''' and dispatches by Host header and path while holding the lock on Links. Path "/" on the three
''' home hosts goes to Service, which acts on the query's "a"; "/api" and "/create" mint a
''' six-character code on the requesting host; other stored host-and-path pairs redirect. Calls must
''' follow an order: ajaxLogin stores the password on first use and returns a key, GetMyUrl needs
''' that key with the body's email, and ajaxGetUrlSetting and SaveRule take the owner's email and
''' key from the query string.
''' </summary>
Module StubServer
    Class Record
        Public Email, Sign, LongUrl, ShortUrl As String
        Public Rules As New Dictionary(Of String, String)
    End Class

    ' UrlType (the host of its short links), Api, Regex: GET with a JSON reply, or POST with an HTML reply.
    ReadOnly Services As String() = {
        "tiny.example{split}http://tiny.example/api?url={url}{split}""url"":""(.*?)""",
        "link.example{split}http://link.example/create{post}longurl={url}{/post}{split}value=""(.*?)""",
        "mini.example{split}http://mini.example/api?url={url}{split}""url"":""(.*?)"""}
    Const HomeHost As String = "shortlink.example"
    ReadOnly NumberRules As New Dictionary(Of String, String) From {
        {"view_time", "访问上限"}, {"view_interval", "访问间隔"}, {"cnzz_id", "CNZZ-ID"}}

    Dim Version, ReleaseExe As String
    ReadOnly Passwords As New Dictionary(Of String, String)
    ReadOnly Keys As New Dictionary(Of String, String)
    ' "host/code" to target, for the services' links and the users' own links alike.
    ReadOnly Links As New Dictionary(Of String, String)
    ReadOnly Records As New Dictionary(Of String, Record)
    ReadOnly Rnd As New Random()

    Sub Main(args As String())
        Version = args(1)
        ReleaseExe = args(2)
        Dim Listener As New HttpListener()
        Listener.Prefixes.Add("http://*:" & args(0) & "/")
        Listener.Start()
        Console.WriteLine("stub server on port " & args(0))
        Do
            Dim Ctx = Listener.GetContext()
            Try
                Handle(Ctx)
            Catch ex As Exception
                Answer(Ctx, 500, ex.Message)
            End Try
        Loop
    End Sub

    Sub Handle(Ctx As HttpListenerContext)
        Dim Host = Ctx.Request.UserHostName.Split(":"c)(0).ToLower()
        Dim Path = Ctx.Request.Url.AbsolutePath
        Dim Query = Ctx.Request.QueryString
        Dim Body As New Specialized.NameValueCollection
        If Ctx.Request.HasEntityBody Then
            Using Reader As New IO.StreamReader(Ctx.Request.InputStream, Encoding.UTF8)
                Body = HttpUtility.ParseQueryString(Reader.ReadToEnd(), Encoding.UTF8)
            End Using
        End If
        SyncLock Links
            If Path = "/" AndAlso {"shorturl.example", HomeHost, "cuu.so"}.Contains(Host) Then
                Service(Ctx, Query, Body)
            ElseIf Path = "/api" OrElse Path = "/create" Then
                Dim Target = If(Path = "/api", Query("url"), Body("longurl"))
                Dim Link = NewLink(Host, Target)
                Answer(Ctx, 200, If(Path = "/api", "{" & Pair("url", Link) & "}", "<input value=""" & HttpUtility.HtmlEncode(Link) & """>"))
            ElseIf Path = "/V4.exe" Then
                Dim Bytes = IO.File.ReadAllBytes(ReleaseExe)
                Ctx.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
                Ctx.Response.Close()
            ElseIf Links.ContainsKey(Host & Path) Then
                Ctx.Response.Redirect(Links(Host & Path))
                Answer(Ctx, 302, "")
            Else
                Answer(Ctx, 404, "not found")
            End If
        End SyncLock
    End Sub

    Sub Service(Ctx As HttpListenerContext, Query As Specialized.NameValueCollection, Body As Specialized.NameValueCollection)
        Select Case Query("a")
            Case "GetUrlType"
                Answer(Ctx, 200, String.Join(vbLf, Services) & vbLf)
            Case "GetVer"
                Dim Hash = String.Concat(Global.System.Security.Cryptography.MD5.Create().ComputeHash(IO.File.ReadAllBytes(ReleaseExe)).Select(Function(b) b.ToString("X2")))
                Answer(Ctx, 200, Version & vbLf & "http://shorturl.example/V4.exe" & vbLf & Hash)
            Case "about"
                Answer(Ctx, 200, "<html><body><h3>短网址生成器</h3><p>版本 " & Version & "</p></body></html>")
            Case "ajaxLogin"
                Dim Email = Body("email"), Password = Body("password")
                If Passwords.ContainsKey(Email) AndAlso Passwords(Email) <> Password Then
                    Answer(Ctx, 200, "密码错误")
                    Return
                End If
                Passwords(Email) = Password
                Dim Key = NewCode(16)
                Keys(Key) = Email
                Answer(Ctx, 200, Key)
            Case "ajaxLogout"
                Keys.Remove(If(Query("key"), ""))
                Answer(Ctx, 200, "ok")
            Case "GetMyUrl"
                If Not KeyOf(Body("email"), Body("key")) Then
                    Answer(Ctx, 200, "请先登录")
                    Return
                End If
                Dim Rec As New Record With {.Email = Body("email"), .Sign = NewCode(32), .LongUrl = Body("url")}
                Rec.ShortUrl = NewLink(HomeHost, Rec.LongUrl)
                Records(Rec.ShortUrl) = Rec
                Answer(Ctx, 200, Rec.ShortUrl)
            Case "ajaxGetUrlSetting"
                Dim Link = Body("surl")
                If Link IsNot Nothing AndAlso Not Records.ContainsKey(Link) Then Link = Target(Link)
                Dim Rec = If(Link IsNot Nothing AndAlso Records.ContainsKey(Link), Records(Link), Nothing)
                If Not Owns(Rec, Query) Then
                    Answer(Ctx, 200, Refusal("没有找到这个短网址"))
                    Return
                End If
                Dim Pairs As New List(Of String) From {Pair("sign", Rec.Sign), Pair("longurl", Rec.LongUrl), Pair("shortUrl", Rec.ShortUrl)}
                Pairs.AddRange(Rec.Rules.Select(Function(r) Pair(r.Key, HttpUtility.UrlEncode(r.Value))))
                Answer(Ctx, 200, "{" & String.Join(",", Pairs) & "}")
            Case "SaveRule"
                Dim Rec = Records.Values.FirstOrDefault(Function(r) r.Sign = Body("sign"))
                If Not Owns(Rec, Query) Then
                    Answer(Ctx, 200, Refusal("没有权限修改这个短网址"))
                    Return
                End If
                Dim Rules As New Dictionary(Of String, String)
                For Each Name As String In Body.AllKeys.Where(Function(k) k <> "" AndAlso k <> "email" AndAlso k <> "sign" AndAlso k <> "url")
                    Dim Value = Body(Name)
                    If NumberRules.ContainsKey(Name) AndAlso Not Value.All(AddressOf Char.IsDigit) Then
                        Answer(Ctx, 200, Refusal(NumberRules(Name) & "必须是数字"))
                        Return
                    End If
                    If Name = "replace_url" AndAlso Not (Value.StartsWith("http://") OrElse Value.StartsWith("https://")) Then
                        Answer(Ctx, 200, Refusal("替换网址必须以http://开头"))
                        Return
                    End If
                    Rules(Name) = Value
                Next
                Rec.Rules = Rules
                Answer(Ctx, 200, "{""state"":true}")
            Case Else
                Answer(Ctx, 404, "unknown action")
        End Select
    End Sub

    Function KeyOf(Email As String, Key As String) As Boolean
        Return Key IsNot Nothing AndAlso Keys.ContainsKey(Key) AndAlso Keys(Key) = Email
    End Function

    ' The record is there and belongs to the e-mail and key that the request names.
    Function Owns(Rec As Record, Query As Specialized.NameValueCollection) As Boolean
        Return Rec IsNot Nothing AndAlso Rec.Email = Query("email") AndAlso KeyOf(Query("email"), Query("key"))
    End Function

    Function Refusal(Msg As String) As String
        Return "{""state"":false," & Pair("msg", Msg) & "}"
    End Function

    ' The address that a link of this stub leads to, or Nothing.
    Function Target(Link As String) As String
        Dim U As Uri = Nothing
        If Not Uri.TryCreate(Link, UriKind.Absolute, U) OrElse Not Links.ContainsKey(U.Host & U.AbsolutePath) Then Return Nothing
        Return Links(U.Host & U.AbsolutePath)
    End Function

    Function NewLink(Host As String, Target As String) As String
        Dim Code As String
        Do
            Code = "/" & NewCode(6)
        Loop While Links.ContainsKey(Host & Code)
        Links(Host & Code) = Target
        Return "http://" & Host & Code
    End Function

    Function NewCode(Length As Integer) As String
        Const Chars = "abcdefghijkmnopqrstuvwxyzABCDEFGHJKLMNPQRSTUVWXYZ23456789"
        Return New String(Enumerable.Range(0, Length).Select(Function(i) Chars(Rnd.Next(Chars.Length))).ToArray())
    End Function

    Function Pair(Name As String, Value As String) As String
        Return """" & Name & """:""" & Value.Replace("\", "\\").Replace("/", "\/").Replace("""", "\u0022") & """"
    End Function

    Sub Answer(Ctx As HttpListenerContext, Status As Integer, Text As String)
        Dim Bytes = Encoding.UTF8.GetBytes(Text)
        Ctx.Response.StatusCode = Status
        Ctx.Response.ContentType = If(Text.StartsWith("<"), "text/html; charset=utf-8", "text/plain; charset=utf-8")
        Ctx.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
        Ctx.Response.Close()
    End Sub
End Module
