Imports Microsoft.Win32
Imports sydeZo

''' <summary>The browser helpers read the registry's App Paths key.</summary>
Public Class ModPDSTests

    <Fact>
    Public Sub A_program_registered_under_App_Paths_is_found()
        Const key = "SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\pdsbrowser.exe"
        ' The path goes into the key's default (unnamed) value. The Finally removes the key so
        ' that later runs start without it.
        Using registered = Registry.LocalMachine.CreateSubKey(key)
            registered.SetValue("", "/opt/pdsbrowser/pdsbrowser")
        End Using
        Try
            Assert.Equal("/opt/pdsbrowser/pdsbrowser", ModPDS.FindExecutablePath("pdsbrowser.exe"))
            Assert.True(ModPDS.CheckIfBrowserInstalled("pdsbrowser.exe"))
            ' A program with no App Paths key must give an empty string, not Nothing, and must be
            ' reported as not installed.
            Assert.Equal("", ModPDS.FindExecutablePath("missing.exe"))
            Assert.False(ModPDS.CheckIfBrowserInstalled("missing.exe"))
        Finally
            Registry.LocalMachine.DeleteSubKeyTree(key)
        End Try
    End Sub

End Class
