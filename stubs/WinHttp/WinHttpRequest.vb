' Stand-in for the Windows COM object WinHttp.WinHttpRequest.5.1 (there is no COM here):
' CreateObject("WinHttp.WinHttpRequest.5.1") makes this class by its ProgId, and it makes the
' real HTTP request with WebClient.
Imports System.Net
Imports System.Runtime.InteropServices

<ComVisible(True), ProgId("WinHttp.WinHttpRequest.5.1")>
Public Class WinHttpRequest
    Private method As String
    Private url As String

    Public Sub Open(method As String, url As String, Optional async As Boolean = False)
        Me.method = method
        Me.url = url
    End Sub

    ''' <summary>Sends the body as a form and keeps the reply's text.</summary>
    Public Sub Send(Optional body As String = "")
        Using client As New WebClient With {.Encoding = Text.Encoding.UTF8}
            client.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
            _responseText = client.UploadString(url, method, body)
        End Using
    End Sub

    Public ReadOnly Property responseText As String
End Class
