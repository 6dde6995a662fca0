Imports System.Net
Imports MySql.Data.MySqlClient

''' <summary>
''' Calls to the PDS service's local agent, and the users' opt-out of the service.
''' </summary>
Public Class clsPDS

    ''' <summary>
    ''' Posts the lookup as a form to the agent of 사업장 Saup (port 26104) and returns the reply's
    ''' text, or "" when the agent cannot be reached. k: service key, lcn: doctor's licence,
    ''' fg: caller kind, s: the patient's encrypted 주민번호, gubun: 조회구분 (01 추가조회,
    ''' 02 전체 재조회, 03 초기조회).
    ''' </summary>
    Public Async Function APICall(k As String, lcn As String, fg As String, s As String, gubun As String, etc1 As String, etc2 As String, nt As String, Saup As String) As Task(Of String)
        Dim url = $"http://{pelnodexModCommon.BaseListR.마약류투약내역조회(Val(Saup) - 1).IP주소}:26104/api/apiToyakList.do"
        Dim form = String.Join("&", Field("k", k), Field("lcn", lcn), Field("fg", fg), Field("s", s), Field("gubun", gubun), Field("etc1", etc1), Field("etc2", etc2), Field("nt", nt))
        Using client As New WebClient With {.Encoding = Text.Encoding.UTF8}
            client.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
            Try
                Return Await client.UploadStringTaskAsync(url, form)
            Catch ex As WebException
                Return ""
            End Try
        End Using
    End Function

    Private Shared Function Field(name As String, value As String) As String
        Return name & "=" & Uri.EscapeDataString(If(value, ""))
    End Function

    ''' <summary>Stores that user ID turned the service off, and when (table pdsnouse).</summary>
    Public Sub PDSNoUseStatus(ID As String)
        Dim con = pelnodexModCommon.modCommon.myCon
        con.ChangeDatabase(pelnodexModCommon.modCommon.WSREC.DBDir)
        Using command As New MySqlCommand("REPLACE INTO pdsnouse (pnu_id, pnu_datetime) VALUES (@id, DATE_FORMAT(now(),'%Y%m%d%H%i%s'))", con)
            command.Parameters.AddWithValue("@id", If(ID, ""))
            command.ExecuteNonQuery()
        End Using
    End Sub

End Class
