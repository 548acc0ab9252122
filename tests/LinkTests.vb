Partial Public Class JobTests
    ''' <summary>
    ''' The query with two pairs checks that ampersands survive shortening and restoring.
    ''' </summary>
    Const Address As String = "http://www.example.com/page?a=1&b=2"

    <Fact>
    Sub Job04_OneAddressOnTheTickedServices()
        Dim Form = App.Started()
        Dim Grid = Form.ShowBox1.DGV
        ' Ticking the header box ticks every row, and then the third service in the served order,
        ' mini.example, is unticked.
        Ui(Sub()
               Form.TextBox1.Text = Address
               Form.ShowBox1.CheckBox.Checked = True
               Grid.Rows(2).Cells("selected").Value = False
           End Sub)
        Assert.True(CBool(Grid.Rows(1).Cells("selected").Value))
        OffThread = 0
        ' Later, so the test thread goes on to poll the grid while the press is handled.
        Later(Sub() Form.Button1.PerformClick())
        WaitFor(Function() Cell(Grid, 0, "ShortUrl") <> "" AndAlso Cell(Grid, 1, "ShortUrl") <> "", "both links")
        Assert.StartsWith("http://tiny.example/", Cell(Grid, 0, "ShortUrl"))
        Assert.StartsWith("http://link.example/", Cell(Grid, 1, "ShortUrl"))
        Assert.Equal("", Cell(Grid, 2, "ShortUrl"))
        ' Restore follows each redirect through the program's GetOrgUrl and must end at the full
        ' address.
        Assert.Equal(Address, Restore(Cell(Grid, 0, "ShortUrl")))
        Assert.Equal(Address, Restore(Cell(Grid, 1, "ShortUrl")))

        ' ClickCell calls the grid's protected OnCellClick by reflection, and the copy then shows
        ' a box that names the link.
        ClickCell(Grid, 1, "copyurl")
        Assert.Equal(Cell(Grid, 1, "ShortUrl") & "已经复制到粘贴板", App.Answer())
        Dim Copied As String = Nothing
        Ui(Sub() Copied = Clipboard.GetText())
        Assert.Equal(Cell(Grid, 1, "ShortUrl"), Copied)

        ' A second press clears the links and makes new ones, on the form's thread.
        Later(Sub() Form.Button1.PerformClick())
        ' The stub never hands out a code already in use on a host, so the new row 1 link must
        ' differ from the copied one.
        WaitFor(Function() Cell(Grid, 1, "ShortUrl") <> Copied AndAlso Cell(Grid, 0, "ShortUrl") <> "" AndAlso Cell(Grid, 1, "ShortUrl") <> "", "the new links")
        Assert.Equal(0, OffThread)
    End Sub

    <Fact>
    Sub Job05_BatchImportGenerateAndExport()
        Dim Form = App.Started()
        Dim Grid = Form.BatBox1.DGV
        Dim Folder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(Folder)
        ' The middle line is not http and must stay as a row, with CheckUrl's verdict in place of
        ' a link.
        Dim Lines = {"http://www.example.com/b1", "ftp://bad.example/x", "http://www.example.com/b2"}
        IO.File.WriteAllLines(IO.Path.Combine(Folder, "urls.txt"), Lines)
        Ui(Sub()
               Form.TabControl1.SelectedTab = Form.TabPage2
               Form.OpenFileDialog1.FileName = IO.Path.Combine(Folder, "urls.txt")
           End Sub)
        ' The file dialog is modal, hence Later; PressDialog finds it by its form type name and
        ' presses Open.
        Later(Sub() Form.Button2.PerformClick())
        PressDialog("Open")
        WaitFor(Function() Grid.Rows.Count = 3, "the imported rows")
        Dim Verdict = CheckUrl(Lines(1))
        Assert.NotEqual("", Verdict)
        Assert.Equal({"", Verdict, ""}, Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("ShortUrl").Value)))

        Later(Sub() Form.Button4.PerformClick())
        Assert.Equal("请选择短网址类型", App.Answer())
        ' Index 1 is the second served service, link.example, which every good row must then use.
        Ui(Sub() Form.ComboBox1.SelectedIndex = 1)
        OffThread = 0
        Later(Sub() Form.Button4.PerformClick())
        Assert.Equal("批量生成完毕", App.Answer())
        Assert.Equal(0, OffThread)
        Assert.Equal(Verdict, Cell(Grid, 1, "ShortUrl"))
        For Each Row In {0, 2}
            Assert.StartsWith("http://link.example/", Cell(Grid, Row, "ShortUrl"))
            Assert.Equal(Lines(Row), Restore(Cell(Grid, Row, "ShortUrl")))
        Next

        Dim Csv = IO.Path.Combine(Folder, "out.csv")
        Dim Saved = False
        Ui(Sub() Form.SaveFileDialog1.FileName = Csv)
        Later(Sub()
                  Form.Button3.PerformClick()
                  ' Set only once the press returns, which is after the Save dialog has closed and
                  ' the export has run.
                  Saved = True
              End Sub)
        PressDialog("Save")
        WaitFor(Function() Saved, "the export")
        Dim Expected = "原网址,短网址" & vbNewLine & String.Join(vbNewLine, Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("LongUrl").Value & "," & r.Cells("ShortUrl").Value))
        Dim Bytes = IO.File.ReadAllBytes(Csv)
        ' Together with the next check, the file must be exactly the GB2312 bytes of Expected,
        ' with nothing before the header.
        Assert.Equal({&HD4, &HAD}, Bytes.Take(2).Select(Function(b) CInt(b)))
        Assert.Equal(Text.Encoding.GetEncoding("GB2312").GetBytes(Expected), Bytes)
    End Sub

    <Fact>
    Sub Job06_RestoreFollowsEachHop()
        Dim Form = App.Started()
        ' Row 0 still holds the tiny.example link from Job04, so this job needs Job04 to have run
        ' first.
        Dim Link = Cell(Form.ShowBox1.DGV, 0, "ShortUrl")
        Ui(Sub()
               Form.TabControl1.SelectedTab = Form.TabPage6
               Form.TextBox8.Text = Link
               ' Ui waits for the click, so the whole restore is done when the asserts read the
               ' boxes.
               Form.Button10.PerformClick()
           End Sub)
        Assert.Equal(Address, Form.TextBox12.Text)
        Dim Hops = Form.RouteBox1.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToList()
        ' There is one row per hop, each with a number, an address and the 302 status; the second
        ' hop is a link on the service's own host.
        Assert.Equal(2, Hops.Count)
        Assert.Equal("1 " & Address & " 302", Hops(0))
        Assert.Matches("^2 http://shortlink\.example/\w+ 302$", Hops(1))

        Ui(Sub()
               Form.TextBox8.Text = "http://tiny.example/none"
               Form.Button10.PerformClick()
           End Sub)
        ' An unknown code on a served host ends in the error text and an emptied hop grid.
        Assert.Equal("输入还原网址错误", Form.TextBox12.Text)
        Assert.Equal(0, Form.RouteBox1.DGV.Rows.Count)

        ' Two links that lead to each other: following stops where a hop comes round again.
        Using Loops As New Net.HttpListener
            ' Port 8773 acts as the proxy for loop.example: /a redirects to /b, and every other
            ' path redirects back to /a.
            Loops.Prefixes.Add("http://*:8773/")
            Loops.Start()
            Threading.Tasks.Task.Run(Sub()
                                         Do
                                             Dim Ctx = Loops.GetContext()
                                             Ctx.Response.Redirect(If(Ctx.Request.Url.AbsolutePath = "/a", "http://loop.example/b", "http://loop.example/a"))
                                             Ctx.Response.Close()
                                         Loop
                                     End Sub)
            ' Through swaps the default proxy only while the action runs, and Ui keeps the action
            ' running until the restore ends.
            Through("http://127.0.0.1:8773", Sub() Ui(Sub()
                                                          Form.TextBox8.Text = "http://loop.example/a"
                                                          Form.Button10.PerformClick()
                                                      End Sub))
        End Using
        Assert.Equal("http://loop.example/b", Form.TextBox12.Text)
        ' Following ends at b after three hop rows.
        Assert.Equal(3, Form.RouteBox1.DGV.Rows.Count)
    End Sub
End Class
