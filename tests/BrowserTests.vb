Imports sydeZo

''' <summary>The Nims site browser.</summary>
Public Class BrowserTests

    <Fact>
    Public Sub PDSBrowserCall_logs_in_and_shows_the_login_address()
        Dim agent = UseAgent()
        Using form As New frmPDSBrowser
            form.PDSBrowserCall("WEEK", "D1", "1")

            ' KEY1 and L1 come from the pdsservice and doctor rows that UseAgent inserts. The
            ' browser must open exactly the URL whose path and form the agent logged.
            Dim query = "k=KEY1&lcn=L1&fg=01&s=WEEK&swid=YOUR_SOFTWARE_ID"
            Assert.Contains("/api/apiChkLogin.do?" & query, agent.Requests)
            Dim browser = CType(form.pnlBrowser.Controls(0), CefSharp.WinForms.ChromiumWebBrowser)
            Assert.Equal("http://127.0.0.1:26104/api/apiChkLogin.do?" & query, browser.Address)
            Assert.Equal("ko-KR", browser.BrowserSettings.AcceptLanguageList)
            Assert.Equal(DockStyle.Fill, browser.Dock)
            Assert.True(CefSharp.Cef.IsInitialized)
        End Using

        ' An encoded key and 주민번호 keep their +, /, & and = characters.
        Sql("UPDATE pdsservice SET ps_key = @p0", "K+1/=")
        ' UseAgent has already cleared the list once. Clearing it again keeps only the second
        ' form's request, so the check below can expect exactly one entry.
        agent.Requests.Clear()
        Using form As New frmPDSBrowser
            form.PDSBrowserCall("A&B=", "D1", "1")
            ' The + becomes %2B, / becomes %2F, = becomes %3D and & becomes %26. So K+1/= is sent
            ' as K%2B1%2F%3D and A&B= as A%26B%3D. Left raw, the agent's ParseForm would split at
            ' the & and read the + as a space.
            Assert.Equal({"/api/apiChkLogin.do?k=K%2B1%2F%3D&lcn=L1&fg=01&s=A%26B%3D&swid=YOUR_SOFTWARE_ID"}, agent.Requests)
        End Using
    End Sub

End Class
