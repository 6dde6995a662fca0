' Asks the user to confirm the patient was told about the narcotic-record lookup. The caller's
' public fields feed the browser button, and OKBool becomes True only through OK with chkAlim
' ticked.
Imports pelnodexModCommon.modCommon


Public Class frmPDSmsg

    Public eJumin As String
    Public DocJin As String
    Public PDSSaup As String

    Public OKBool As Boolean
    Public Type As String

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' If the box is unticked, OK only shows a warning and keeps the form open.
        If chkAlim.Checked = False Then
            Call pelnodexModCommon.modCommon.Msg("환자에게 마약류 첩약(투약)정보 열람요청 사실을 사전에 알려야만 조회 및 처방을 할 수 있습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub

        End If

        OKBool = True

        Me.Dispose()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub


    Private Sub btnNims_Click(sender As Object, e As EventArgs) Handles btnNims.Click
        Dim PDSBrowser As frmPDSBrowser

        PDSBrowser = New frmPDSBrowser
        ' Hands the caller's three fields to the browser form, which stays open after this dialog
        ' is disposed.
        PDSBrowser.PDSBrowserCall(eJumin, DocJin, PDSSaup)
        PDSBrowser.Show()

        Me.Dispose()
    End Sub

    Private Sub frmPDSmsg_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only Type "2" shows the note that cancelling still allows prescribing.
        If Type = "2" Then
            lblAnne.Text = "[해당약은 취소를 눌러도 처방이 가능합니다.]"
        Else
            lblAnne.Text = "[취소를 누르시면 처방을 할 수 없습니다.]"
        End If

    End Sub
End Class
