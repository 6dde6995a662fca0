' Writes one failure record to the pdsfaillog table. It builds a single MySQL INSERT ... ON
' DUPLICATE KEY UPDATE statement from a PdsFailModel and passes it to the shared My_EXECUTE helper
' with the common connection and database directory. Text fields are escaped and quoted, and a key
' clash overwrites the existing row instead of adding one.
Imports MySql.Data.MySqlClient

Public Class PDSFailRepository
    ''' <summary>
    ''' 로그 저장
    ''' </summary>
    ''' <param name="PFM"></param>
    ''' <returns></returns>
    Public Shared Function SaveLog(PFM As pelnodexModCommon.PdsFailModel) As Boolean

        Dim strSQL As String
        strSQL = vbCrLf
        strSQL = strSQL + "INSERT pdsfaillog SET " + vbCrLf
        strSQL = strSQL + "pfl_auto = NULL" + vbCrLf
        ' Gubun is written without quotes, so its text form goes into the statement as a bare
        ' value.
        strSQL = strSQL + ", pfl_gubun = " + String.Format("{0}", PFM.Gubun) + vbCrLf
        ' String.Format with "{0}" turns a Nothing field into an empty string before escaping, so
        ' the column receives ''; the tab before the equals sign is only whitespace in the SQL.
        strSQL = strSQL + ", pfl_edicode" + vbTab + " = '" + MySqlHelper.EscapeString(String.Format("{0}", PFM.EdiCode)) + "'" + vbCrLf
        strSQL = strSQL + ", pfl_memo = '" + MySqlHelper.EscapeString(String.Format("{0}", PFM.Memo)) + "'" + vbCrLf
        strSQL = strSQL + ", pfl_saup = '" + MySqlHelper.EscapeString(String.Format("{0}", PFM.Saup)) + "'" + vbCrLf
        strSQL = strSQL + ", pfl_chart = '" + MySqlHelper.EscapeString(String.Format("{0}", PFM.Chart)) + "'" + vbCrLf
        strSQL = strSQL + ", pfl_jinchal = '" + MySqlHelper.EscapeString(String.Format("{0}", PFM.Jinchal)) + "'" + vbCrLf
        strSQL = strSQL + ", pfl_user = '" + MySqlHelper.EscapeString(String.Format("{0}", PFM.User)) + "'" + vbCrLf
        strSQL = strSQL + ", pfl_computer = '" + MySqlHelper.EscapeString(String.Format("{0}", PFM.Computer)) + "'" + vbCrLf
        ' The timestamp comes from the database server's clock as fourteen digits: four for the
        ' year, then two each for month, day, hour, minute and second.
        strSQL = strSQL + ", pfl_datetime = DATE_FORMAT(now(),'%Y%m%d%H%i%s')" + vbCrLf
        strSQL = strSQL + ", pfl_etc1 = '" + MySqlHelper.EscapeString(String.Format("{0}", PFM.Etc1)) + "'" + vbCrLf
        strSQL = strSQL + ", pfl_etc2 = '" + MySqlHelper.EscapeString(String.Format("{0}", PFM.Etc2)) + "'" + vbCrLf
        strSQL = strSQL + ", pfl_etc3 = '" + MySqlHelper.EscapeString(String.Format("{0}", PFM.Etc3)) + "'" + vbCrLf
        ' If the insert collides with an existing unique or primary key, the clause below
        ' overwrites that row's columns with the values just supplied.
        strSQL = strSQL + "ON DUPLICATE KEY UPDATE" + vbCrLf
        strSQL = strSQL + "pfl_auto = VALUES(pfl_auto)" + vbCrLf
        strSQL = strSQL + ",pfl_gubun = VALUES(pfl_gubun)" + vbCrLf
        strSQL = strSQL + ",pfl_edicode = VALUES(pfl_edicode)" + vbCrLf
        strSQL = strSQL + ",pfl_memo = VALUES(pfl_memo)" + vbCrLf
        strSQL = strSQL + ",pfl_saup = VALUES(pfl_saup)" + vbCrLf
        strSQL = strSQL + ",pfl_chart = VALUES(pfl_chart)" + vbCrLf
        strSQL = strSQL + ",pfl_jinchal = VALUES(pfl_jinchal)" + vbCrLf
        strSQL = strSQL + ",pfl_user = VALUES(pfl_user)" + vbCrLf
        strSQL = strSQL + ",pfl_computer = VALUES(pfl_computer)" + vbCrLf
        strSQL = strSQL + ",pfl_datetime = VALUES(pfl_datetime)" + vbCrLf
        strSQL = strSQL + ",pfl_etc1 = VALUES(pfl_etc1)" + vbCrLf
        strSQL = strSQL + ",pfl_etc2 = VALUES(pfl_etc2)" + vbCrLf
        strSQL = strSQL + ",pfl_etc3 = VALUES(pfl_etc3)"

        Call pelnodexModCommon.modCommon.My_EXECUTE(pelnodexModCommon.modCommon.myCon, strSQL, pelnodexModCommon.modCommon.WSREC.DBDir)

        ' The result of My_EXECUTE is not read, so True is returned whenever that call returns.
        Return True
    End Function

End Class
