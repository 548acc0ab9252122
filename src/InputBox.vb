''' <summary>
''' A labelled text box whose properties pass straight through to the inner Lable, TextBox and tips
''' controls. The tips label works as a placeholder hint. It hides when the box gains focus or holds
''' text, and it comes back when the box is left empty. Clicking the hint moves focus into the box,
''' so it acts like part of the field.
''' </summary>
Public Class InputBox

    Public Property LableName() As String
        Get
            Return Me.Lable.Text
        End Get
        Set(ByVal Value As String)
            Me.Lable.Text = Value
        End Set
    End Property
    Public Property Content() As String
        Get
            Return TextBox.Text
        End Get
        Set(ByVal Value As String)
            Me.TextBox.Text = Value
        End Set
    End Property
    Public Property TiPsContent() As String
        Get
            Return Me.tips.Text
        End Get
        Set(ByVal Value As String)
            Me.tips.Text = Value
        End Set
    End Property
    Public Property isRead() As Boolean
        Get
            Return TextBox.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            TextBox.ReadOnly = Value
        End Set
    End Property
    Private Sub TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox.Enter
        Me.tips.Visible = False
    End Sub

    ''' <summary>
    ''' The hint returns only when focus leaves an empty box; leaving with text keeps it hidden.
    ''' </summary>
    Private Sub TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox.Leave
        If sender.text = "" Then
            Me.tips.Visible = True
        End If
    End Sub

    Private Sub tips_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tips.Click
        Me.TextBox.Focus()
    End Sub

    ''' <summary>
    ''' This also runs when Content is set in code, so the hint follows programmatic text as well; it
    ''' stays hidden while the box has focus.
    ''' </summary>
    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox.TextChanged
        If Not sender.text = "" Then
            Me.tips.Visible = False
        Else
            Me.tips.Visible = Not Me.TextBox.Focused
        End If

    End Sub
End Class
