' Main window of a URL-shortening client. On load it downloads the list of short-URL services from
' the server into UrlTypes and ComboBox1, then starts a background update check, and keeps the
' tabs disabled until Login1 sets Email. Single links, batch links read from a text file, and
' link-route lookups are handed to the ShowBox1, BatBox1 and RouteBox1 controls. Closing the form
' sends a logout request carrying Key.
Imports System.Net.WebClient
Imports System.Text
Imports System.IO
Imports Microsoft.Win32
Imports System.Web
Public Class Form1
    Public Debug As Boolean = False
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Lets the background workers, such as CheckUpdate, show message boxes and close this form
        ' directly from their own threads.
        Control.CheckForIllegalCrossThreadCalls = False
        ' Raises the per-host limit on simultaneous HTTP connections above the low client default,
        ' so many shortening requests can run at once.
        System.Net.ServicePointManager.DefaultConnectionLimit = 1024
        Ver = "4.05"
        Me.Text &= " V" & Ver
        Dim Down As Net.WebClient
        Dim Temp() As String
        Try
            Down = New System.Net.WebClient

            ' Each response line holds three fields separated by "{split}". The loop stops at
            ' Length - 2 because the last element after the final line feed is empty:
            ' "a{split}b{split}c" followed by a line feed splits into that line and "", so only i
            ' = 0 runs.
            Temp = Down.DownloadString("http://shorturl.example?c=api&a=GetUrlType").Split(vbLf)
            For i = 0 To Temp.Length - 2
                Dim Te = Split(Temp(i), "{split}")
                Dim Url As New UrlTypeStructure With {
                    .UrlType = Te(0),
                    .Api = Te(1),
                    .Regex = Te(2)
                }
                ' UrlTypes and ComboBox1 are filled in the same order, so a combo index selects
                ' the matching service in Button4_Click.
                UrlTypes.Add(Url)
                ComboBox1.Items.Add(Url.UrlType)
            Next
            ShowBox1.ReLoadType()
        Catch ex As Exception
            MsgBox("程序加载失败，请查询网络是否畅通")
            ' If the service list cannot be loaded, the about page, the update check and the login
            ' panel are all skipped.
            Exit Sub
        End Try
        WebBrowser1.Navigate("http://shorturl.example?a=about")
        Try
            CheckUpdate.RunWorkerAsync()
        Catch ex As Exception

        End Try

        If Debug = True Then
            Button8.Visible = True
            Me.TextBox1.Text = "http://www.baidu.com"
            Me.TextBox8.Text = "http://t.cn/RywtoBh"
            Login1.UserBox.Text = "user@mail.example"
            Login1.PassBox.Text = "YOUR_PASSWORD"
            RouteBox1.Visible = True
        End If
        Login1.BringToFront()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Url As New ShortUrl
        Url.Url = TextBox1.Text
        ' A non-empty result from CheckUrl is treated as an error message. The field keeps focus
        ' and no request is started.
        Dim CheckResult As String = CheckUrl(Url.Url)
        If CheckResult <> "" Then
            MsgBox(CheckResult)
            TextBox1.Focus()
            Exit Sub
        End If
        Dim MyUrl = GetMyUrl(Url)
        Try
            ShowBox1.MakeShortUrl.RunWorkerAsync(MyUrl)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Json_decode("")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        OpenFileDialog1.Filter = "TXT（每行一个网址）|*.txt"
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        BatBox1.DGV.Rows.Clear()
        Dim FileText() As String = File.ReadAllLines(OpenFileDialog1.FileName)
        ' Every line is added to the grid, including lines that fail the check, and the check
        ' result goes in the second column.
        For i = 0 To FileText.Length - 1
            Dim CheckResult = CheckUrl(FileText(i))
            BatBox1.DGV.Rows.Add(FileText(i), CheckResult, "复制", "测试")
        Next
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim ExportString As String = "原网址,短网址"
        For i = 0 To BatBox1.DGV.Rows.Count - 1
            ' Rows are read by the column names longurl and shorturl, one comma-joined line per
            ' row under the header line.
            ExportString &= vbNewLine & BatBox1.DGV.Rows(i).Cells("longurl").Value & "," & BatBox1.DGV.Rows(i).Cells("shorturl").Value
        Next
        SaveFileDialog1.Filter = "CSV|*.csv"
        If SaveFileDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The CSV is written in GB2312 so that Chinese text, including the header, keeps its
        ' encoding.
        File.WriteAllText(SaveFileDialog1.FileName, ExportString, System.Text.Encoding.GetEncoding("GB2312"))
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim UrlType As New UrlTypeStructure
        Try
            ' When nothing is selected, SelectedIndex is -1, so the lookup throws and the user is
            ' asked to pick a type.
            UrlType = UrlTypes(ComboBox1.SelectedIndex)
        Catch ex As Exception
            ComboBox1.Focus()
            MsgBox("请选择短网址类型")
            Exit Sub
        End Try

        Try
            BatBox1.BatShortUrl.RunWorkerAsync(UrlType)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        TextBox1.Clear()
    End Sub

    Private Sub Login1_VisibleChanged(sender As Object, e As EventArgs) Handles Login1.VisibleChanged
        ' Email is only non-empty after a successful login, so hiding the login panel is what
        ' unlocks the tabs.
        If Email <> "" Then
            Me.TabControl1.Enabled = True
            Me.Text &= "   (" & Login1.UserBox.Text & ")"
            ShowBox1.DGV.ScrollBars = ScrollBars.None
            ShowBox1.DGV.ScrollBars = ScrollBars.Vertical
        End If
    End Sub

    Private Sub Update_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles CheckUpdate.DoWork

        Dim Down As System.Net.WebClient = New System.Net.WebClient
        Dim Temp = Down.DownloadString("http://shorturl.example?c=api&a=GetVer").Split(vbLf)
        Try
            ' Temp holds the version line, the download URL line and a hash line. Any path through
            ' this check closes the form, and only a "Yes" answer with an http or https URL first
            ' opens the download.
            If Temp(0) > Ver Then
                Dim Result = MsgBox("软件已经有新的版本,更新后才能使用" & vbNewLine & "是否下载官方最新版本", MsgBoxStyle.YesNo)
                If Result = MsgBoxResult.Yes AndAlso IsWebUrl(Temp(1)) Then
                    Process.Start(Temp(1))
                    Me.Close()
                Else
                    Me.Close()
                End If

            End If
            ' In non-debug builds, the third line must equal the result of CheckMD5; otherwise the
            ' same forced-update prompt is shown.
            If Temp(2) <> CheckMD5() And Debug = False Then
                Dim Result = MsgBox("软件已经有新的版本,更新后才能使用" & vbNewLine & "是否下载官方最新版本", MsgBoxStyle.YesNo)
                If Result = MsgBoxResult.Yes AndAlso IsWebUrl(Temp(1)) Then
                    Process.Start(Temp(1))
                    Me.Close()
                Else
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox("尝试获取更新版本错误，请稍后再试")
            Me.Close()
        End Try

    End Sub

    Private Sub Login1_Load(sender As Object, e As EventArgs) Handles Login1.Load
        TabControl1.Enabled = False
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' The route grid is filled from UrlList after GetOrgUrl returns, so the list is reset
        ' first to drop entries from an earlier lookup.
        UrlList = New ArrayList
        TextBox12.Text = GetOrgUrl(TextBox8.Text, True)

        Dim Times = 0
        RouteBox1.DGV.Rows.Clear()
        For Each OrgStru As OrgUrlStru In UrlList
            Times += 1
            RouteBox1.DGV.Rows.Add(Times, OrgStru.Url, OrgStru.State)
        Next


    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Clipboard.SetText(TextBox12.Text)
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        If IsWebUrl(TextBox12.Text) Then
            Process.Start(TextBox12.Text)
        End If
    End Sub

    Private Shared Function IsWebUrl(ByVal Url As String) As Boolean
        Dim Target As Uri = Nothing
        Return Uri.TryCreate(Url, UriKind.Absolute, Target) AndAlso (Target.Scheme = Uri.UriSchemeHttp OrElse Target.Scheme = Uri.UriSchemeHttps)
    End Function

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim Down As New Net.WebClient
        Try
            ' Errors from the logout call are ignored, so closing the form never waits on a failed
            ' request.
            Down.DownloadString("http://shorturl.example?c=user&a=ajaxLogout&key=" & Key)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripStatusLabel1_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabel1.Click
        Process.Start("http://guide.example/help")
    End Sub
End Class
