Imports sydeZo

''' <summary>The notice popup and its opt-out.</summary>
Public Class PopUpTests

    <Fact>
    Public Sub OK_with_사용안함_ticked_turns_the_service_off_for_the_user()
        ' Both tables are emptied first, so the single-row reads below see only what this click
        ' wrote.
        UseDatabase("baselist", "pdsnouse")
        Dim popup As New frmPopUp With {.ID = "user1"}
        popup.Show()
        popup.chkNoUse.Checked = True
        popup.btnOK.PerformClick()

        Assert.True(popup.IsDisposed)
        Assert.Equal("사용안함", Sql("SELECT bl_value FROM baselist WHERE bl_code = @p0", "PDS").Rows(0)(0))
        ' pnu_datetime must be a string of exactly fourteen digits and nothing else.
        Assert.Matches("^\d{14}$", CStr(Sql("SELECT pnu_datetime FROM pdsnouse WHERE pnu_id = @p0", "user1").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub OK_unticked_closes_and_keeps_the_service()
        UseDatabase("baselist", "pdsnouse")
        Dim popup As New frmPopUp With {.ID = "user1"}
        popup.Show()
        popup.btnOK.PerformClick()

        Assert.True(popup.IsDisposed)
        ' Adding the two row counts checks in one assert that neither table got a row.
        Assert.Equal(0, Sql("SELECT * FROM baselist").Rows.Count + Sql("SELECT * FROM pdsnouse").Rows.Count)
    End Sub

End Class
