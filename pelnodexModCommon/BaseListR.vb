''' <summary>
''' Settings read from the database as they stand when asked for.
''' </summary>
Public Module BaseListR

    ''' <summary>The PDS service's settings of one 사업장.</summary>
    Public Class PDS설정
        Public 인증키 As String
        Public IP주소 As String
    End Class

    ''' <summary>
    ''' The PDS service settings (table pdsservice), one entry per 사업장 in 사업장 order, so that
    ''' 사업장 "1" is entry 0.
    ''' </summary>
    Public ReadOnly Property 마약류투약내역조회 As List(Of PDS설정)
        Get
            Dim list As New List(Of PDS설정)
            For Each row As DataRow In My_SELECT(myCon, "SELECT ps_key, ps_ip FROM pdsservice ORDER BY ps_saup", WSREC.DBDir).Rows
                list.Add(New PDS설정 With {.인증키 = row("ps_key"), .IP주소 = row("ps_ip")})
            Next
            Return list
        End Get
    End Property

End Module
