' Stand-in for CefSharp (the Chromium runtime Cef and CefSharp.WinForms.ChromiumWebBrowser), which no
' registry here serves and whose Chromium does not load under Mono. A renderer is not rebuilt: the
' browser control shows the address it was asked to open.

Namespace CefSharp

    Public Class CefSettings
        Public Property CachePath As String
    End Class

    ''' <summary>The browser runtime: initialised once per process, with its cache folder.</summary>
    Public NotInheritable Class Cef
        Public Shared ReadOnly Property IsInitialized As Boolean

        Public Shared Function Initialize(settings As CefSettings) As Boolean
            IO.Directory.CreateDirectory(settings.CachePath)
            _IsInitialized = True
            Return True
        End Function
    End Class

End Namespace

Namespace CefSharp.WinForms

    Public Class BrowserSettings
        Public Property AcceptLanguageList As String
    End Class

    Public Class ChromiumWebBrowser
        Inherits Label

        Public Sub New(address As String)
            Me.Address = address
            Text = address
            TextAlign = ContentAlignment.MiddleCenter
            UseMnemonic = False
        End Sub

        Public ReadOnly Property Address As String
        Public ReadOnly Property BrowserSettings As New BrowserSettings
    End Class

End Namespace
