Imports CefSharp.WinForms
Imports pelnodexModCommon

Public Class frmPDSBrowser

    Public Sub PDSBrowserCall(encJumin As String, jinchal As String, Saup As String)

        Dim strUrl As String
        Dim strKEY As String
        Dim strDocLcn As String
        Dim strFg As String
        Dim lcArr As String()

        ' Saup is 1-based text, so Val("2") - 1 picks index 1 of BaseListR.마약류투약내역조회.
        strKEY = BaseListR.마약류투약내역조회(Val(Saup) - 1).인증키
        strUrl = ""
        '면허번호구하기..
        lcArr = Split(DocLicenceSeek(jinchal), "/")
        strDocLcn = "1"
        strFg = "01"
        strDocLcn = lcArr(0)

        strUrl = APIpopupCall(strKEY, strDocLcn, strFg, encJumin, Saup)

        CsChromiumWebBrowser.FileDownload()

        ' The browser opens the same URL that APIpopupCall has just posted, and it fills
        ' pnlBrowser.
        Dim browser As New ChromiumWebBrowser(strUrl)
        browser.BrowserSettings.AcceptLanguageList = "ko-KR"
        pnlBrowser.Controls.Add(browser)
        browser.Dock = DockStyle.Fill

    End Sub

    Private Function APIpopupCall(docKey As String, docLcn As String, fg As String, encJumin As String, Saup As String) As String
        Dim swid = "YOUR_SOFTWARE_ID"
        Dim dataform As String = ""
        Dim APIurl = ""
        Dim request As Object

        ' The key, licence number and encJumin are URL-encoded, while fg and swid are added as
        ' they are.
        dataform = $"k={Net.WebUtility.UrlEncode(docKey)}"
        dataform += $"&lcn={Net.WebUtility.UrlEncode(docLcn)}"
        dataform += $"&fg={fg}"
        dataform += $"&s={Net.WebUtility.UrlEncode(encJumin)}"
        dataform += $"&swid={swid}"

        ' The host comes from the same settings entry as the key, on port 26104.
        APIurl = $"http://{BaseListR.마약류투약내역조회(Val(Saup) - 1).IP주소}:26104/api" & "/apiChkLogin.do"

        request = CreateObject("WinHttp.WinHttpRequest.5.1")
        ' False makes Send block until the reply arrives, and the reply is never read.
        request.Open("POST", APIurl, False)

        request.Send(dataform)

        ' Gives APIurl plus "?k=...&lcn=...&fg=01&s=...&swid=...", the same fields as the POST
        ' body.
        Return APIurl & "?" & dataform
    End Function

End Class
