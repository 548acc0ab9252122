''' <summary>
''' Lists every shortening service in a grid, one row per service, and shortens one long link
''' through all ticked rows at once. ReLoadType must run first: it fills the rows and gives each row
''' index its own background worker wired to DoWorks. MakeShortUrl's DoWork blanks the results and
''' starts those workers, and clicks on a row's action cells use the link that row produced.
''' </summary>
Public Class ShowBox

    ''' <summary>
    ''' Ticks or clears every row's selected cell to match the header box.
    ''' </summary>
    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox.CheckedChanged
        For i = 0 To DGV.Rows.Count - 1
            DGV.Rows(i).Cells("selected").Value = CheckBox.Checked
        Next
    End Sub

    ''' <summary>
    ''' One worker per grid row, with the same index as the row; ReLoadType fills the slots.
    ''' </summary>
    Dim Bw(100) As System.ComponentModel.BackgroundWorker

    Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub
    Public Sub ReLoadType()
        DGV.Rows.Clear()
        CheckBox.Checked = False
        For index = 0 To Functions.UrlTypes.Count - 1
            Dim UrlT As New UrlTypeStructure
            UrlT = Functions.UrlTypes(index)
            Dim Ticked = True
            ' Only the first service starts ticked, so three services give True, False, False.
            If index >= 1 Then Ticked = False
            DGV.Rows.Add(Ticked, UrlT.UrlType, UrlT.Api, UrlT.Regex, "", "复制", "高级设置", "测试")
            Bw(index) = New System.ComponentModel.BackgroundWorker
            Bw(index).WorkerSupportsCancellation = True
            AddHandler Bw(index).DoWork, AddressOf Me.DoWorks
        Next
    End Sub
    Private Sub DoWorks(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim UrlT As New UrlTypeStructure
        UrlT = e.Argument
        ' Grid cells are read through Invoke so that only the UI thread touches the control. An
        ' unticked row keeps the blank result cell that MakeShortUrl set.
        If Invoke(Function() DGV.Rows(UrlT.Index).Cells("selected").Value) = False Then
            '没有全选
            Exit Sub

            '没有全选
        End If
        ' Api and Regex are read from the grid, so edits made in the row take the place of the
        ' values held in the service list.
        UrlT.Api = Invoke(Function() DGV.Rows(UrlT.Index).Cells("api").Value)
        UrlT.Regex = Invoke(Function() DGV.Rows(UrlT.Index).Cells("regex").Value)
        Dim Res As String = Functions.GetShortUrl(UrlT)
        ' The rows' workers read their cells and hand their links through the UI thread: several
        ' workers writing to the grid at once corrupt the drawing library's memory under Mono and end
        ' the program.
        Invoke(Sub() DGV.Rows(UrlT.Index).Cells("ShortUrl").Value = Res)
    End Sub
    Private Sub DGV_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellClick
        Dim DGV As DataGridView = sender
        ' A click on the header row gives RowIndex -1, so Rows throws and the empty Catch ignores
        ' the click.
        Try
            If DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "复制" Then
                Dim url As String = DGV.Rows(e.RowIndex).Cells("shorturl").Value
                If url = "" Then Exit Sub
                Clipboard.SetText(url)
                MsgBox(url & "已经复制到粘贴板")
            End If
            If DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "测试" Then
                Dim url As String = DGV.Rows(e.RowIndex).Cells("shorturl").Value
                If url = "" Then Exit Sub
                System.Diagnostics.Process.Start(url)
            End If
            If DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "高级设置" Then
                Dim url As String = DGV.Rows(e.RowIndex).Cells("shorturl").Value
                If url = "" Then
                    MsgBox("生成短网址后再进行设置")
                    Exit Sub
                End If
                '执行
                Form1.SetUrl1.GetUrlSetting(url)
                Form1.SetUrl1.BringToFront()

                '执行
            End If
        Catch ex As Exception

        End Try
       
    End Sub
    Private Sub MakeShortUrl_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles MakeShortUrl.DoWork

        Dim UrlT As New UrlTypeStructure
        UrlT.Url = e.Argument
        '清空
        Invoke(Sub()
                   For i = 0 To DGV.Rows.Count - 1
                       DGV.Rows(i).Cells("ShortUrl").Value = ""

                   Next
               End Sub)
        '清空
        For i = 0 To DGV.Rows.Count - 1
            ' RunWorkerAsync boxes a copy of the structure, so each worker keeps its own Index
            ' even though the loop reuses one variable. A worker that is still busy throws, and
            ' that row is skipped.
            UrlT.Index = i
            Try
                Bw(i).RunWorkerAsync(UrlT)
            Catch ex As Exception

            End Try
        Next


    End Sub

End Class
