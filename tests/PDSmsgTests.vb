Imports sydeZo

''' <summary>The consent dialog.</summary>
Public Class PDSmsgTests

    <Fact>
    Public Sub The_note_depends_on_Type()
        ' With Type "2" the note says cancelling still allows prescribing. A form whose Type is
        ' left unset must show the note that cancelling blocks prescribing.
        Dim allows As New frmPDSmsg With {.Type = "2"}
        allows.Show()
        Assert.Equal("[해당약은 취소를 눌러도 처방이 가능합니다.]", allows.lblAnne.Text)
        allows.Dispose()

        Dim blocks As New frmPDSmsg
        blocks.Show()
        Assert.Equal("[취소를 누르시면 처방을 할 수 없습니다.]", blocks.lblAnne.Text)
        blocks.Dispose()
    End Sub

    <Fact>
    Public Sub OK_needs_the_notice_box_ticked()
        Dim consent As New frmPDSmsg
        consent.Show()
        ' The notice box starts ticked, so it is unticked here to reach the refusal path.
        Assert.True(consent.chkAlim.Checked)
        consent.chkAlim.Checked = False
        ' With the box unticked, OK must show the message and leave the form open with OKBool
        ' False. Answering closes that message box so that the click can return.
        Answering(Sub() consent.btnOK.PerformClick(),
                  Closes("환자에게 마약류 첩약(투약)정보 열람요청 사실을 사전에 알려야만 조회 및 처방을 할 수 있습니다.!!"))
        Assert.False(consent.IsDisposed)
        Assert.False(consent.OKBool)

        consent.chkAlim.Checked = True
        ' No reply is given here, so with the box ticked OK must close the form without showing a
        ' message box.
        consent.btnOK.PerformClick()
        Assert.True(consent.IsDisposed)
        Assert.True(consent.OKBool)
    End Sub

    <Fact>
    Public Sub Cancel_closes_without_consent()
        Dim consent As New frmPDSmsg
        consent.Show()
        consent.btnExit.PerformClick()
        Assert.True(consent.IsDisposed)
        Assert.False(consent.OKBool)
    End Sub

    <Fact>
    Public Sub Nims_opens_the_browser_for_the_same_patient()
        UseAgent()
        Dim consent As New frmPDSmsg With {.eJumin = "WEEK", .DocJin = "D1", .PDSSaup = "1"}
        consent.Show()
        ' The Nims button must pass eJumin, DocJin and PDSSaup on to the browser, which is why its
        ' address must carry s=WEEK.
        consent.btnNims.PerformClick()

        Assert.True(consent.IsDisposed)
        Dim browser = Application.OpenForms.OfType(Of frmPDSBrowser)().Single()
        Assert.Contains("&s=WEEK&", CType(browser.pnlBrowser.Controls(0), CefSharp.WinForms.ChromiumWebBrowser).Address)
        ' The browser stays open after the consent form closes, so the test disposes of it itself.
        browser.Dispose()
    End Sub

End Class
