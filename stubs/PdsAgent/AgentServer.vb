' Replacement for the PDS service's local agent, which cannot be had here: a small HTTP server on
' 127.0.0.1 that answers the medication-history lookup (api/apiToyakList.do) and the Nims login
' form (api/apiChkLogin.do) from a data file of medication records per patient (encJumin).
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class AgentServer
    Private ReadOnly listener As New HttpListener
    Private ReadOnly patients As JObject

    ''' <summary>Each request answered: its path, then "?" and its form.</summary>
    Public ReadOnly Property Requests As New List(Of String)

    Public Sub New(port As Integer, dataFile As String)
        patients = JObject.Parse(File.ReadAllText(dataFile))
        listener.Prefixes.Add($"http://127.0.0.1:{port}/api/")
    End Sub

    Public Sub Start()
        listener.Start()
        Dim worker As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        worker.Start()
    End Sub

    Public Sub [Stop]()
        listener.Close()
    End Sub

    Private Sub Serve()
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception When TypeOf ex Is HttpListenerException OrElse TypeOf ex Is ObjectDisposedException
                Return
            End Try
            Dim form As String
            Using reader As New StreamReader(context.Request.InputStream, Encoding.UTF8)
                form = (context.Request.Url.Query.TrimStart("?"c) & "&" & reader.ReadToEnd()).Trim("&"c)
            End Using
            Dim request = context.Request.Url.AbsolutePath & "?" & form
            Console.WriteLine(request)
            SyncLock Requests
                Requests.Add(request)
            End SyncLock
            If context.Request.Url.AbsolutePath.EndsWith("/apiToyakList.do") OrElse context.Request.Url.AbsolutePath.EndsWith("/apiChkLogin.do") Then
                Dim bytes = Encoding.UTF8.GetBytes(Answer(ParseForm(form)).ToString(Formatting.None))
                context.Response.ContentType = "application/json; charset=utf-8"
                context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            Else
                context.Response.StatusCode = 404
            End If
            context.Response.Close()
        End While
    End Sub

    Private Shared Function ParseForm(form As String) As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)
        For Each pair In form.Split({"&"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim parts = pair.Split({"="c}, 2)
            fields(parts(0)) = Uri.UnescapeDataString(If(parts.Length > 1, parts(1), "").Replace("+", " "))
        Next
        Return fields
    End Function

    ''' <summary>
    ''' Code "2" (필수값 누락) with no rows when k, lcn or s is empty; else code "0" with patient s's
    ''' records, newest first.
    ''' </summary>
    Private Function Answer(form As Dictionary(Of String, String)) As JObject
        Dim missing = {"k", "lcn", "s"}.Any(Function(name) Not form.ContainsKey(name) OrElse form(name) = "")
        Dim records = If(missing, Nothing, TryCast(patients(form("s")), JArray))
        Dim rows As New JArray(If(records, New JArray).OrderByDescending(Function(record) CStr(record("HDR_DE"))))
        Return New JObject(
            New JProperty("response", New JObject(
                New JProperty("code", If(missing, "2", "0")),
                New JProperty("rtnMsg", If(missing, "필수값 누락", "정상")),
                New JProperty("totalCount", rows.Count))),
            New JProperty("body", rows))
    End Function
End Class
