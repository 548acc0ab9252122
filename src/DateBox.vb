''' <summary>
''' Wraps a label, a date picker and a tips control as one reusable box. Callers set the caption,
''' the date text, the hint and the picker's checked state through properties instead of reaching
''' the child controls. Each property reads and writes its control directly and stores nothing
''' itself.
''' </summary>
Public Class DateBox
    Public Property LableName() As String
        Get
            Return Label.Text
        End Get
        Set(ByVal name As String)
            Label.Text = name
        End Set
    End Property

    Public Property Content() As String
        Get
            ' Date text passes through the picker's Text, so its form follows the picker's display
            ' format.
            Return datepicker.Text
        End Get
        Set(ByVal Content As String)
            datepicker.Text = Content
        End Set
    End Property

    Public Property TiPsContent() As String
        Get
            Return tips.Text
        End Get
        Set(ByVal Content As String)
            tips.Text = Content

        End Set
    End Property

    Public Property isChecked() As Boolean
        Get
            Return datepicker.Checked
        End Get
        Set(ByVal cheacked As Boolean)
            datepicker.Checked = cheacked
        End Set
    End Property
End Class
