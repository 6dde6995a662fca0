Imports MySql.Data.MySqlClient

''' <summary>
''' The host program's database connection and the helpers that every screen shares.
''' </summary>
Public Module modCommon

    ''' <summary>The connection that the host program opens.</summary>
    Public myCon As MySqlConnection

    ''' <summary>This workstation's settings; DBDir is the name of the clinic's database.</summary>
    Public WSREC As New WorkStationRecord

    Public Class WorkStationRecord
        Public DBDir As String
    End Class

    ''' <summary>Runs the query in database dbDir and returns its rows.</summary>
    Public Function My_SELECT(con As MySqlConnection, sql As String, dbDir As String) As DataTable
        Dim table As New DataTable
        con.ChangeDatabase(dbDir)
        Using adapter As New MySqlDataAdapter(sql, con)
            adapter.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>Runs the statement in database dbDir and returns the number of rows it touched.</summary>
    Public Function My_EXECUTE(con As MySqlConnection, sql As String, dbDir As String) As Integer
        con.ChangeDatabase(dbDir)
        Using command As New MySqlCommand(sql, con)
            Return command.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>Shows a message box (icon 1: information) and returns the button pressed.</summary>
    Public Function Msg(text As String, buttons As MessageBoxButtons, icon As Integer, title As String) As DialogResult
        Return MessageBox.Show(text, title, buttons, If(icon = 1, MessageBoxIcon.Information, MessageBoxIcon.None))
    End Function

End Module
