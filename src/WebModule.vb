''' <summary>
''' Helpers over HttpWebRequest for fetching pages and following redirects. WebReq sends a request
''' described by a WebReqInfo and returns it with the body and cookies filled in, so callers can
''' chain requests in one session. CutData pulls out the text between two markers in such a body.
''' GetOrgUrl walks redirects one hop at a time and records each hop in the shared UrlList.
''' </summary>
Module WebModule
    Public UrlList As ArrayList
    ''' <summary>
    ''' Sends a POST when PostData is non-empty and a GET otherwise. The body is always decoded as
    ''' UTF-8, whatever Encode holds.
    ''' </summary>
    Public Function WebReq(ByVal W As WebReqInfo) As WebReqInfo
        ' This is a process-wide setting: POSTs are sent without waiting for a 100-Continue reply,
        ' and it stays off for all later requests.
        System.Net.ServicePointManager.Expect100Continue = False
        Dim Cookies As New System.Net.CookieContainer
        If W.Cookies IsNot Nothing Then
            Cookies = W.Cookies
        End If
        Dim encode As System.Text.Encoding
        encode = System.Text.Encoding.GetEncoding("UTF-8")
        If W.PostData Is Nothing Then W.PostData = ""
        Dim postdatabyte() As Byte = encode.GetBytes(W.PostData)
        Dim HttpQuest As System.Net.HttpWebRequest
        HttpQuest = CType(System.Net.WebRequest.Create(W.Url), System.Net.HttpWebRequest)
        HttpQuest.KeepAlive = True
        HttpQuest.CookieContainer = Cookies
        HttpQuest.ContentType = "application/x-www-form-urlencoded"
        HttpQuest.UserAgent = "Mozilla/5.0 (Windows; U; Windows NT 6.1; ru; rv:1.9.2.3) Gecko/20100401 Firefox/4.0 (.NET CLR 3.5.30729)"
        HttpQuest.ContentLength = postdatabyte.Length
        HttpQuest.Method = "POST"
        If W.PostData = "" Then
            HttpQuest.Method = "GET"
        Else
            Dim requestStream As System.IO.Stream = HttpQuest.GetRequestStream
            requestStream.Write(postdatabyte, 0, postdatabyte.Length)
            requestStream.Close()
        End If
        Dim HttpResp As System.Net.HttpWebResponse

        HttpResp = CType(HttpQuest.GetResponse, System.Net.HttpWebResponse)

        ' Response cookies are added to the caller's container, which goes back in W.Cookies for
        ' the next call.
        Cookies.Add(HttpResp.Cookies)
        Dim HttpRes As System.IO.StreamReader
        HttpRes = New System.IO.StreamReader(HttpResp.GetResponseStream, System.Text.Encoding.GetEncoding("UTF-8"))
        Dim web As String = HttpRes.ReadToEnd()
        HttpResp.Close()

        W.Cookies = Cookies
        W.Content = web
        Return W


    End Function
    ''' <summary>
    ''' Uses only the first StartStr and the first EndStr after it. For example, ("a[b]c[d]", "[",
    ''' "]") gives "b". If either marker is missing, the result is an empty string.
    ''' </summary>
    Public Function CutData(ByVal Content As String, ByVal StartStr As String, ByVal EndStr As String) As String
        Dim TempArr = Split(Content, StartStr, 2)
        If TempArr.Length < 2 Then Return ""
        Content = TempArr(1)
        TempArr = Split(Content, EndStr, 2)
        If TempArr.Length < 2 Then Return ""
        Return TempArr(0)

    End Function
    Structure OrgUrlStru
        Public Url As String
        Public State As String
    End Structure
    Public Function GetOrgUrl(ByVal Url As String, ByVal Flag As Boolean)
        Dim OrgU As New OrgUrlStru

        Dim HttpQuest As System.Net.HttpWebRequest
        Try
            HttpQuest = CType(System.Net.WebRequest.Create(Url), System.Net.HttpWebRequest)
        Catch ex As Exception
            Return "输入还原网址错误"
        End Try

        ' Redirects are not followed automatically, so each hop's Location can be recorded.
        HttpQuest.AllowAutoRedirect = False
        Dim HttpResp As System.Net.HttpWebResponse

        Try
            HttpResp = CType(HttpQuest.GetResponse, System.Net.HttpWebResponse)
        Catch ex As Exception
            ' Error statuses make GetResponse throw a WebException, so they also return this
            ' message.
            Return "输入还原网址错误"
        End Try

        ' Only 301 and 302 count as hops. With Flag set, recursion goes on until a hop comes round
        ' again.
        If HttpResp.StatusCode = Net.HttpStatusCode.MovedPermanently Or HttpResp.StatusCode = Net.HttpStatusCode.Found Then
            Url = HttpResp.Headers.Get("location")
            OrgU.Url = Url
            OrgU.State = HttpResp.StatusCode
            HttpResp.Close()
            UrlList.Insert(0, OrgU)
            ' IndexOf from position 1 compares the fields of each entry, so a Location and status
            ' already in the list end the walk instead of looping.
            If Flag AndAlso UrlList.IndexOf(OrgU, 1) = -1 Then
                GetOrgUrl(Url, Flag)
            End If

        Else
            HttpResp.Close()
        End If
        Try
            ' The newest entry in UrlList wins; after recursion this is the last hop reached. An
            ' empty list throws here, and the input URL is returned.
            If UrlList(0).url <> "" Then
                Url = UrlList(0).url
            End If
        Catch ex As Exception
            Return Url

        End Try

        Return Url
    End Function
    Structure WebReqInfo
        Public Cookies As System.Net.CookieContainer
        Public Content As String
        Public PostData As String
        Public Url As String
        Public Encode As System.Text.Encoding
        Public ReUrl As String
        Public Index As String
    End Structure
End Module
