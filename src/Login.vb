Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports System.Web.HttpUtility
Imports System.Security.Cryptography
Public Class Login
    ''' <summary>
    ''' Folder under the user's profile where Button1_Click writes config.dat and LoadConfig reads
    ''' it back.
    ''' </summary>
    Dim SavePath As String = Environ("Userprofile") & "\appdata\local\strongman\"
    Private Sub Button1_Click(sender As System.Object, e As EventArgs) Handles Button1.Click
        ' A failed check shows a message, focuses the box and returns here, so no request starts
        ' and no file is written.
        If CheckUser() = False Then : Exit Sub : End If
        If CheckPass() = False Then : Exit Sub : End If

        Try
            ' RunWorkerAsync throws if the worker is still busy, so a second click during a
            ' pending login is swallowed by this Catch.
            UserLogin.RunWorkerAsync()
        Catch ex As Exception

        End Try
        

        '保存配置
        ' The password is kept encrypted for the current user (DPAPI), never as plain text.
        Dim Config As String
        If CheckBox1.Checked Then
            ' With the box ticked the file holds two lines: the email, then the password protected
            ' for the current Windows user and Base64-encoded so it stays on one text line.
            Config = UserBox.Text & vbNewLine & Convert.ToBase64String(ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(PassBox.Text), Nothing, DataProtectionScope.CurrentUser))
        Else
            Config = UserBox.Text
        End If

        If Not IO.Directory.Exists(SavePath) Then IO.Directory.CreateDirectory(SavePath)

        IO.File.WriteAllText(SavePath & "config.dat", Config)

    End Sub
    Sub LoadConfig()
        Try
            ' The email is restored before the password is read, so a one-line file still fills
            ' UserBox, but sl(1) then fails and the box is left unticked.
            Dim sl As String() = IO.File.ReadAllLines(SavePath & "config.dat")
            UserBox.Text = sl(0)
            PassBox.Text = System.Text.Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(sl(1)), Nothing, DataProtectionScope.CurrentUser))
            CheckBox1.Checked = True
        Catch ex As Exception
            CheckBox1.Checked = False
        End Try
       
    End Sub
    Private Function CheckUser() As Boolean
        Dim UserText As String = UserBox.Text

        If Regex.IsMatch(UserText, ".*?@.*?\..*?") Then : Return True : End If
        MsgBox("邮箱格式不正确")
        UserBox.Focus()
        Return False
    End Function
    Private Function CheckPass() As Boolean
        If PassBox.Text = "" Then
            MsgBox("密码不能为空")
            PassBox.Focus()
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Runs on the worker thread, so the form's controls are read, and the form hidden, through
    ''' Invoke.
    ''' </summary>
    Private Sub UserLogin_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles UserLogin.DoWork
        Dim req As New WebModule.WebReqInfo
        req.Url = "http://cuu.so?c=user&a=ajaxLogin"
        req.PostData = Invoke(Function() "&email=" & UrlEncode(UserBox.Text) & "&password=" & UrlEncode(PassBox.Text))

        Try
            req = WebModule.WebReq(req)
        Catch ex As Exception
            MsgBox("网络异常，请稍后再登陆")
            Exit Sub
        End Try
        If req.Content <> "" Then
            ' A reply of exactly 16 characters is stored as Key with the email; any other
            ' non-empty reply is shown as the server's message, and an empty reply does nothing.
            If req.Content.Length = 16 Then
                Email = Invoke(Function() UserBox.Text)
                Key = req.Content
                Invoke(Sub() Visible = False)
            Else
                MsgBox(req.Content)
            End If
        End If

    End Sub
    Private Sub UserReg_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles UserReg.DoWork
        Dim req As New WebModule.WebReqInfo
        ' The request matches UserLogin_DoWork; only the handling of the "密码错误" reply differs.
        req.Url = "http://cuu.so?c=user&a=ajaxLogin"
        req.PostData = Invoke(Function() "&email=" & UrlEncode(UserBox.Text) & "&password=" & UrlEncode(PassBox.Text))

        Try
            req = WebModule.WebReq(req)
        Catch ex As Exception
            MsgBox("网络异常，请稍后再登陆")
            Exit Sub
        End Try
        If req.Content <> "" Then
            If req.Content.Length = 16 Then
                Email = Invoke(Function() UserBox.Text)
                Key = req.Content
                Invoke(Sub() Visible = False)
            ElseIf req.Content = "密码错误" Then
                MsgBox("此用户名已注册")
            Else
                MsgBox(req.Content)
            End If
        End If

    End Sub
    Private Sub Button2_Click(sender As System.Object, e As EventArgs) Handles Button2.Click
        If CheckUser() = False Then : Exit Sub : End If
        If CheckPass() = False Then : Exit Sub : End If

        Try
            UserReg.RunWorkerAsync()
        Catch ex As Exception

        End Try


    End Sub
    Private Sub Login_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load
        ' Saved details are loaded before the debug auto-click, so that click logs in with the
        ' remembered email and password; any error is swallowed so the form still opens.
        Try
            LoadConfig()
            If Form1.Debug = True Then
                Button1.PerformClick()
            End If
        Catch ex As Exception

        End Try
       

    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://usage-guide.example/p/manual")
    End Sub
End Class
