' The clinic program's part: connects the database named in example.exe.config and opens one
' PDS screen the way the clinic program does.
'   example.exe popup ID
'   example.exe msg encJumin doctorCode birth saup type
'   example.exe druglist
Imports System.Configuration
Imports System.Threading
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon
Imports sydeZo

Module Program

    ''' <summary>The window context, counting the async handlers (such as the closing call) still running.</summary>
    Private Class PendingContext
        Inherits SynchronizationContext
        Private ReadOnly windows As New WindowsFormsSynchronizationContext
        Public Pending As Integer

        Public Overrides Sub Post(d As SendOrPostCallback, state As Object)
            windows.Post(d, state)
        End Sub

        Public Overrides Sub OperationStarted()
            Interlocked.Increment(Pending)
        End Sub

        Public Overrides Sub OperationCompleted()
            Interlocked.Decrement(Pending)
        End Sub
    End Class

    Sub Main(args As String())
        myCon = New MySqlConnection(ConfigurationManager.ConnectionStrings("pds").ConnectionString)
        myCon.Open()
        WSREC.DBDir = myCon.Database
        Dim context As New PendingContext
        SynchronizationContext.SetSynchronizationContext(context)
        Dim screen = Open(args)
        ' Runs while a window is shown (a Nims browser opened from a dialog stays) or a handler runs;
        ' Mono keeps its hidden printing-status window among the open forms after a print preview.
        Do Until screen.IsCompleted AndAlso Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.Visible) AndAlso context.Pending = 0
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        screen.GetAwaiter().GetResult()
    End Sub

    Private Async Function Open(args As String()) As Task
        Select Case args(0)
            Case "popup"
                Dim popup As New frmPopUp With {.ID = args(1)}
                popup.ShowDialog()
            Case "msg"
                Dim consent As New frmPDSmsg With {.eJumin = args(1), .DocJin = args(2), .PDSSaup = args(4), .Type = args(5)}
                consent.ShowDialog()
                If consent.OKBool Then
                    Dim history As New frmPDSToyakHistory
                    If Await history.PDSCall(args(1), "01", args(2), "", args(3), args(4)) Then history.ShowDialog()
                End If
            Case "druglist"
                Dim list As New frmPDSDrugList
                list.ShowDialog()
        End Select
    End Function

End Module
