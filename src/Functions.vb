' Shared state and helpers for a short-link client. The module fields hold the known short-link
' types and the account email and key, which the request functions read. CheckUrl rejects empty,
' non-http or already-short input using UrlTypes. GetShortUrl fills a per-type API template, sends
' it through WebModule.WebReq and extracts the link with that type's regex. GetMyUrl posts to a
' fixed endpoint with the credentials. The two decoders turn text replies into a name-keyed
' Collection, and FileMD5 hashes a file as hex.
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

Module Functions
    
    Public UrlTypes As New ArrayList
    Public Uid As String = 0
    Public Email As String = ""
    Public Key As String = ""
    Public Ver As String
    
    ''' <summary>
    ''' 获取我的短网址
    ''' </summary>
    Public Function GetMyUrl(ByVal sUrl As ShortUrl) As String
        Dim WebReqInfo As New WebModule.WebReqInfo
        WebReqInfo.Url = "http://shortlink.example?c=api&a=GetMyUrl"
        WebReqInfo.PostData = "url=" + System.Web.HttpUtility.UrlEncode(sUrl.Url) + "&email=" + System.Web.HttpUtility.UrlEncode(Email) + "&key=" + Key
        Try
            WebReqInfo = WebModule.WebReq(WebReqInfo)
        Catch ex As Exception
            MsgBox("网络状态异常，请稍后再尝试")
            ' Returning the integer 0 yields the string "0", so callers must test for "0", not an
            ' empty string.
            Return 0
        End Try

        If WebReqInfo.Content.Contains("http://") = False Then
            MsgBox(WebReqInfo.Content)
            Return 0
        End If
        Return WebReqInfo.Content
    End Function
    ''' <summary>
    ''' Parses "{line}"-separated records of "key{split}value": "a{split}1{line}b{split}2" yields
    ''' a→"1" and b→"2". A repeated key makes Collection.Add throw, and a record without "{split}"
    ''' throws on v(1).
    ''' </summary>
    Public Function JsonDecode(ByVal json As String)
        Dim Response As New Collection
        Dim j() As String
        j = Split(json, "{line}")
        For Each r As String In j
            If r = "" Then
                Continue For
            End If
            Dim v() As String = Split(r, "{split}")
            Response.Add(Regex.Unescape(v(1)), v(0))
        Next
        Return Response
    End Function
    Public Function Json_decode(ByVal Json As String)
        Dim Response As New Collection

        ' Bare booleans are quoted so the string-pair regex below captures them, so {"ok":true}
        ' gives ok→"true". Numbers and nested values are never captured.
        Json = Json.Replace(""":false", """:""false""").Replace(""":true", """:""true""")
        Dim Matchs As MatchCollection = System.Text.RegularExpressions.Regex.Matches(Json, """(.*?)"":""(.*?)""")

        For Each Match As Match In Matchs
            Response.Add(System.Text.RegularExpressions.Regex.Unescape(Match.Groups.Item(2).Value), Match.Groups.Item(1).Value)
        Next
        Return Response
    End Function
    Public Function GetShortUrl(ByVal Ut As UrlTypeStructure) As String
        Dim ApiMatch, Match As Match
        Dim WebReqInfo As New WebModule.WebReqInfo
        '取api里面的post数据
        ApiMatch = Regex.Match(Ut.Api, "(.*?)\{post\}(.*?)\{\/post\}", RegexOptions.Compiled)
        Try
            WebReqInfo.Url = ApiMatch.Groups.Item(1).Value
            WebReqInfo.PostData = ApiMatch.Groups.Item(2).Value
        Catch ex As Exception
            WebReqInfo.Url = Ut.Api
        End Try
        If WebReqInfo.Url = "" Then
            WebReqInfo.Url = Ut.Api
        End If
        WebReqInfo.Url = Replace(WebReqInfo.Url, "{url}", System.Web.HttpUtility.UrlEncode(Ut.Url))
        WebReqInfo.PostData = Replace(WebReqInfo.PostData, "{url}", System.Web.HttpUtility.UrlEncode(Ut.Url))
        Try
            WebReqInfo = WebModule.WebReq(WebReqInfo)
        Catch ex As Exception
           
        End Try
      
        WebReqInfo.Content = System.Web.HttpUtility.HtmlDecode(WebReqInfo.Content)
        ' A Regex value of "a" makes this write the decoded reply to log.txt and open it before
        ' matching.
        If Ut.Regex = "a" Then
            IO.File.WriteAllText("log.txt", WebReqInfo.Content)
            System.Diagnostics.Process.Start("log.txt")
        End If
        Try
            Match = Regex.Match(WebReqInfo.Content, Ut.Regex, RegexOptions.IgnoreCase)
        Catch ex As Exception
            Return "短网址生成错误"
        End Try
      
        Try
            Dim Res As String = Match.Groups.Item(1).Value.Replace("\", "")
            If Res = "" Then
                Return "短网址生成错误"
            Else
                Return Res
            End If
          
        Catch ex As Exception
           
            Return "短网址生成错误"
        End Try

    End Function

    ''' <summary>
    ''' 检查网址
    ''' </summary>
    ''' <param name="Url">网址</param>
    Public Function CheckUrl(ByVal Url As String) As String
        Try
            If Url = "" Then
                Return "网址不能为空"
            End If
            ' Input shorter than four characters makes Substring throw, which the Catch turns into
            ' the format-error message.
            If Url.ToLower.Substring(0, 4) <> "http" Then
                Return "网址格式错误" + vbCrLf + "例如：http://www.baidu.com"
            End If

            For y As Integer = 0 To UrlTypes.Count - 1
                Dim Ut As New UrlTypeStructure
                Ut = UrlTypes.Item(y)
                Ut.UrlType = "http://" + Ut.UrlType
                If Ut.UrlType.Length > Url.Length Then : Continue For
                End If
                If Url.ToLower.Substring(0, Ut.UrlType.Length) = Ut.UrlType Then
                    Return "已经是短网址了"
                End If
            Next

        Catch ex As Exception
            Return "网址格式错误"

        End Try
        Return ""
    End Function

    ''' <summary>
    ''' 获取自身MD5
    ''' </summary>
    ''' <param name="FileName">文件名</param>
    ''' <returns>16进制字符串</returns>
    Public Function FileMD5(ByVal FileName As String) As String
        Dim ReturnString As String = ""

        Dim fs As New FileStream(FileName, FileMode.Open, FileAccess.Read)
        Dim tmpByte(0) As Byte
        Dim Md5Provider As MD5CryptoServiceProvider = New MD5CryptoServiceProvider

        Md5Provider.ComputeHash(fs)
        fs.Close()
        tmpByte = Md5Provider.Hash
        Md5Provider.Clear()
        Dim i As Int32
        ' Each byte becomes two uppercase hex digits, so the 16-byte MD5 gives 32 characters.
        For i = 0 To tmpByte.Length - 1
            ReturnString = ReturnString + tmpByte(i).ToString("X2")
        Next i
        Return ReturnString
    End Function

    Public Function CheckMD5()
        Dim FileName As String = Application.ExecutablePath
        Return FileMD5(FileName)
    End Function
End Module
