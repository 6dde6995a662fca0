Imports pelnodexModCommon
Imports sydeZo

''' <summary>The failure log and the doctor's licence that the PDS calls send.</summary>
Public Class RepositoryTests

    ''' <summary>
    ''' The memo holds apostrophes, so reading it back unchanged shows that quoted text survives the
    ''' insert.
    ''' </summary>
    <Fact>
    Public Sub SaveLog_stores_one_row_with_the_server_time()
        UseDatabase("pdsfaillog")
        Dim model As New PdsFailModel With {.Gubun = 2, .EdiCode = "645800440", .Memo = "agent's reply: 'none'", .Saup = "1",
            .Chart = "C1", .Jinchal = "D1", .User = "user1", .Computer = "PC1", .Etc1 = "a", .Etc2 = "b", .Etc3 = "c"}
        Assert.True(PDSFailRepository.SaveLog(model))

        Dim rows = Sql("SELECT * FROM pdsfaillog")
        Assert.Equal(1, rows.Rows.Count)
        Dim row = rows.Rows(0)
        ' Every column is compared as text, so the numeric Gubun of 2 must read back as "2".
        Assert.Equal({"2", "645800440", "agent's reply: 'none'", "1", "C1", "D1", "user1", "PC1", "a", "b", "c"},
                     {"pfl_gubun", "pfl_edicode", "pfl_memo", "pfl_saup", "pfl_chart", "pfl_jinchal", "pfl_user", "pfl_computer", "pfl_etc1", "pfl_etc2", "pfl_etc3"}.Select(Function(c) CStr(row(c))))
        ' The timestamp is checked against the database server's clock, not the test machine's.
        Dim server = CStr(Sql("SELECT DATE_FORMAT(now(),'%Y%m%d%H%i%s')").Rows(0)(0))
        Assert.Matches("^\d{14}$", CStr(row("pfl_datetime")))
        ' Both stamps are read as 14-digit numbers: two times in the same minute, such as
        ' ...120005 and ...120030, differ by 25.
        Assert.True(Math.Abs(CLng(server) - CLng(row("pfl_datetime"))) < 100)
    End Sub

    <Fact>
    Public Sub DocLicenceSeek_gives_the_licence_of_an_active_doctor_only()
        UseDatabase("doctor")
        ' All three rows share the same third value. Only the fourth value differs: it is empty
        ' for ON, the far-future 29991231 for LATER and the past 20200101 for OFF.
        Sql("INSERT INTO doctor VALUES (@p0, @p1, @p2, ''), (@p3, @p4, @p2, @p5), (@p6, @p7, @p2, @p8)",
            "ON", "L1", "의사", "LATER", "L2", "29991231", "OFF", "L3", "20200101")

        ' The licence and the third column's value are joined by "/".
        Assert.Equal("L1/의사", ModPDS.DocLicenceSeek("ON"))
        Assert.Equal("L2/의사", ModPDS.DocLicenceSeek("LATER"))
        ' The past date and the unknown doctor both give the bare separator, with both sides
        ' empty.
        Assert.Equal("/", ModPDS.DocLicenceSeek("OFF"))
        Assert.Equal("/", ModPDS.DocLicenceSeek("NOBODY"))
    End Sub

End Class
