''' <summary>
''' One failed call to the PDS service, as PDSFailRepository.SaveLog writes it to pdsfaillog.
''' </summary>
Public Class PdsFailModel
    Public Property Gubun As Integer
    Public Property EdiCode As String
    Public Property Memo As String
    Public Property Saup As String
    Public Property Chart As String
    Public Property Jinchal As String
    Public Property User As String
    Public Property Computer As String
    Public Property Etc1 As String
    Public Property Etc2 As String
    Public Property Etc3 As String
End Class
