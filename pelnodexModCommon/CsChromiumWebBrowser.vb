Imports CefSharp

''' <summary>
''' Helpers for the Chromium browser windows.
''' </summary>
Public Class CsChromiumWebBrowser

    ''' <summary>
    ''' Readies the browser runtime once, before the first browser opens, with its download and
    ''' cache folder under the program's folder.
    ''' </summary>
    Public Shared Sub FileDownload()
        If Cef.IsInitialized Then Return
        Cef.Initialize(New CefSettings With {.CachePath = IO.Path.Combine(Application.StartupPath, "CefCache")})
    End Sub

End Class
