Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's own Form1 (its default instance, as My.MyApplication starts it) on a UI
''' thread of its own, and lets the tests act on it and answer its message boxes.
''' </summary>
Module App
    Private Main As Form1

    Function Started() As Form1
        If Main IsNot Nothing Then Return Main
        Dim Shown As New ManualResetEvent(False)
        Dim Ui As New Thread(Sub()
                                 Main = 强人短网址生成器V4.My.MyProject.Forms.Form1
                                 AddHandler Main.Shown, Sub() Shown.Set()
                                 Application.Run(Main)
                             End Sub)
        Ui.IsBackground = True
        Ui.SetApartmentState(ApartmentState.STA)
        Ui.Start()
        Assert.True(Shown.WaitOne(60000), "Form1 did not show")
        AddHandler Main.Login1.VisibleChanged, AddressOf CountOffThread
        AddHandler Main.ShowBox1.DGV.CellValueChanged, AddressOf CountOffThread
        AddHandler Main.BatBox1.DGV.CellValueChanged, AddressOf CountOffThread
        Return Main
    End Function

    ''' <summary>How often the login box or a grid's cells changed off the form's thread.</summary>
    Public OffThread As Integer

    Private Sub CountOffThread(sender As Object, e As EventArgs)
        If CType(sender, Control).InvokeRequired Then Threading.Interlocked.Increment(OffThread)
    End Sub

    ''' <summary>Runs an action on the form's thread and waits for it.</summary>
    Sub Ui(Action As Action)
        Started().Invoke(Action)
    End Sub

    ''' <summary>Starts an action on the form's thread without waiting, for one that shows a box.</summary>
    Sub Later(Action As Action)
        Started().BeginInvoke(Action)
    End Sub

    Sub WaitFor(Condition As Func(Of Boolean), What As String, Optional Seconds As Integer = 30)
        Dim Until = Date.Now.AddSeconds(Seconds)
        Do Until Condition()
            Assert.True(Date.Now < Until, "timed out waiting for " & What)
            Thread.Sleep(50)
        Loop
    End Sub

    Private Function OpenBox(Optional Kind As String = "MessageBoxForm") As Form
        Try
            Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = Kind)
        Catch ex As InvalidOperationException
            Return Nothing
        End Try
    End Function

    ''' <summary>Waits for the next message box, answers it and returns its text.</summary>
    Function Answer() As String
        WaitFor(Function() OpenBox() IsNot Nothing, "a message box")
        Dim Box = OpenBox()
        Dim Text = CStr(Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box))
        Box.BeginInvoke(Sub() Box.DialogResult = DialogResult.OK)
        WaitFor(Function() OpenBox() Is Nothing, "the message box to close")
        Return Text
    End Function

    ''' <summary>Presses a button (Open, Save) of the file dialog that is open, as a user does.</summary>
    Sub PressDialog(Button As String)
        WaitFor(Function() OpenBox("DialogForm") IsNot Nothing, "a file dialog")
        Dim Dialog = OpenBox("DialogForm")
        Dim Pressed = Dialog.Controls.OfType(Of Button).First(Function(b) b.Text = Button)
        Dialog.BeginInvoke(Sub() Pressed.PerformClick())
        WaitFor(Function() OpenBox("DialogForm") Is Nothing, "the file dialog to close")
    End Sub

    ''' <summary>Clicks a cell of a grid, as a user does.</summary>
    Sub ClickCell(Grid As DataGridView, Row As Integer, Column As String)
        Dim OnCellClick = GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        Later(Sub() OnCellClick.Invoke(Grid, {New DataGridViewCellEventArgs(Grid.Columns(Column).Index, Row)}))
    End Sub

    Function Cell(Grid As DataGridView, Row As Integer, Column As String) As String
        Return CStr(Grid.Rows(Row).Cells(Column).Value)
    End Function

    ''' <summary>Where a link leads in the end, through the program's own GetOrgUrl.</summary>
    Function Restore(Link As String) As String
        UrlList = New ArrayList
        Return GetOrgUrl(Link, True)
    End Function

    ''' <summary>Runs an action with the program's requests sent through another proxy.</summary>
    Sub Through(Proxy As String, Action As Action)
        Dim Usual = Net.WebRequest.DefaultWebProxy
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy(Proxy)
        Try
            Action()
        Finally
            Net.WebRequest.DefaultWebProxy = Usual
        End Try
    End Sub

    ''' <summary>A plain request to the web service, as another client would send it.</summary>
    Function Post(Url As String, Data As String) As String
        Using Client As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
            Client.Headers(Net.HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
            Return Client.UploadString(Url, Data)
        End Using
    End Function
End Module

''' <summary>
''' The jobs share one running program, as a user's session does, so its tests run in the order
''' of their names.
''' </summary>
Public Class ByName
    Implements Xunit.Sdk.ITestCaseOrderer

    Public Function OrderTestCases(Of T As Xunit.Abstractions.ITestCase)(TestCases As IEnumerable(Of T)) As IEnumerable(Of T) Implements Xunit.Sdk.ITestCaseOrderer.OrderTestCases
        Return TestCases.OrderBy(Function(c) c.TestMethod.Method.Name)
    End Function
End Class
