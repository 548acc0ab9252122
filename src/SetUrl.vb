' Loads the rule settings of one short address from a web service into the form's controls and
' posts the edited rules back. GetUrlSetting fills the shared Res, and InitSetting copies its
' values into each CheckBox, InputBox and DateBox whose Name matches a key. SetUrlSetting walks
' the same controls to build a form-encoded body and needs Res from an earlier load. Both buttons
' save through SetUrlSetting.
Imports 强人短网址生成器V4.WebModule
Imports System.Web

Public Class SetUrl
    ''' <summary>
    ''' Reused for every request: each call sets Url and PostData, then replaces W with what WebReq
    ''' returns.
    ''' </summary>
    Dim W As New WebModule.WebReqInfo
    ''' <summary>
    ''' Decoded JSON whose keys match control names; Nothing after a failed load.
    ''' </summary>
    Public Res As Collection
    Public lastdata As String = ""
    ''' <summary>
    ''' Last refusal message from the server, shown again when an unchanged body is submitted.
    ''' </summary>
    Public msg As String = ""

    Private Sub submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles submit.Click
        Dim result = SetUrlSetting()
        If result Then
            ' After a successful save the form is sent behind other windows rather than closed.
            Me.SendToBack()
        End If
    End Sub

    Sub GetUrlSetting(ByVal Url As String)
        W.Url = "http://shorturl.example?a=ajaxGetUrlSetting&email=" & HttpUtility.UrlEncode(Email) & "&key=" & Key
        W.PostData = "surl=" & Url
        Try
            W = WebReq(W)
            Res = Json_decode(W.Content)
        Catch ex As Exception
            ' Nothing of the address loaded before is kept, so its rules are neither shown nor saved.
            Res = Nothing
            MsgBox("获取设置失败，请稍后再尝试")
        End Try
        ' Runs even after a failure; with Res Nothing every lookup throws, is caught, and each
        ' control is cleared.
        InitSetting()
    End Sub

    Private Sub InitSetting()
        Dim ctrl As Control
        For Each ctrl In Controls
            If TypeOf (ctrl) Is CheckBox Then
                Dim chk As CheckBox = ctrl
                Try
                    ' Only the value 1 ticks the box; a missing key throws and unticks it.
                    If Res(chk.Name) = 1 Then
                        chk.Checked = True
                    Else
                        chk.Checked = False
                    End If
                Catch e As Exception
                    chk.Checked = False
                End Try
            End If
            If TypeOf (ctrl) Is InputBox Then
                Dim inputCtrl As InputBox = ctrl
                Try
                    ' Values arrive URL-encoded and are decoded for display, matching the encoding
                    ' applied when saving.
                    inputCtrl.Content = HttpUtility.UrlDecode(Res(inputCtrl.Name))
                Catch e As Exception
                    inputCtrl.Content = Nothing
                End Try
            End If
            If TypeOf (ctrl) Is DateBox Then
                Dim dateCtrl As DateBox = ctrl
                Try
                    ' A date counts as set only when its value is present; an empty or missing
                    ' value leaves the box unticked.
                    If Not Res(dateCtrl.Name) = Nothing Then
                        dateCtrl.isChecked = True
                        dateCtrl.Content = Res(dateCtrl.Name)
                    Else
                        dateCtrl.isChecked = False
                    End If
                Catch e As Exception
                    dateCtrl.isChecked = False
                End Try
            End If
        Next
    End Sub

    Public Function SetUrlSetting()
        W.Url = "http://shorturl.example?c=urls&a=SaveRule&email=" & HttpUtility.UrlEncode(Email) & "&key=" & Key
        ' Needs Res from GetUrlSetting, because sign and longurl come from the loaded settings; after
        ' a load that failed or was refused nothing is saved.
        If Res Is Nothing OrElse Not Res.Contains("sign") Then
            MsgBox("设置失败")
            Return False
        End If
        ' Every pair ends with "&", so a ticked box A and an input B holding "x y" give
        ' "...&A=1&B=x+y&".
        Dim PostData As String = "email=" & HttpUtility.UrlEncode(Email) & "&sign=" & HttpUtility.UrlEncode(Res("sign")) & "&url=" & HttpUtility.UrlEncode(Res("longurl")) & "&"
        Dim ctrl As Control
        For Each ctrl In Controls
            If TypeOf (ctrl) Is CheckBox Then
                Dim chk As CheckBox = ctrl
                ' Unticked boxes, empty inputs and unticked dates add no key at all.
                If chk.Checked Then
                    PostData = PostData & chk.Name & "=1&"
                End If
            End If
            If TypeOf (ctrl) Is InputBox Then
                Dim inputCtrl As InputBox = ctrl
                If inputCtrl.Content <> "" Then
                    PostData = PostData & inputCtrl.Name & "=" & HttpUtility.UrlEncode(inputCtrl.Content) & "&"
                End If
            End If
            If TypeOf (ctrl) Is DateBox Then
                Dim dateCtrl As DateBox = ctrl
                If dateCtrl.isChecked Then
                    PostData = PostData & dateCtrl.Name & "=" & HttpUtility.UrlEncode(dateCtrl.Content) & "&"
                End If

            End If
        Next
        ' An unchanged body sends no request: a stored refusal is shown again and False returned,
        ' otherwise True.
        If PostData = lastdata Then
            If msg <> "" Then
                MsgBox(msg)
                Return False
            End If
            Return True
        End If
        W.PostData = PostData
        Try
            W = WebReq(W)
            Dim result As Collection = Json_decode(W.Content)
            ' Only the string "false" counts as a refusal; any other state is treated as success.
            If result("state") = "false" Then
                msg = result("msg")
                MsgBox(msg)
                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox("设置失败")
        End Try
        ' Reached only when the request or decoding threw.
        Return False
    End Function

    Private Sub TestBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestBtn.Click
        Dim result = SetUrlSetting()
        If result Then
            ' Opens the shortUrl from the loaded settings with the system's default handler, only
            ' after a successful save.
            System.Diagnostics.Process.Start(Me.Res("shortUrl"))
        End If
    End Sub
End Class
