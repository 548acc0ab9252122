''' <summary>
''' Plain value records: one shortening service's settings with the link and grid row, and option
''' sets for a short link and a Taobao link.
''' </summary>
Public Structure UrlTypeStructure
    Public UrlType As String
    Public Url As String
    Public Api As String
    Public Regex As String
    ''' <summary>
    ''' Grid row that DoWorks reads from and writes to.
    ''' </summary>
    Public Index As Integer

End Structure
Public Structure ShortUrl
    Public Url As String
    Public StartTime As Date

    Public EndTime As Date
    Public Pass As String
    Public ClickLimit As Integer
End Structure
Public Structure TaoUrl
    Public Url As String '原始网址
    Public Ref As String
    Public Pid As String '淘宝联盟PID
    Public Iid As String
    Public CheckIP As Boolean
End Structure
