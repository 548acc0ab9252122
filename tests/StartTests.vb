<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

<TestCaseOrderer("V4.Tests.ByName", "V4.Tests")>
Partial Public Class JobTests
    <Fact>
    Sub Job01_LoadListsTheServedServicesInOrder()
        ' Started shows Form1 once, and later jobs reuse that same form.
        Dim Form = App.Started()
        ' The served list, with one service per line and fields split by the {split} marker, is
        ' fetched as another client would fetch it.
        Dim Served = New Net.WebClient().DownloadString("http://shorturl.example?c=api&a=GetUrlType").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) Split(l, "{split}")).ToList()
        Assert.True(Served.Count >= 3)
        ' The combo box and the grid rows must name the same services in the same order, and the
        ' grid must also hold their API addresses.
        Assert.Equal(Served.Select(Function(s) s(0)), Form.ComboBox1.Items.Cast(Of String))
        Assert.Equal(Served.Select(Function(s) s(0)), Form.ShowBox1.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("UrlType").Value)))
        Assert.Equal(Served.Select(Function(s) s(1)), Form.ShowBox1.DGV.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Api").Value)))
        ' The tabs stay locked until a login.
        Assert.False(Form.TabControl1.Enabled)
    End Sub

    <Fact>
    Sub Job02_ANewerVersionEndsTheProgramAfterItsQuestion()
        ' Run as its own process, as a user runs it: the form closes from the update worker's thread.
        Dim Start As New Diagnostics.ProcessStartInfo("mono", """" & GetType(Form1).Assembly.Location & """") With {.UseShellExecute = False}
        ' NEWER_PROXY points this process's requests at a server that reports a newer version.
        Start.EnvironmentVariables("http_proxy") = Environ("NEWER_PROXY")
        Using Program = Diagnostics.Process.Start(Start)
            Try
                Dim NoButton = ""
                WaitFor(Function()
                            ' xdotool prints the ids of visible windows titled exactly No, and
                            ' prints nothing until the question is up.
                            NoButton = Xdotool("search --onlyvisible --name ^No$")
                            Return NoButton <> ""
                        End Function, "the question")
                ' The program must still be running while the question waits.
                Assert.False(Program.HasExited)
                ' The press is held a moment, as a hand clicks: Mono was seen to leave No pressed and the
                ' question up when the release came at once.
                Xdotool("mousemove --window " & NoButton & " 10 10 mousedown 1 sleep 0.2 mouseup 1")
                ' Answering No must end the program within 30 seconds.
                Assert.True(Program.WaitForExit(30000), "the program did not end after No")
            Finally
                ' Killed if still running, whatever the asserts did.
                If Not Program.HasExited Then Program.Kill()
            End Try
        End Using
    End Sub

    Private Function Xdotool(Arguments As String) As String
        Dim Start As New Diagnostics.ProcessStartInfo("xdotool", Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using Tool = Diagnostics.Process.Start(Start)
            ' The output is read to its end before waiting, so a full pipe cannot hold the tool.
            Dim Output = Tool.StandardOutput.ReadToEnd().Trim()
            Tool.WaitForExit()
            Return Output
        End Using
    End Function
End Class
