<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

<TestCaseOrderer("V4.Tests.ByName", "V4.Tests")>
Partial Public Class JobTests
    <Fact>
    Sub Job01_LoadListsTheServedServicesInOrder()
        Dim Form = App.Started()
        Dim Served = New Net.WebClient().DownloadString("http://shorturl.example?c=api&a=GetUrlType").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) Split(l, "{split}")).ToList()
        Assert.True(Served.Count >= 3)
        Assert.Equal(Served.Select(Function(s) s(0)), Form.ComboBox1.Items.Cast(Of String))
        Assert.Equal(Served.Select(Function(s) s(0)), Form.ShowBox1.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("UrlType").Value)))
        Assert.Equal(Served.Select(Function(s) s(1)), Form.ShowBox1.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Api").Value)))
        Assert.False(Form.TabControl1.Enabled)
    End Sub

    <Fact>
    Sub Job02_ANewerVersionClosesTheFormAfterItsQuestion()
        App.Started()
        Dim Older As Form1 = Nothing
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy(Environ("NEWER_PROXY"))
        Try
            Ui(Sub()
                   Older = New Form1()
                   Older.Show()
               End Sub)
            Assert.Equal("软件已经有新的版本,更新后才能使用" & vbNewLine & "是否下载官方最新版本", App.Answer(DialogResult.No))
            WaitFor(Function() Older.IsDisposed OrElse Not Older.Visible, "the form to close")
        Finally
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy(Environ("http_proxy"))
        End Try
    End Sub
End Class
