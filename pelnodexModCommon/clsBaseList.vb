Imports MySql.Data.MySqlClient

''' <summary>
''' The base settings of the clinic program (table baselist): one value per code.
''' </summary>
Public Class clsBaseList

    ''' <summary>Stores code = value, replacing the value the code had.</summary>
    Public Shared Sub Replace(code As String, value As String)
        myCon.ChangeDatabase(WSREC.DBDir)
        Using command As New MySqlCommand("REPLACE INTO baselist (bl_code, bl_value) VALUES (@code, @value)", myCon)
            command.Parameters.AddWithValue("@code", code)
            command.Parameters.AddWithValue("@value", value)
            command.ExecuteNonQuery()
        End Using
    End Sub

End Class
