''' <summary>
''' Fills the grid DGV with short URLs in bulk on a background worker, then lets the user copy or
''' open a row's result by clicking its cells. The worker takes a UrlTypeStructure as its argument
''' and reuses it for every row. Only ur.Url is replaced per row, so its other fields reach every
''' GetShortUrl call. Reads and writes to the grid go through Invoke.
''' </summary>
Public Class BatBox
    Private Sub BatShortUrl_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BatShortUrl.DoWork
        Dim ur As New UrlTypeStructure
        ur = e.Argument
        Dim i, j, sleeptime As Integer
        Dim CheckResult As String
        ' Clears every ShortUrl cell first, so rows from an earlier run show no stale results
        ' while the new pass fills them in.
        Invoke(Sub()
                   For i = 0 To Me.DGV.Rows.Count - 1

                       Me.DGV.Rows(i).Cells("ShortUrl").Value = ""
                   Next
               End Sub)


        For j = 0 To Me.DGV.Rows.Count - 1
            ur.Url = Invoke(Function() Me.DGV.Rows(j).Cells("longurl").Value)

            ' A non-empty CheckUrl result is written in place of a short URL. That row is skipped
            ' without any delay.
            CheckResult = CheckUrl(ur.Url)
            If CheckResult <> "" Then
                Invoke(Sub() Me.DGV.Rows(j).Cells("ShortUrl").Value = CheckResult)
            Else

                ur.Url = GetMyUrl(New ShortUrl With {.Url = ur.Url})
                Dim Res As String = GetShortUrl(ur)
                Invoke(Sub() Me.DGV.Rows(j).Cells("ShortUrl").Value = Res)

                ' Throttling grows with the row index. Rows 0 to 29 give 0, raised to 200 ms. Rows
                ' 30 to 59 give 1000 ms. From row 90 the delay is capped at 3000 ms.
                sleeptime = (j \ 30) * 1000
                If sleeptime = 0 Then sleeptime = 200
                If sleeptime > 3000 Then sleeptime = 3000
                System.Threading.Thread.Sleep(sleeptime)
            End If
        Next

        MsgBox("批量生成完毕")
    End Sub

    Private Sub DGV_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellClick
        Dim grid As DataGridView
        grid = sender
        Try

            ' The clicked cell's own value picks the action, 复制 or 测试. The surrounding Try
            ' discards any exception, such as one raised by a header click, which has RowIndex -1.
            If grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "复制" Then
                Dim url As String
                url = grid.Rows(e.RowIndex).Cells("shorturl").Value
                If url = "" Then
                    Return
                End If

                Clipboard.SetText(url)
                MsgBox(url & "已经复制到粘贴板")
            End If

            If grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "测试" Then
                Dim url As String
                url = grid.Rows(e.RowIndex).Cells("shorturl").Value
                If url = "" Then
                    Return
                End If

                ' Hands the short URL to the shell, which opens it with the system's default
                ' handler.
                System.Diagnostics.Process.Start(url)

            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
