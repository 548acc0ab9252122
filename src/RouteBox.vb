''' <summary>
''' Declares the RouteBox type, whose body here adds no members.
''' </summary>
Public Class RouteBox
End Class
