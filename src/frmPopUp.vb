''' <summary>
''' With the no-use box ticked, OK records PDS as 사용안함 and updates the status for ID before closing
''' the form.
''' </summary>
Public Class frmPopUp
    Public ID As String
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If chkNoUse.Checked = True Then
            pelnodexModCommon.clsBaseList.Replace("PDS", "사용안함")
            Dim PDS As clsPDS = New clsPDS
            PDS.PDSNoUseStatus(ID)
            Dispose()
            Return
        End If
        Me.Dispose()
    End Sub
End Class
