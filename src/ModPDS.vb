Imports Microsoft.Win32
Imports MySql.Data.MySqlClient

Module ModPDS
    ' Sub 프로시저
    ' 입력 매개변수: 실행할 브라우저의 경로(browserPath)와 URL(url)
    ' 출력: 없음
    ' 기능: 지정된 브라우저를 실행하고 해당 URL로 이동
    Public Sub OpenBrowser(ByVal browserPath As String, ByVal url As String)
        ' browserPath is the program and url is passed to it as its argument string.
        System.Diagnostics.Process.Start(browserPath, url)
    End Sub

    ' Function 프로시저
    ' 입력 매개변수: 확인할 브라우저의 이름(browserName)
    ' 출력 값: 브라우저 설치 여부(Boolean)
    ' 기능: 지정된 브라우저가 시스템에 설치되어 있는지 확인하고 참/거짓 값 반환
    Public Function CheckIfBrowserInstalled(ByVal browserName As String) As Boolean
        Dim browserPath As String = FindExecutablePath(browserName)
        If String.IsNullOrEmpty(browserPath) Then
            Return False
        End If
        Return True
    End Function

    ' Function 프로시저
    ' 입력 매개변수: 찾을 실행 파일의 이름(executableName)
    ' 출력 값: EXE 파일의 경로(String)
    ' 기능: 레지스트리를 탐색하여 지정된 실행 파일의 경로를 반환
    Public Function FindExecutablePath(ByVal executableName As String) As String
        ' Only the machine-wide App Paths key is searched. executableName must include its
        ' extension, e.g. name.exe.
        Dim registryKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\" & executableName)
        If registryKey IsNot Nothing Then
            ' An empty name reads the key's default value, which holds the full path.
            Dim executablePath As Object = registryKey.GetValue("")
            registryKey.Close()
            If executablePath IsNot Nothing Then
                Return executablePath.ToString()
            End If
        End If
        ' An empty string means not found, which CheckIfBrowserInstalled relies on.
        Return ""
    End Function

    Function DocLicenceSeek(jinryo As String) As String
        Dim strSql As String, licence As String, licenceKind As String
        Dim rs As DataTable

        licence = ""
        licenceKind = ""
        ' An empty doctor_jungji, or one after today, counts as active. Fixed-width yyyyMMdd
        ' strings compare correctly as text.
        strSql = " SELECT doctor_meonheo, doctor_jong, doctor_code FROM doctor WHERE (doctor_jungji = '' or doctor_jungji > '" +
            System.DateTime.Now.ToString("yyyyMMdd") + "')" + vbCrLf + "             AND doctor_code = '" + MySqlHelper.EscapeString(If(jinryo, "")) + "' "
        rs = pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, strSql, pelnodexModCommon.modCommon.WSREC.DBDir)
        If rs.Rows.Count <> 0 Then
            licence = rs.Rows(0).Item("doctor_meonheo")
            licenceKind = rs.Rows(0).Item("doctor_jong")
        End If

        ' Gives "licence/type" from the first matching row, or just "/" when none match.
        Return licence + "/" + licenceKind
    End Function
End Module
